Partial Class frmBizMessenger
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkADVERTISEMENT As System.Windows.Forms.CheckBox
    Friend WithEvents btnADVERTISEMENT_SAVE As System.Windows.Forms.Button
    Friend WithEvents btnSPECIAL_LETTERS As System.Windows.Forms.Button
    Friend WithEvents btnCUST_NAME As System.Windows.Forms.Button
    Friend WithEvents btnSMS_BOX As System.Windows.Forms.Button
    Friend WithEvents rbtRESERVE_SEND As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDIRECT_SEND As System.Windows.Forms.RadioButton
    Friend WithEvents cboCALLER_NMBR As System.Windows.Forms.ComboBox
    Friend WithEvents btnSMS_SEND As System.Windows.Forms.Button
    Friend WithEvents txtBODY As System.Windows.Forms.TextBox
    Friend WithEvents btnSMS As System.Windows.Forms.Button
    Friend WithEvents btnLMS As System.Windows.Forms.Button
    Friend WithEvents btnMMS As System.Windows.Forms.Button
    Friend WithEvents btnSMS_SAVE As System.Windows.Forms.Button
    Friend WithEvents lblSMSBOX As System.Windows.Forms.Label
    Friend WithEvents picSPECIAL_LETTERS As System.Windows.Forms.Panel
    Friend WithEvents fpsCODES As AxFPSpreadADO.AxfpSpread
    Friend WithEvents fpsIMOKONTI As AxFPSpreadADO.AxfpSpread
    Friend WithEvents lblSPECIAL_LETTERS As System.Windows.Forms.Label
    Friend WithEvents btnSPECIAL_LETTERSClose As System.Windows.Forms.Button
    Friend WithEvents pnlCALENDAR As System.Windows.Forms.Panel
    Friend WithEvents lblCALENDAR As System.Windows.Forms.Label
    Friend WithEvents btnCALENDARClose As System.Windows.Forms.Button
    Friend WithEvents fpsSEND_DATE As AxFPSpreadADO.AxfpSpread
    Friend WithEvents picCALENDAR As System.Windows.Forms.PictureBox
    Friend WithEvents fpsSEND_MINUTE As AxFPSpreadADO.AxfpSpread
    Friend WithEvents fpsSEND_HOUR As AxFPSpreadADO.AxfpSpread
    Friend WithEvents BtnESC As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents TxtSEND_DAY As System.Windows.Forms.TextBox
End Class
