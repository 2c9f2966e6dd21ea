Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  用於查詢當地語系化字串等的強型別資源類別
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Public Class ResBelranor
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  傳回這個類別使用的快取的 ResourceManager 執行個體。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LandeLia.ResBelranor", GetType(ResBelranor).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  覆寫目前執行緒的 CurrentUICulture 屬性，對象是所有
        '''  使用這個強型別資源類別的資源查閱。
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
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_play_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_play_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_play_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_play_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_play_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_play_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_playing_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_playing_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_playing_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_playing_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_playing_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_playing_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_stop_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_stop_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_stop_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_stop_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_stop_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_stop_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_stopw_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_stopw_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_stopw_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_stopw_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_stopw_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_stopw_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_volume_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_volume_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_volume_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_volume_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_volume_n_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_volume_n_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_volume_n_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_volume_n_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_volume_n_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_volume_n_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_volume_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_volume_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_volumew_Dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_volumew_Dn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_volumew_Mo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_volumew_Mo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_btn_volumew_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_btn_volumew_Up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_icon_pb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_icon_pb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property r_icon_replay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_icon_replay", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢 System.Drawing.Bitmap 類型的當地語系化資源。
        '''</summary>
        Public Shared ReadOnly Property rdio_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rdio_bg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
