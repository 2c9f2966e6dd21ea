Partial Class frmBizMessenger
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnEXCEL_IMPORT As System.Windows.Forms.Button
    Friend WithEvents btnCUST_DELETE As System.Windows.Forms.Button
    Friend WithEvents btnADDRESS_BOOK As System.Windows.Forms.Button
    Friend WithEvents cboADDRESS_BOOK As System.Windows.Forms.ComboBox
    Friend WithEvents btnADDRESS_SAVE As System.Windows.Forms.Button
    Friend WithEvents btnCHARGE As System.Windows.Forms.Button
    Friend WithEvents btnCHARGE_LIST As System.Windows.Forms.Button
    Friend WithEvents btnSEND_RESULT As System.Windows.Forms.Button
    Friend WithEvents btnCUST_INFO As System.Windows.Forms.Button
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents fpsCUST_LIST As AxFPSpreadADO.AxfpSpread
    Friend WithEvents chkCUST_LIST As System.Windows.Forms.CheckBox
    Friend WithEvents txtADDRESS_SAVE As System.Windows.Forms.TextBox
    Friend WithEvents LblCUST_TITLE As System.Windows.Forms.Label
    Friend WithEvents LblCUST_CUNT As System.Windows.Forms.Label
    Friend WithEvents LblCUST_SEPARATOR As System.Windows.Forms.Label
    Friend WithEvents LblCUST_MAXCUNT As System.Windows.Forms.Label
    Friend WithEvents LblCUST_END As System.Windows.Forms.Label
    Friend WithEvents picSMSBOX As System.Windows.Forms.Panel
    Friend WithEvents btnSMSBOXClose As System.Windows.Forms.Button
    Friend WithEvents wbSMSBOX As System.Windows.Forms.WebBrowser
    Friend WithEvents pnlSMS_BOARD As System.Windows.Forms.Panel
    Friend WithEvents LblBYTES_MAXCNT As System.Windows.Forms.Label
    Friend WithEvents LblBYTES_CNT As System.Windows.Forms.Label
    Friend WithEvents LblBYTES_SEPARATOR As System.Windows.Forms.Label
    Friend WithEvents LblBYTES_END As System.Windows.Forms.Label
    Friend WithEvents txtSEND_TIME As System.Windows.Forms.TextBox
    Friend WithEvents txtSEND_DATE As System.Windows.Forms.TextBox
    Friend WithEvents btnBODY_CLEAR As System.Windows.Forms.Button
    Friend WithEvents txtADVERTISEMENT As System.Windows.Forms.TextBox
    Friend WithEvents txtOPT_OUT As System.Windows.Forms.TextBox
    Friend WithEvents chkOPT_OUT As System.Windows.Forms.CheckBox
    Friend WithEvents btnOPT_OUT_SAVE As System.Windows.Forms.Button
End Class
