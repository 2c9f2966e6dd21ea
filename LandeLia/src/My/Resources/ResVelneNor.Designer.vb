Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class ResVelneNor
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LandeLia.ResVelneNor", GetType(ResVelneNor).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_address_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_address_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_address_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_address_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_address_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_address_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_confirm_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_confirm_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_confirm_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_confirm_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_confirm_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_confirm_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_data_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_data_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_data_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_data_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_data_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_data_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_line_delete_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_line_delete_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_line_delete_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_line_delete_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_line_delete_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_line_delete_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_row_delete_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_row_delete_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_row_delete_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_row_delete_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property btn_row_delete_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_row_delete_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property calendar_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calendar_bg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property img_photo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img_photo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property lms_btn_send_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lms_btn_send_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property lms_btn_send_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lms_btn_send_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property lms_btn_send_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lms_btn_send_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property lms_gbg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lms_gbg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property m_btn_close_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_btn_close_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property m_btn_close_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_btn_close_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property m_btn_close_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_btn_close_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property mms_btn_send_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mms_btn_send_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property mms_btn_send_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mms_btn_send_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property mms_btn_send_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mms_btn_send_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property mms_gbg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mms_gbg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property PharmMessenger_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PharmMessenger_bg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property pop_close_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pop_close_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property pop_close_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pop_close_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property pop_close_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pop_close_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Popup_cancel_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Popup_cancel_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Popup_cancel_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Popup_cancel_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Popup_cancel_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Popup_cancel_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Popup_select_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Popup_select_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Popup_select_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Popup_select_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Popup_select_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Popup_select_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_character_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_character_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_character_mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_character_mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_character_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_character_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_close_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_close_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_close_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_close_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_close_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_close_up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_delete_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_delete_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_delete_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_delete_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_delete_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_delete_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_excel_dN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_excel_dN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_excel_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_excel_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_excel_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_excel_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_l01_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_l01_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_l01_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_l01_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_l01_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_l01_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_l02_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_l02_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_l02_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_l02_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_l02_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_l02_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_name_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_name_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_name_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_name_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_name_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_name_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_r01_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_r01_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_r01_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_r01_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_r01_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_r01_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_save_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_save_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_save_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_save_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_save_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_save_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_send_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_send_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_send_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_send_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_btn_send_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_btn_send_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_gbg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_gbg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_cancel_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_cancel_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_cancel_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_cancel_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_cancel_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_cancel_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_day_high_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_day_high_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_day_high_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_day_high_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_day_high_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_day_high_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_day_low_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_day_low_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_day_low_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_day_low_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_day_low_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_day_low_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_select_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_select_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_select_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_select_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_pop_select_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_pop_select_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn01_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn01_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn01_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn01_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn01_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn01_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn02_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn02_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn02_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn02_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn02_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn02_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn03_dN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn03_dN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn03_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn03_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn03_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn03_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn04_dN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn04_dN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn04_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn04_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sms_top_btn04_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms_top_btn04_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tab_lms_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_lms_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tab_lms_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_lms_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tab_lms_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_lms_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tab_mms_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_mms_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tab_mms_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_mms_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tab_mms_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_mms_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tab_sms_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_sms_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tab_sms_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_sms_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tab_sms_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_sms_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
