' Declares a Windows Form's controls, its focus-tracking state and two enums, builds the controls
' in the constructor and releases its component container when disposed. The ComVisible attribute
' exposes the form to COM, and the FullTrust demand makes every caller need full trust.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Runtime.InteropServices.ComVisible(True)> _
<Global.System.Security.Permissions.PermissionSet(Global.System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Partial Public Class frmBizMessenger
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach with Handles clauses, and assigning a new control to one of
    ''' these fields moves those handlers to it.
    ''' </summary>
    Friend WithEvents BtnSEND_DAY_ADD As System.Windows.Forms.Button
    Friend WithEvents BtnSEND_DAY_DEDUCT As System.Windows.Forms.Button
    Friend WithEvents TxtSEND_MONTH As System.Windows.Forms.TextBox
    Friend WithEvents BtnSEND_MONTH_ADD As System.Windows.Forms.Button
    Friend WithEvents BtnSEND_MONTH_DEDUCT As System.Windows.Forms.Button
    Friend WithEvents TxtSEND_YEAR As System.Windows.Forms.TextBox
    Friend WithEvents BtnSEND_YEAR_ADD As System.Windows.Forms.Button
    Friend WithEvents BtnSEND_YEAR_DEDUCT As System.Windows.Forms.Button
    Friend WithEvents lblSEND_DATETIME As System.Windows.Forms.Label
    Friend WithEvents picMMS_IMAGE As System.Windows.Forms.PictureBox
    Friend WithEvents btnMMS_IMAGE As System.Windows.Forms.Button
    Friend WithEvents lblCUSTOMER As System.Windows.Forms.Label
    Friend WithEvents TmrLogIn As System.Windows.Forms.Timer

    Private bSET_ADDRESSGROUPLIST As Boolean
    Private bBODY_FOCUS As Boolean = False
    ''' <summary>
    ''' Stored as Integer, so it starts at BM_NONE (0), meaning no box is chosen.
    ''' </summary>
    Private iTEXT_BOX As Integer = et_BizTextBox.BM_NONE
    Private sFOCUS_TEXTBOX As String = String.Empty

    ''' <summary>
    ''' The box that iTEXT_BOX names, where a special character or the name tag goes.
    ''' </summary>
    Private Enum et_BizTextBox
        BM_NONE = 0
        BM_BODY = 1
        BM_ADVERTISEMENT = 2
        BM_OPT_OUT = 3
    End Enum

    ''' <summary>
    ''' The message type that BizSMS_CHANGE switches to.
    ''' </summary>
    Private Enum et_BizSMSType
        etSMS = 0
        etLMS = 1
        etMMS = 2
    End Enum

    ''' <summary>
    ''' InitializeComponent must run first, since every WithEvents control field is Nothing until it
    ''' does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if components.Dispose throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
