Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  ¸®¼Ò½º ¹®ÀÚ¿­À» Çö¾øÀÌ ãÀ½µî ÇüÁ¯¼öµÈ Å¬·¡½âÀÔ´Ï´Ù.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  ÀÌ Å¬·¡½º¿¡¼­ »ç¿ëÇÏ´Â ij½¬µÈ ¸®¼Ò½º °ü¸®ÀÚ ÀνºÅÏ½ºÀ» ¹İÈ¯ÇÕ´Ï´Ù.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LandeLia.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  ÀÌ Å¬·¡½º¸¦ »ç¿ëÇÏ¿© ¸ğ¸£´Â ¸®¼Ò½º¿¡ ´ëÇÑ ÇöÀç½º·¹µå CultureInfoÀ» ÀçÁ¤ÀÇÇÕ´Ï´Ù.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  btn_tab_close ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property btn_tab_close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_tab_close", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  btn_tab_close_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property btn_tab_close_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_tab_close_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  btn_tab_plus ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property btn_tab_plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_tab_plus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  btn_tab_plus02 ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property btn_tab_plus02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_tab_plus02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_m01_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_m01_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_m01_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_m01_Mo ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_m01_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_m01_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_m01_Up ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_m01_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_m01_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_menu_notice_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_menu_notice_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_menu_notice_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_menu_notice_Mo ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_menu_notice_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_menu_notice_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_menu_notice_Up ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_menu_notice_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_menu_notice_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_menu_radio_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_menu_radio_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_menu_radio_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_menu_radio_Mo ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_menu_radio_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_menu_radio_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_menu_radio_Up ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_menu_radio_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_menu_radio_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_menu_sms_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_menu_sms_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_menu_sms_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_menu_sms_Mo ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_menu_sms_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_menu_sms_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  m_menu_sms_Up ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property m_menu_sms_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_menu_sms_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  NoneFavicon ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property NoneFavicon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoneFavicon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  MyÀÇ º¹»ç º»°ú ºñ½ÁÇÑ ±âÁ¶ÀÇ ÇüÀÌ ÀÖ´Â °¢Á¤µÈ ¸®¼Ò½º¸¦ °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property NoneFavicon1() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("NoneFavicon1", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  MyÀÇ º¹»ç º»°ú ºñ½ÁÇÑ ±âÁ¶ÀÇ ÇüÀÌ ÀÖ´Â °¢Á¤µÈ ¸®¼Ò½º¸¦ °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property pharm() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("pharm", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  pharm_main_bg ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property pharm_main_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pharm_main_bg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  top_icon01 ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property top_icon01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("top_icon01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  top_icon02 ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property top_icon02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("top_icon02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  top_icon03 ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property top_icon03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("top_icon03", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  top_icon04 ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property top_icon04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("top_icon04", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  top_icon05 ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property top_icon05() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("top_icon05", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  top_icon06 ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property top_icon06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("top_icon06", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_back ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_back", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_back_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_back_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_back_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_back_n ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_back_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_back_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_favorite ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_favorite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_favorite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_favorite_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_favorite_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_favorite_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_front ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_front() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_front", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_front_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_front_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_front_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_front_n ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_front_n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_front_n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_home ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_home() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_home", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_home_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_home_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_home_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_reflesh ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_reflesh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_reflesh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_reflesh_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_reflesh_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_reflesh_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_setting ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_setting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_setting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  web_btn_setting_Dn ÇüÅÂÀÇ ·ÎÄÃÈ­µÈ ¹®ÀÚ¿­À» °Ë»öÇÕ´Ï´Ù.
        '''</summary>
        Friend ReadOnly Property web_btn_setting_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web_btn_setting_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
