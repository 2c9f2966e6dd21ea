Partial Class frmBizMessenger
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너를 사용하여 수정합니다. 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBizMessenger))
        Me.btnEXCEL_IMPORT = New System.Windows.Forms.Button()
        Me.btnCUST_DELETE = New System.Windows.Forms.Button()
        Me.btnADDRESS_BOOK = New System.Windows.Forms.Button()
        Me.cboADDRESS_BOOK = New System.Windows.Forms.ComboBox()
        Me.btnADDRESS_SAVE = New System.Windows.Forms.Button()
        Me.btnCHARGE = New System.Windows.Forms.Button()
        Me.btnCHARGE_LIST = New System.Windows.Forms.Button()
        Me.btnSEND_RESULT = New System.Windows.Forms.Button()
        Me.btnCUST_INFO = New System.Windows.Forms.Button()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.fpsCUST_LIST = New AxFPSpreadADO.AxfpSpread()
        Me.chkCUST_LIST = New System.Windows.Forms.CheckBox()
        Me.txtADDRESS_SAVE = New System.Windows.Forms.TextBox()
        Me.LblCUST_TITLE = New System.Windows.Forms.Label()
        Me.LblCUST_CUNT = New System.Windows.Forms.Label()
        Me.LblCUST_SEPARATOR = New System.Windows.Forms.Label()
        Me.LblCUST_MAXCUNT = New System.Windows.Forms.Label()
        Me.LblCUST_END = New System.Windows.Forms.Label()
        Me.picSMSBOX = New System.Windows.Forms.Panel()
        Me.lblSMSBOX = New System.Windows.Forms.Label()
        Me.btnSMSBOXClose = New System.Windows.Forms.Button()
        Me.wbSMSBOX = New System.Windows.Forms.WebBrowser()
        Me.pnlSMS_BOARD = New System.Windows.Forms.Panel()
        Me.btnMMS_IMAGE = New System.Windows.Forms.Button()
        Me.picMMS_IMAGE = New System.Windows.Forms.PictureBox()
        Me.btnSPECIAL_LETTERS = New System.Windows.Forms.Button()
        Me.btnCUST_NAME = New System.Windows.Forms.Button()
        Me.btnSMS_BOX = New System.Windows.Forms.Button()
        Me.btnSMS_SAVE = New System.Windows.Forms.Button()
        Me.LblBYTES_MAXCNT = New System.Windows.Forms.Label()
        Me.LblBYTES_CNT = New System.Windows.Forms.Label()
        Me.LblBYTES_SEPARATOR = New System.Windows.Forms.Label()
        Me.LblBYTES_END = New System.Windows.Forms.Label()
        Me.txtSEND_TIME = New System.Windows.Forms.TextBox()
        Me.txtSEND_DATE = New System.Windows.Forms.TextBox()
        Me.btnBODY_CLEAR = New System.Windows.Forms.Button()
        Me.txtADVERTISEMENT = New System.Windows.Forms.TextBox()
        Me.txtOPT_OUT = New System.Windows.Forms.TextBox()
        Me.chkOPT_OUT = New System.Windows.Forms.CheckBox()
        Me.btnOPT_OUT_SAVE = New System.Windows.Forms.Button()
        Me.chkADVERTISEMENT = New System.Windows.Forms.CheckBox()
        Me.btnADVERTISEMENT_SAVE = New System.Windows.Forms.Button()
        Me.rbtRESERVE_SEND = New System.Windows.Forms.RadioButton()
        Me.rbtDIRECT_SEND = New System.Windows.Forms.RadioButton()
        Me.cboCALLER_NMBR = New System.Windows.Forms.ComboBox()
        Me.btnSMS_SEND = New System.Windows.Forms.Button()
        Me.txtBODY = New System.Windows.Forms.TextBox()
        Me.btnSMS = New System.Windows.Forms.Button()
        Me.btnLMS = New System.Windows.Forms.Button()
        Me.btnMMS = New System.Windows.Forms.Button()
        Me.picSPECIAL_LETTERS = New System.Windows.Forms.Panel()
        Me.lblSPECIAL_LETTERS = New System.Windows.Forms.Label()
        Me.btnSPECIAL_LETTERSClose = New System.Windows.Forms.Button()
        Me.fpsIMOKONTI = New AxFPSpreadADO.AxfpSpread()
        Me.fpsCODES = New AxFPSpreadADO.AxfpSpread()
        Me.pnlCALENDAR = New System.Windows.Forms.Panel()
        Me.lblSEND_DATETIME = New System.Windows.Forms.Label()
        Me.BtnESC = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.TxtSEND_DAY = New System.Windows.Forms.TextBox()
        Me.BtnSEND_DAY_ADD = New System.Windows.Forms.Button()
        Me.BtnSEND_DAY_DEDUCT = New System.Windows.Forms.Button()
        Me.TxtSEND_MONTH = New System.Windows.Forms.TextBox()
        Me.BtnSEND_MONTH_ADD = New System.Windows.Forms.Button()
        Me.BtnSEND_MONTH_DEDUCT = New System.Windows.Forms.Button()
        Me.TxtSEND_YEAR = New System.Windows.Forms.TextBox()
        Me.BtnSEND_YEAR_ADD = New System.Windows.Forms.Button()
        Me.BtnSEND_YEAR_DEDUCT = New System.Windows.Forms.Button()
        Me.fpsSEND_MINUTE = New AxFPSpreadADO.AxfpSpread()
        Me.fpsSEND_HOUR = New AxFPSpreadADO.AxfpSpread()
        Me.fpsSEND_DATE = New AxFPSpreadADO.AxfpSpread()
        Me.picCALENDAR = New System.Windows.Forms.PictureBox()
        Me.lblCALENDAR = New System.Windows.Forms.Label()
        Me.btnCALENDARClose = New System.Windows.Forms.Button()
        Me.lblCUSTOMER = New System.Windows.Forms.Label()
        Me.TmrLogIn = New System.Windows.Forms.Timer(Me.components)
        CType(Me.fpsCUST_LIST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picSMSBOX.SuspendLayout()
        Me.pnlSMS_BOARD.SuspendLayout()
        CType(Me.picMMS_IMAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picSPECIAL_LETTERS.SuspendLayout()
        CType(Me.fpsIMOKONTI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsCODES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCALENDAR.SuspendLayout()
        CType(Me.fpsSEND_MINUTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsSEND_HOUR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsSEND_DATE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCALENDAR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnEXCEL_IMPORT
        '
        Me.btnEXCEL_IMPORT.BackColor = System.Drawing.Color.Transparent
        Me.btnEXCEL_IMPORT.BackgroundImage = CType(resources.GetObject("btnEXCEL_IMPORT.BackgroundImage"), System.Drawing.Image)
        Me.btnEXCEL_IMPORT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEXCEL_IMPORT.FlatAppearance.BorderSize = 0
        Me.btnEXCEL_IMPORT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnEXCEL_IMPORT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnEXCEL_IMPORT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEXCEL_IMPORT.Location = New System.Drawing.Point(388, 122)
        Me.btnEXCEL_IMPORT.Name = "btnEXCEL_IMPORT"
        Me.btnEXCEL_IMPORT.Size = New System.Drawing.Size(128, 20)
        Me.btnEXCEL_IMPORT.TabIndex = 4
        Me.btnEXCEL_IMPORT.UseVisualStyleBackColor = False
        '
        'btnCUST_DELETE
        '
        Me.btnCUST_DELETE.BackColor = System.Drawing.Color.Transparent
        Me.btnCUST_DELETE.BackgroundImage = CType(resources.GetObject("btnCUST_DELETE.BackgroundImage"), System.Drawing.Image)
        Me.btnCUST_DELETE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCUST_DELETE.FlatAppearance.BorderSize = 0
        Me.btnCUST_DELETE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCUST_DELETE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCUST_DELETE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCUST_DELETE.Location = New System.Drawing.Point(343, 122)
        Me.btnCUST_DELETE.Name = "btnCUST_DELETE"
        Me.btnCUST_DELETE.Size = New System.Drawing.Size(41, 20)
        Me.btnCUST_DELETE.TabIndex = 3
        Me.btnCUST_DELETE.UseVisualStyleBackColor = False
        '
        'btnADDRESS_BOOK
        '
        Me.btnADDRESS_BOOK.BackColor = System.Drawing.Color.Transparent
        Me.btnADDRESS_BOOK.BackgroundImage = CType(resources.GetObject("btnADDRESS_BOOK.BackgroundImage"), System.Drawing.Image)
        Me.btnADDRESS_BOOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnADDRESS_BOOK.FlatAppearance.BorderSize = 0
        Me.btnADDRESS_BOOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnADDRESS_BOOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnADDRESS_BOOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnADDRESS_BOOK.Location = New System.Drawing.Point(472, 82)
        Me.btnADDRESS_BOOK.Name = "btnADDRESS_BOOK"
        Me.btnADDRESS_BOOK.Size = New System.Drawing.Size(44, 33)
        Me.btnADDRESS_BOOK.TabIndex = 2
        Me.btnADDRESS_BOOK.UseVisualStyleBackColor = False
        '
        'cboADDRESS_BOOK
        '
        Me.cboADDRESS_BOOK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboADDRESS_BOOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboADDRESS_BOOK.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboADDRESS_BOOK.FormattingEnabled = True
        Me.cboADDRESS_BOOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cboADDRESS_BOOK.Location = New System.Drawing.Point(282, 87)
        Me.cboADDRESS_BOOK.Name = "cboADDRESS_BOOK"
        Me.cboADDRESS_BOOK.Size = New System.Drawing.Size(181, 23)
        Me.cboADDRESS_BOOK.TabIndex = 1
        '
        'btnADDRESS_SAVE
        '
        Me.btnADDRESS_SAVE.BackColor = System.Drawing.Color.Transparent
        Me.btnADDRESS_SAVE.BackgroundImage = CType(resources.GetObject("btnADDRESS_SAVE.BackgroundImage"), System.Drawing.Image)
        Me.btnADDRESS_SAVE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnADDRESS_SAVE.FlatAppearance.BorderSize = 0
        Me.btnADDRESS_SAVE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnADDRESS_SAVE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnADDRESS_SAVE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnADDRESS_SAVE.Location = New System.Drawing.Point(450, 579)
        Me.btnADDRESS_SAVE.Name = "btnADDRESS_SAVE"
        Me.btnADDRESS_SAVE.Size = New System.Drawing.Size(66, 33)
        Me.btnADDRESS_SAVE.TabIndex = 6
        Me.btnADDRESS_SAVE.UseVisualStyleBackColor = False
        '
        'btnCHARGE
        '
        Me.btnCHARGE.BackColor = System.Drawing.Color.Transparent
        Me.btnCHARGE.BackgroundImage = CType(resources.GetObject("btnCHARGE.BackgroundImage"), System.Drawing.Image)
        Me.btnCHARGE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCHARGE.FlatAppearance.BorderSize = 0
        Me.btnCHARGE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCHARGE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCHARGE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCHARGE.Location = New System.Drawing.Point(222, 24)
        Me.btnCHARGE.Name = "btnCHARGE"
        Me.btnCHARGE.Size = New System.Drawing.Size(62, 53)
        Me.btnCHARGE.TabIndex = 25
        Me.btnCHARGE.TabStop = False
        Me.btnCHARGE.UseVisualStyleBackColor = False
        '
        'btnCHARGE_LIST
        '
        Me.btnCHARGE_LIST.BackColor = System.Drawing.Color.Transparent
        Me.btnCHARGE_LIST.BackgroundImage = CType(resources.GetObject("btnCHARGE_LIST.BackgroundImage"), System.Drawing.Image)
        Me.btnCHARGE_LIST.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCHARGE_LIST.FlatAppearance.BorderSize = 0
        Me.btnCHARGE_LIST.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCHARGE_LIST.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCHARGE_LIST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCHARGE_LIST.Location = New System.Drawing.Point(288, 24)
        Me.btnCHARGE_LIST.Name = "btnCHARGE_LIST"
        Me.btnCHARGE_LIST.Size = New System.Drawing.Size(62, 53)
        Me.btnCHARGE_LIST.TabIndex = 26
        Me.btnCHARGE_LIST.TabStop = False
        Me.btnCHARGE_LIST.UseVisualStyleBackColor = False
        '
        'btnSEND_RESULT
        '
        Me.btnSEND_RESULT.BackColor = System.Drawing.Color.Transparent
        Me.btnSEND_RESULT.BackgroundImage = CType(resources.GetObject("btnSEND_RESULT.BackgroundImage"), System.Drawing.Image)
        Me.btnSEND_RESULT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSEND_RESULT.FlatAppearance.BorderSize = 0
        Me.btnSEND_RESULT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSEND_RESULT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSEND_RESULT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSEND_RESULT.Location = New System.Drawing.Point(354, 24)
        Me.btnSEND_RESULT.Name = "btnSEND_RESULT"
        Me.btnSEND_RESULT.Size = New System.Drawing.Size(62, 53)
        Me.btnSEND_RESULT.TabIndex = 27
        Me.btnSEND_RESULT.TabStop = False
        Me.btnSEND_RESULT.UseVisualStyleBackColor = False
        '
        'btnCUST_INFO
        '
        Me.btnCUST_INFO.BackColor = System.Drawing.Color.Transparent
        Me.btnCUST_INFO.BackgroundImage = CType(resources.GetObject("btnCUST_INFO.BackgroundImage"), System.Drawing.Image)
        Me.btnCUST_INFO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCUST_INFO.FlatAppearance.BorderSize = 0
        Me.btnCUST_INFO.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCUST_INFO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCUST_INFO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCUST_INFO.Location = New System.Drawing.Point(420, 24)
        Me.btnCUST_INFO.Name = "btnCUST_INFO"
        Me.btnCUST_INFO.Size = New System.Drawing.Size(62, 53)
        Me.btnCUST_INFO.TabIndex = 28
        Me.btnCUST_INFO.TabStop = False
        Me.btnCUST_INFO.UseVisualStyleBackColor = False
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.Transparent
        Me.btnCLOSE.BackgroundImage = CType(resources.GetObject("btnCLOSE.BackgroundImage"), System.Drawing.Image)
        Me.btnCLOSE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCLOSE.FlatAppearance.BorderSize = 0
        Me.btnCLOSE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCLOSE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCLOSE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCLOSE.Location = New System.Drawing.Point(499, 5)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(27, 25)
        Me.btnCLOSE.TabIndex = 29
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'fpsCUST_LIST
        '
        Me.fpsCUST_LIST.DataSource = Nothing
        Me.fpsCUST_LIST.Location = New System.Drawing.Point(223, 178)
        Me.fpsCUST_LIST.Name = "fpsCUST_LIST"
        Me.fpsCUST_LIST.OcxState = CType(resources.GetObject("fpsCUST_LIST.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fpsCUST_LIST.Size = New System.Drawing.Size(292, 394)
        Me.fpsCUST_LIST.TabIndex = 0
        '
        'chkCUST_LIST
        '
        Me.chkCUST_LIST.AutoSize = True
        Me.chkCUST_LIST.BackColor = System.Drawing.Color.Transparent
        Me.chkCUST_LIST.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkCUST_LIST.Location = New System.Drawing.Point(265, 157)
        Me.chkCUST_LIST.Name = "chkCUST_LIST"
        Me.chkCUST_LIST.Size = New System.Drawing.Size(15, 14)
        Me.chkCUST_LIST.TabIndex = 60
        Me.chkCUST_LIST.UseVisualStyleBackColor = False
        '
        'txtADDRESS_SAVE
        '
        Me.txtADDRESS_SAVE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtADDRESS_SAVE.Font = New System.Drawing.Font("돋움", 11.25!)
        Me.txtADDRESS_SAVE.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtADDRESS_SAVE.Location = New System.Drawing.Point(228, 588)
        Me.txtADDRESS_SAVE.MaxLength = 50
        Me.txtADDRESS_SAVE.Name = "txtADDRESS_SAVE"
        Me.txtADDRESS_SAVE.Size = New System.Drawing.Size(149, 18)
        Me.txtADDRESS_SAVE.TabIndex = 5
        '
        'LblCUST_TITLE
        '
        Me.LblCUST_TITLE.AutoSize = True
        Me.LblCUST_TITLE.BackColor = System.Drawing.Color.Transparent
        Me.LblCUST_TITLE.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblCUST_TITLE.ForeColor = System.Drawing.Color.Transparent
        Me.LblCUST_TITLE.Location = New System.Drawing.Point(222, 126)
        Me.LblCUST_TITLE.Name = "LblCUST_TITLE"
        Me.LblCUST_TITLE.Size = New System.Drawing.Size(17, 12)
        Me.LblCUST_TITLE.TabIndex = 62
        Me.LblCUST_TITLE.Text = "총"
        Me.LblCUST_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCUST_CUNT
        '
        Me.LblCUST_CUNT.AutoSize = True
        Me.LblCUST_CUNT.BackColor = System.Drawing.Color.Transparent
        Me.LblCUST_CUNT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblCUST_CUNT.ForeColor = System.Drawing.Color.Yellow
        Me.LblCUST_CUNT.Location = New System.Drawing.Point(237, 125)
        Me.LblCUST_CUNT.Name = "LblCUST_CUNT"
        Me.LblCUST_CUNT.Size = New System.Drawing.Size(14, 13)
        Me.LblCUST_CUNT.TabIndex = 63
        Me.LblCUST_CUNT.Text = "0"
        Me.LblCUST_CUNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCUST_SEPARATOR
        '
        Me.LblCUST_SEPARATOR.AutoSize = True
        Me.LblCUST_SEPARATOR.BackColor = System.Drawing.Color.Transparent
        Me.LblCUST_SEPARATOR.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblCUST_SEPARATOR.ForeColor = System.Drawing.Color.Transparent
        Me.LblCUST_SEPARATOR.Location = New System.Drawing.Point(250, 126)
        Me.LblCUST_SEPARATOR.Name = "LblCUST_SEPARATOR"
        Me.LblCUST_SEPARATOR.Size = New System.Drawing.Size(11, 12)
        Me.LblCUST_SEPARATOR.TabIndex = 64
        Me.LblCUST_SEPARATOR.Text = "/"
        Me.LblCUST_SEPARATOR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCUST_MAXCUNT
        '
        Me.LblCUST_MAXCUNT.AutoSize = True
        Me.LblCUST_MAXCUNT.BackColor = System.Drawing.Color.Transparent
        Me.LblCUST_MAXCUNT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblCUST_MAXCUNT.ForeColor = System.Drawing.Color.Transparent
        Me.LblCUST_MAXCUNT.Location = New System.Drawing.Point(259, 125)
        Me.LblCUST_MAXCUNT.Name = "LblCUST_MAXCUNT"
        Me.LblCUST_MAXCUNT.Size = New System.Drawing.Size(14, 13)
        Me.LblCUST_MAXCUNT.TabIndex = 65
        Me.LblCUST_MAXCUNT.Text = "0"
        Me.LblCUST_MAXCUNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCUST_END
        '
        Me.LblCUST_END.AutoSize = True
        Me.LblCUST_END.BackColor = System.Drawing.Color.Transparent
        Me.LblCUST_END.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblCUST_END.ForeColor = System.Drawing.Color.Transparent
        Me.LblCUST_END.Location = New System.Drawing.Point(271, 126)
        Me.LblCUST_END.Name = "LblCUST_END"
        Me.LblCUST_END.Size = New System.Drawing.Size(17, 12)
        Me.LblCUST_END.TabIndex = 66
        Me.LblCUST_END.Text = "명"
        Me.LblCUST_END.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picSMSBOX
        '
        Me.picSMSBOX.BackColor = System.Drawing.SystemColors.Control
        Me.picSMSBOX.BackgroundImage = CType(resources.GetObject("picSMSBOX.BackgroundImage"), System.Drawing.Image)
        Me.picSMSBOX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picSMSBOX.Controls.Add(Me.lblSMSBOX)
        Me.picSMSBOX.Controls.Add(Me.btnSMSBOXClose)
        Me.picSMSBOX.Controls.Add(Me.wbSMSBOX)
        Me.picSMSBOX.Location = New System.Drawing.Point(532, 21)
        Me.picSMSBOX.Name = "picSMSBOX"
        Me.picSMSBOX.Size = New System.Drawing.Size(510, 610)
        Me.picSMSBOX.TabIndex = 79
        Me.picSMSBOX.Visible = False
        '
        'lblSMSBOX
        '
        Me.lblSMSBOX.AutoSize = True
        Me.lblSMSBOX.BackColor = System.Drawing.Color.Transparent
        Me.lblSMSBOX.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblSMSBOX.ForeColor = System.Drawing.Color.Transparent
        Me.lblSMSBOX.Location = New System.Drawing.Point(13, 17)
        Me.lblSMSBOX.Name = "lblSMSBOX"
        Me.lblSMSBOX.Size = New System.Drawing.Size(63, 13)
        Me.lblSMSBOX.TabIndex = 83
        Me.lblSMSBOX.Text = "내 문자함"
        '
        'btnSMSBOXClose
        '
        Me.btnSMSBOXClose.BackColor = System.Drawing.Color.Transparent
        Me.btnSMSBOXClose.BackgroundImage = CType(resources.GetObject("btnSMSBOXClose.BackgroundImage"), System.Drawing.Image)
        Me.btnSMSBOXClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSMSBOXClose.FlatAppearance.BorderSize = 0
        Me.btnSMSBOXClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSMSBOXClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSMSBOXClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSMSBOXClose.Location = New System.Drawing.Point(476, 9)
        Me.btnSMSBOXClose.Name = "btnSMSBOXClose"
        Me.btnSMSBOXClose.Size = New System.Drawing.Size(27, 27)
        Me.btnSMSBOXClose.TabIndex = 80
        Me.btnSMSBOXClose.TabStop = False
        Me.btnSMSBOXClose.UseVisualStyleBackColor = False
        '
        'wbSMSBOX
        '
        Me.wbSMSBOX.Location = New System.Drawing.Point(2, 48)
        Me.wbSMSBOX.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbSMSBOX.Name = "wbSMSBOX"
        Me.wbSMSBOX.Size = New System.Drawing.Size(506, 560)
        Me.wbSMSBOX.TabIndex = 82
        '
        'pnlSMS_BOARD
        '
        Me.pnlSMS_BOARD.BackgroundImage = CType(resources.GetObject("pnlSMS_BOARD.BackgroundImage"), System.Drawing.Image)
        Me.pnlSMS_BOARD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlSMS_BOARD.Controls.Add(Me.btnMMS_IMAGE)
        Me.pnlSMS_BOARD.Controls.Add(Me.picMMS_IMAGE)
        Me.pnlSMS_BOARD.Controls.Add(Me.btnSPECIAL_LETTERS)
        Me.pnlSMS_BOARD.Controls.Add(Me.btnCUST_NAME)
        Me.pnlSMS_BOARD.Controls.Add(Me.btnSMS_BOX)
        Me.pnlSMS_BOARD.Controls.Add(Me.btnSMS_SAVE)
        Me.pnlSMS_BOARD.Controls.Add(Me.LblBYTES_MAXCNT)
        Me.pnlSMS_BOARD.Controls.Add(Me.LblBYTES_CNT)
        Me.pnlSMS_BOARD.Controls.Add(Me.LblBYTES_SEPARATOR)
        Me.pnlSMS_BOARD.Controls.Add(Me.LblBYTES_END)
        Me.pnlSMS_BOARD.Controls.Add(Me.txtSEND_TIME)
        Me.pnlSMS_BOARD.Controls.Add(Me.txtSEND_DATE)
        Me.pnlSMS_BOARD.Controls.Add(Me.btnBODY_CLEAR)
        Me.pnlSMS_BOARD.Controls.Add(Me.txtADVERTISEMENT)
        Me.pnlSMS_BOARD.Controls.Add(Me.txtOPT_OUT)
        Me.pnlSMS_BOARD.Controls.Add(Me.chkOPT_OUT)
        Me.pnlSMS_BOARD.Controls.Add(Me.btnOPT_OUT_SAVE)
        Me.pnlSMS_BOARD.Controls.Add(Me.chkADVERTISEMENT)
        Me.pnlSMS_BOARD.Controls.Add(Me.btnADVERTISEMENT_SAVE)
        Me.pnlSMS_BOARD.Controls.Add(Me.rbtRESERVE_SEND)
        Me.pnlSMS_BOARD.Controls.Add(Me.rbtDIRECT_SEND)
        Me.pnlSMS_BOARD.Controls.Add(Me.cboCALLER_NMBR)
        Me.pnlSMS_BOARD.Controls.Add(Me.btnSMS_SEND)
        Me.pnlSMS_BOARD.Controls.Add(Me.txtBODY)
        Me.pnlSMS_BOARD.Location = New System.Drawing.Point(0, 32)
        Me.pnlSMS_BOARD.Name = "pnlSMS_BOARD"
        Me.pnlSMS_BOARD.Size = New System.Drawing.Size(210, 599)
        Me.pnlSMS_BOARD.TabIndex = 80
        '
        'btnMMS_IMAGE
        '
        Me.btnMMS_IMAGE.BackColor = System.Drawing.Color.Transparent
        Me.btnMMS_IMAGE.BackgroundImage = CType(resources.GetObject("btnMMS_IMAGE.BackgroundImage"), System.Drawing.Image)
        Me.btnMMS_IMAGE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMMS_IMAGE.FlatAppearance.BorderSize = 0
        Me.btnMMS_IMAGE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMMS_IMAGE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMMS_IMAGE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMMS_IMAGE.Location = New System.Drawing.Point(171, 114)
        Me.btnMMS_IMAGE.Name = "btnMMS_IMAGE"
        Me.btnMMS_IMAGE.Size = New System.Drawing.Size(22, 22)
        Me.btnMMS_IMAGE.TabIndex = 96
        Me.btnMMS_IMAGE.UseVisualStyleBackColor = False
        Me.btnMMS_IMAGE.Visible = False
        '
        'picMMS_IMAGE
        '
        Me.picMMS_IMAGE.BackColor = System.Drawing.Color.Transparent
        Me.picMMS_IMAGE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picMMS_IMAGE.Image = CType(resources.GetObject("picMMS_IMAGE.Image"), System.Drawing.Image)
        Me.picMMS_IMAGE.Location = New System.Drawing.Point(16, 113)
        Me.picMMS_IMAGE.Name = "picMMS_IMAGE"
        Me.picMMS_IMAGE.Size = New System.Drawing.Size(179, 89)
        Me.picMMS_IMAGE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMMS_IMAGE.TabIndex = 94
        Me.picMMS_IMAGE.TabStop = False
        Me.picMMS_IMAGE.Visible = False
        '
        'btnSPECIAL_LETTERS
        '
        Me.btnSPECIAL_LETTERS.BackColor = System.Drawing.Color.Transparent
        Me.btnSPECIAL_LETTERS.BackgroundImage = CType(resources.GetObject("btnSPECIAL_LETTERS.BackgroundImage"), System.Drawing.Image)
        Me.btnSPECIAL_LETTERS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSPECIAL_LETTERS.FlatAppearance.BorderSize = 0
        Me.btnSPECIAL_LETTERS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSPECIAL_LETTERS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSPECIAL_LETTERS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSPECIAL_LETTERS.Location = New System.Drawing.Point(11, 380)
        Me.btnSPECIAL_LETTERS.Name = "btnSPECIAL_LETTERS"
        Me.btnSPECIAL_LETTERS.Size = New System.Drawing.Size(66, 23)
        Me.btnSPECIAL_LETTERS.TabIndex = 76
        Me.btnSPECIAL_LETTERS.TabStop = False
        Me.btnSPECIAL_LETTERS.UseVisualStyleBackColor = False
        '
        'btnCUST_NAME
        '
        Me.btnCUST_NAME.BackColor = System.Drawing.Color.Transparent
        Me.btnCUST_NAME.BackgroundImage = CType(resources.GetObject("btnCUST_NAME.BackgroundImage"), System.Drawing.Image)
        Me.btnCUST_NAME.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCUST_NAME.FlatAppearance.BorderSize = 0
        Me.btnCUST_NAME.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCUST_NAME.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCUST_NAME.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCUST_NAME.Location = New System.Drawing.Point(135, 410)
        Me.btnCUST_NAME.Name = "btnCUST_NAME"
        Me.btnCUST_NAME.Size = New System.Drawing.Size(65, 26)
        Me.btnCUST_NAME.TabIndex = 79
        Me.btnCUST_NAME.TabStop = False
        Me.btnCUST_NAME.UseVisualStyleBackColor = False
        '
        'btnSMS_BOX
        '
        Me.btnSMS_BOX.BackColor = System.Drawing.Color.Transparent
        Me.btnSMS_BOX.BackgroundImage = CType(resources.GetObject("btnSMS_BOX.BackgroundImage"), System.Drawing.Image)
        Me.btnSMS_BOX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSMS_BOX.FlatAppearance.BorderSize = 0
        Me.btnSMS_BOX.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSMS_BOX.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSMS_BOX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSMS_BOX.Location = New System.Drawing.Point(72, 410)
        Me.btnSMS_BOX.Name = "btnSMS_BOX"
        Me.btnSMS_BOX.Size = New System.Drawing.Size(60, 26)
        Me.btnSMS_BOX.TabIndex = 78
        Me.btnSMS_BOX.TabStop = False
        Me.btnSMS_BOX.UseVisualStyleBackColor = False
        '
        'btnSMS_SAVE
        '
        Me.btnSMS_SAVE.BackColor = System.Drawing.Color.Transparent
        Me.btnSMS_SAVE.BackgroundImage = CType(resources.GetObject("btnSMS_SAVE.BackgroundImage"), System.Drawing.Image)
        Me.btnSMS_SAVE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSMS_SAVE.FlatAppearance.BorderSize = 0
        Me.btnSMS_SAVE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSMS_SAVE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSMS_SAVE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSMS_SAVE.Location = New System.Drawing.Point(11, 410)
        Me.btnSMS_SAVE.Name = "btnSMS_SAVE"
        Me.btnSMS_SAVE.Size = New System.Drawing.Size(61, 26)
        Me.btnSMS_SAVE.TabIndex = 93
        Me.btnSMS_SAVE.TabStop = False
        Me.btnSMS_SAVE.UseVisualStyleBackColor = False
        '
        'LblBYTES_MAXCNT
        '
        Me.LblBYTES_MAXCNT.AutoSize = True
        Me.LblBYTES_MAXCNT.BackColor = System.Drawing.Color.Transparent
        Me.LblBYTES_MAXCNT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblBYTES_MAXCNT.ForeColor = System.Drawing.Color.Transparent
        Me.LblBYTES_MAXCNT.Location = New System.Drawing.Point(151, 386)
        Me.LblBYTES_MAXCNT.Name = "LblBYTES_MAXCNT"
        Me.LblBYTES_MAXCNT.Size = New System.Drawing.Size(14, 13)
        Me.LblBYTES_MAXCNT.TabIndex = 92
        Me.LblBYTES_MAXCNT.Text = "0"
        Me.LblBYTES_MAXCNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblBYTES_CNT
        '
        Me.LblBYTES_CNT.AutoSize = True
        Me.LblBYTES_CNT.BackColor = System.Drawing.Color.Transparent
        Me.LblBYTES_CNT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblBYTES_CNT.ForeColor = System.Drawing.Color.Yellow
        Me.LblBYTES_CNT.Location = New System.Drawing.Point(129, 386)
        Me.LblBYTES_CNT.Name = "LblBYTES_CNT"
        Me.LblBYTES_CNT.Size = New System.Drawing.Size(14, 13)
        Me.LblBYTES_CNT.TabIndex = 90
        Me.LblBYTES_CNT.Text = "0"
        Me.LblBYTES_CNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblBYTES_SEPARATOR
        '
        Me.LblBYTES_SEPARATOR.AutoSize = True
        Me.LblBYTES_SEPARATOR.BackColor = System.Drawing.Color.Transparent
        Me.LblBYTES_SEPARATOR.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblBYTES_SEPARATOR.ForeColor = System.Drawing.Color.Transparent
        Me.LblBYTES_SEPARATOR.Location = New System.Drawing.Point(142, 387)
        Me.LblBYTES_SEPARATOR.Name = "LblBYTES_SEPARATOR"
        Me.LblBYTES_SEPARATOR.Size = New System.Drawing.Size(11, 12)
        Me.LblBYTES_SEPARATOR.TabIndex = 91
        Me.LblBYTES_SEPARATOR.Text = "/"
        Me.LblBYTES_SEPARATOR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblBYTES_END
        '
        Me.LblBYTES_END.AutoSize = True
        Me.LblBYTES_END.BackColor = System.Drawing.Color.Transparent
        Me.LblBYTES_END.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblBYTES_END.ForeColor = System.Drawing.Color.Transparent
        Me.LblBYTES_END.Location = New System.Drawing.Point(165, 387)
        Me.LblBYTES_END.Name = "LblBYTES_END"
        Me.LblBYTES_END.Size = New System.Drawing.Size(36, 12)
        Me.LblBYTES_END.TabIndex = 89
        Me.LblBYTES_END.Text = "Bytes"
        Me.LblBYTES_END.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSEND_TIME
        '
        Me.txtSEND_TIME.BackColor = System.Drawing.Color.White
        Me.txtSEND_TIME.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSEND_TIME.Enabled = False
        Me.txtSEND_TIME.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtSEND_TIME.ForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.txtSEND_TIME.Location = New System.Drawing.Point(114, 474)
        Me.txtSEND_TIME.MaxLength = 10
        Me.txtSEND_TIME.Name = "txtSEND_TIME"
        Me.txtSEND_TIME.ReadOnly = True
        Me.txtSEND_TIME.Size = New System.Drawing.Size(78, 15)
        Me.txtSEND_TIME.TabIndex = 83
        Me.txtSEND_TIME.TabStop = False
        Me.txtSEND_TIME.Text = "오전 00:00"
        Me.txtSEND_TIME.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSEND_DATE
        '
        Me.txtSEND_DATE.BackColor = System.Drawing.Color.White
        Me.txtSEND_DATE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSEND_DATE.Enabled = False
        Me.txtSEND_DATE.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtSEND_DATE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.txtSEND_DATE.Location = New System.Drawing.Point(20, 474)
        Me.txtSEND_DATE.MaxLength = 10
        Me.txtSEND_DATE.Name = "txtSEND_DATE"
        Me.txtSEND_DATE.ReadOnly = True
        Me.txtSEND_DATE.Size = New System.Drawing.Size(78, 15)
        Me.txtSEND_DATE.TabIndex = 82
        Me.txtSEND_DATE.TabStop = False
        Me.txtSEND_DATE.Text = "2017-01-01"
        Me.txtSEND_DATE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnBODY_CLEAR
        '
        Me.btnBODY_CLEAR.BackColor = System.Drawing.Color.Transparent
        Me.btnBODY_CLEAR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBODY_CLEAR.FlatAppearance.BorderSize = 0
        Me.btnBODY_CLEAR.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnBODY_CLEAR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnBODY_CLEAR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBODY_CLEAR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnBODY_CLEAR.Location = New System.Drawing.Point(155, 83)
        Me.btnBODY_CLEAR.Name = "btnBODY_CLEAR"
        Me.btnBODY_CLEAR.Size = New System.Drawing.Size(41, 23)
        Me.btnBODY_CLEAR.TabIndex = 87
        Me.btnBODY_CLEAR.TabStop = False
        Me.btnBODY_CLEAR.Text = "삭제"
        Me.btnBODY_CLEAR.UseVisualStyleBackColor = False
        '
        'txtADVERTISEMENT
        '
        Me.txtADVERTISEMENT.BackColor = System.Drawing.SystemColors.Window
        Me.txtADVERTISEMENT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtADVERTISEMENT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtADVERTISEMENT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtADVERTISEMENT.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtADVERTISEMENT.Location = New System.Drawing.Point(11, 39)
        Me.txtADVERTISEMENT.MaxLength = 1000
        Me.txtADVERTISEMENT.Multiline = True
        Me.txtADVERTISEMENT.Name = "txtADVERTISEMENT"
        Me.txtADVERTISEMENT.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtADVERTISEMENT.Size = New System.Drawing.Size(189, 39)
        Me.txtADVERTISEMENT.TabIndex = 72
        '
        'txtOPT_OUT
        '
        Me.txtOPT_OUT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOPT_OUT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtOPT_OUT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtOPT_OUT.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtOPT_OUT.Location = New System.Drawing.Point(11, 327)
        Me.txtOPT_OUT.MaxLength = 1000
        Me.txtOPT_OUT.Multiline = True
        Me.txtOPT_OUT.Name = "txtOPT_OUT"
        Me.txtOPT_OUT.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOPT_OUT.Size = New System.Drawing.Size(189, 45)
        Me.txtOPT_OUT.TabIndex = 75
        '
        'chkOPT_OUT
        '
        Me.chkOPT_OUT.AutoSize = True
        Me.chkOPT_OUT.BackColor = System.Drawing.Color.Transparent
        Me.chkOPT_OUT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkOPT_OUT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.chkOPT_OUT.Location = New System.Drawing.Point(16, 304)
        Me.chkOPT_OUT.Name = "chkOPT_OUT"
        Me.chkOPT_OUT.Size = New System.Drawing.Size(104, 17)
        Me.chkOPT_OUT.TabIndex = 74
        Me.chkOPT_OUT.Text = "무료수신거부"
        Me.chkOPT_OUT.UseVisualStyleBackColor = False
        '
        'btnOPT_OUT_SAVE
        '
        Me.btnOPT_OUT_SAVE.BackColor = System.Drawing.Color.Transparent
        Me.btnOPT_OUT_SAVE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnOPT_OUT_SAVE.FlatAppearance.BorderSize = 0
        Me.btnOPT_OUT_SAVE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnOPT_OUT_SAVE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnOPT_OUT_SAVE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOPT_OUT_SAVE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnOPT_OUT_SAVE.Location = New System.Drawing.Point(155, 300)
        Me.btnOPT_OUT_SAVE.Name = "btnOPT_OUT_SAVE"
        Me.btnOPT_OUT_SAVE.Size = New System.Drawing.Size(41, 24)
        Me.btnOPT_OUT_SAVE.TabIndex = 88
        Me.btnOPT_OUT_SAVE.TabStop = False
        Me.btnOPT_OUT_SAVE.Text = "저장"
        Me.btnOPT_OUT_SAVE.UseVisualStyleBackColor = False
        '
        'chkADVERTISEMENT
        '
        Me.chkADVERTISEMENT.AutoSize = True
        Me.chkADVERTISEMENT.BackColor = System.Drawing.Color.Transparent
        Me.chkADVERTISEMENT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkADVERTISEMENT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.chkADVERTISEMENT.Location = New System.Drawing.Point(16, 16)
        Me.chkADVERTISEMENT.Name = "chkADVERTISEMENT"
        Me.chkADVERTISEMENT.Size = New System.Drawing.Size(104, 17)
        Me.chkADVERTISEMENT.TabIndex = 71
        Me.chkADVERTISEMENT.Text = "광고표기의무"
        Me.chkADVERTISEMENT.UseVisualStyleBackColor = False
        '
        'btnADVERTISEMENT_SAVE
        '
        Me.btnADVERTISEMENT_SAVE.BackColor = System.Drawing.Color.Transparent
        Me.btnADVERTISEMENT_SAVE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnADVERTISEMENT_SAVE.FlatAppearance.BorderSize = 0
        Me.btnADVERTISEMENT_SAVE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnADVERTISEMENT_SAVE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnADVERTISEMENT_SAVE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnADVERTISEMENT_SAVE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnADVERTISEMENT_SAVE.Location = New System.Drawing.Point(155, 12)
        Me.btnADVERTISEMENT_SAVE.Name = "btnADVERTISEMENT_SAVE"
        Me.btnADVERTISEMENT_SAVE.Size = New System.Drawing.Size(41, 24)
        Me.btnADVERTISEMENT_SAVE.TabIndex = 86
        Me.btnADVERTISEMENT_SAVE.TabStop = False
        Me.btnADVERTISEMENT_SAVE.Text = "저장"
        Me.btnADVERTISEMENT_SAVE.UseVisualStyleBackColor = False
        '
        'rbtRESERVE_SEND
        '
        Me.rbtRESERVE_SEND.BackColor = System.Drawing.Color.Transparent
        Me.rbtRESERVE_SEND.Location = New System.Drawing.Point(113, 450)
        Me.rbtRESERVE_SEND.Name = "rbtRESERVE_SEND"
        Me.rbtRESERVE_SEND.Size = New System.Drawing.Size(70, 13)
        Me.rbtRESERVE_SEND.TabIndex = 81
        Me.rbtRESERVE_SEND.UseVisualStyleBackColor = False
        '
        'rbtDIRECT_SEND
        '
        Me.rbtDIRECT_SEND.BackColor = System.Drawing.Color.Transparent
        Me.rbtDIRECT_SEND.Checked = True
        Me.rbtDIRECT_SEND.Location = New System.Drawing.Point(25, 450)
        Me.rbtDIRECT_SEND.Name = "rbtDIRECT_SEND"
        Me.rbtDIRECT_SEND.Size = New System.Drawing.Size(70, 13)
        Me.rbtDIRECT_SEND.TabIndex = 80
        Me.rbtDIRECT_SEND.TabStop = True
        Me.rbtDIRECT_SEND.UseVisualStyleBackColor = False
        '
        'cboCALLER_NMBR
        '
        Me.cboCALLER_NMBR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCALLER_NMBR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboCALLER_NMBR.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboCALLER_NMBR.FormattingEnabled = True
        Me.cboCALLER_NMBR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cboCALLER_NMBR.ItemHeight = 15
        Me.cboCALLER_NMBR.Items.AddRange(New Object() {"021234567"})
        Me.cboCALLER_NMBR.Location = New System.Drawing.Point(79, 501)
        Me.cboCALLER_NMBR.Name = "cboCALLER_NMBR"
        Me.cboCALLER_NMBR.Size = New System.Drawing.Size(121, 23)
        Me.cboCALLER_NMBR.TabIndex = 84
        '
        'btnSMS_SEND
        '
        Me.btnSMS_SEND.BackColor = System.Drawing.Color.Transparent
        Me.btnSMS_SEND.BackgroundImage = CType(resources.GetObject("btnSMS_SEND.BackgroundImage"), System.Drawing.Image)
        Me.btnSMS_SEND.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSMS_SEND.FlatAppearance.BorderSize = 0
        Me.btnSMS_SEND.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSMS_SEND.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSMS_SEND.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSMS_SEND.Location = New System.Drawing.Point(10, 536)
        Me.btnSMS_SEND.Name = "btnSMS_SEND"
        Me.btnSMS_SEND.Size = New System.Drawing.Size(191, 44)
        Me.btnSMS_SEND.TabIndex = 85
        Me.btnSMS_SEND.UseVisualStyleBackColor = False
        '
        'txtBODY
        '
        Me.txtBODY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBODY.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtBODY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBODY.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtBODY.Location = New System.Drawing.Point(11, 109)
        Me.txtBODY.MaxLength = 2000
        Me.txtBODY.Multiline = True
        Me.txtBODY.Name = "txtBODY"
        Me.txtBODY.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBODY.Size = New System.Drawing.Size(189, 186)
        Me.txtBODY.TabIndex = 73
        '
        'btnSMS
        '
        Me.btnSMS.BackColor = System.Drawing.Color.Transparent
        Me.btnSMS.BackgroundImage = CType(resources.GetObject("btnSMS.BackgroundImage"), System.Drawing.Image)
        Me.btnSMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSMS.FlatAppearance.BorderSize = 0
        Me.btnSMS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSMS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSMS.Location = New System.Drawing.Point(0, 0)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(70, 32)
        Me.btnSMS.TabIndex = 81
        Me.btnSMS.Tag = "1"
        Me.btnSMS.UseVisualStyleBackColor = False
        '
        'btnLMS
        '
        Me.btnLMS.BackColor = System.Drawing.Color.Transparent
        Me.btnLMS.BackgroundImage = CType(resources.GetObject("btnLMS.BackgroundImage"), System.Drawing.Image)
        Me.btnLMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnLMS.FlatAppearance.BorderSize = 0
        Me.btnLMS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnLMS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLMS.Location = New System.Drawing.Point(70, 0)
        Me.btnLMS.Name = "btnLMS"
        Me.btnLMS.Size = New System.Drawing.Size(70, 32)
        Me.btnLMS.TabIndex = 82
        Me.btnLMS.Tag = "0"
        Me.btnLMS.UseVisualStyleBackColor = False
        '
        'btnMMS
        '
        Me.btnMMS.BackColor = System.Drawing.Color.Transparent
        Me.btnMMS.BackgroundImage = CType(resources.GetObject("btnMMS.BackgroundImage"), System.Drawing.Image)
        Me.btnMMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMMS.FlatAppearance.BorderSize = 0
        Me.btnMMS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMMS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMMS.Location = New System.Drawing.Point(140, 0)
        Me.btnMMS.Name = "btnMMS"
        Me.btnMMS.Size = New System.Drawing.Size(70, 32)
        Me.btnMMS.TabIndex = 83
        Me.btnMMS.Tag = "0"
        Me.btnMMS.UseVisualStyleBackColor = False
        '
        'picSPECIAL_LETTERS
        '
        Me.picSPECIAL_LETTERS.BackgroundImage = CType(resources.GetObject("picSPECIAL_LETTERS.BackgroundImage"), System.Drawing.Image)
        Me.picSPECIAL_LETTERS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picSPECIAL_LETTERS.Controls.Add(Me.lblSPECIAL_LETTERS)
        Me.picSPECIAL_LETTERS.Controls.Add(Me.btnSPECIAL_LETTERSClose)
        Me.picSPECIAL_LETTERS.Controls.Add(Me.fpsIMOKONTI)
        Me.picSPECIAL_LETTERS.Controls.Add(Me.fpsCODES)
        Me.picSPECIAL_LETTERS.Location = New System.Drawing.Point(1069, 72)
        Me.picSPECIAL_LETTERS.Name = "picSPECIAL_LETTERS"
        Me.picSPECIAL_LETTERS.Size = New System.Drawing.Size(297, 544)
        Me.picSPECIAL_LETTERS.TabIndex = 84
        Me.picSPECIAL_LETTERS.Visible = False
        '
        'lblSPECIAL_LETTERS
        '
        Me.lblSPECIAL_LETTERS.AutoSize = True
        Me.lblSPECIAL_LETTERS.BackColor = System.Drawing.Color.Transparent
        Me.lblSPECIAL_LETTERS.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblSPECIAL_LETTERS.ForeColor = System.Drawing.Color.Transparent
        Me.lblSPECIAL_LETTERS.Location = New System.Drawing.Point(13, 16)
        Me.lblSPECIAL_LETTERS.Name = "lblSPECIAL_LETTERS"
        Me.lblSPECIAL_LETTERS.Size = New System.Drawing.Size(117, 13)
        Me.lblSPECIAL_LETTERS.TabIndex = 84
        Me.lblSPECIAL_LETTERS.Text = "특수문자/이모콘티"
        '
        'btnSPECIAL_LETTERSClose
        '
        Me.btnSPECIAL_LETTERSClose.BackColor = System.Drawing.Color.Transparent
        Me.btnSPECIAL_LETTERSClose.BackgroundImage = CType(resources.GetObject("btnSPECIAL_LETTERSClose.BackgroundImage"), System.Drawing.Image)
        Me.btnSPECIAL_LETTERSClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSPECIAL_LETTERSClose.FlatAppearance.BorderSize = 0
        Me.btnSPECIAL_LETTERSClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSPECIAL_LETTERSClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSPECIAL_LETTERSClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSPECIAL_LETTERSClose.Location = New System.Drawing.Point(262, 9)
        Me.btnSPECIAL_LETTERSClose.Name = "btnSPECIAL_LETTERSClose"
        Me.btnSPECIAL_LETTERSClose.Size = New System.Drawing.Size(27, 27)
        Me.btnSPECIAL_LETTERSClose.TabIndex = 81
        Me.btnSPECIAL_LETTERSClose.TabStop = False
        Me.btnSPECIAL_LETTERSClose.UseVisualStyleBackColor = False
        '
        'fpsIMOKONTI
        '
        Me.fpsIMOKONTI.DataSource = Nothing
        Me.fpsIMOKONTI.Location = New System.Drawing.Point(16, 286)
        Me.fpsIMOKONTI.Name = "fpsIMOKONTI"
        Me.fpsIMOKONTI.OcxState = CType(resources.GetObject("fpsIMOKONTI.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fpsIMOKONTI.Size = New System.Drawing.Size(261, 243)
        Me.fpsIMOKONTI.TabIndex = 1
        '
        'fpsCODES
        '
        Me.fpsCODES.DataSource = Nothing
        Me.fpsCODES.Location = New System.Drawing.Point(16, 57)
        Me.fpsCODES.Name = "fpsCODES"
        Me.fpsCODES.OcxState = CType(resources.GetObject("fpsCODES.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fpsCODES.Size = New System.Drawing.Size(261, 217)
        Me.fpsCODES.TabIndex = 0
        '
        'pnlCALENDAR
        '
        Me.pnlCALENDAR.BackgroundImage = CType(resources.GetObject("pnlCALENDAR.BackgroundImage"), System.Drawing.Image)
        Me.pnlCALENDAR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlCALENDAR.Controls.Add(Me.lblSEND_DATETIME)
        Me.pnlCALENDAR.Controls.Add(Me.BtnESC)
        Me.pnlCALENDAR.Controls.Add(Me.BtnOK)
        Me.pnlCALENDAR.Controls.Add(Me.TxtSEND_DAY)
        Me.pnlCALENDAR.Controls.Add(Me.BtnSEND_DAY_ADD)
        Me.pnlCALENDAR.Controls.Add(Me.BtnSEND_DAY_DEDUCT)
        Me.pnlCALENDAR.Controls.Add(Me.TxtSEND_MONTH)
        Me.pnlCALENDAR.Controls.Add(Me.BtnSEND_MONTH_ADD)
        Me.pnlCALENDAR.Controls.Add(Me.BtnSEND_MONTH_DEDUCT)
        Me.pnlCALENDAR.Controls.Add(Me.TxtSEND_YEAR)
        Me.pnlCALENDAR.Controls.Add(Me.BtnSEND_YEAR_ADD)
        Me.pnlCALENDAR.Controls.Add(Me.BtnSEND_YEAR_DEDUCT)
        Me.pnlCALENDAR.Controls.Add(Me.fpsSEND_MINUTE)
        Me.pnlCALENDAR.Controls.Add(Me.fpsSEND_HOUR)
        Me.pnlCALENDAR.Controls.Add(Me.fpsSEND_DATE)
        Me.pnlCALENDAR.Controls.Add(Me.picCALENDAR)
        Me.pnlCALENDAR.Controls.Add(Me.lblCALENDAR)
        Me.pnlCALENDAR.Controls.Add(Me.btnCALENDARClose)
        Me.pnlCALENDAR.Location = New System.Drawing.Point(1372, 72)
        Me.pnlCALENDAR.Name = "pnlCALENDAR"
        Me.pnlCALENDAR.Size = New System.Drawing.Size(297, 544)
        Me.pnlCALENDAR.TabIndex = 85
        Me.pnlCALENDAR.Visible = False
        '
        'lblSEND_DATETIME
        '
        Me.lblSEND_DATETIME.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.lblSEND_DATETIME.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblSEND_DATETIME.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lblSEND_DATETIME.Location = New System.Drawing.Point(28, 442)
        Me.lblSEND_DATETIME.Name = "lblSEND_DATETIME"
        Me.lblSEND_DATETIME.Size = New System.Drawing.Size(238, 33)
        Me.lblSEND_DATETIME.TabIndex = 103
        Me.lblSEND_DATETIME.Text = "2017.02.01  오전 12:00"
        Me.lblSEND_DATETIME.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnESC
        '
        Me.BtnESC.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnESC.BackgroundImage = CType(resources.GetObject("BtnESC.BackgroundImage"), System.Drawing.Image)
        Me.BtnESC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnESC.FlatAppearance.BorderSize = 0
        Me.BtnESC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnESC.Location = New System.Drawing.Point(151, 492)
        Me.BtnESC.Name = "BtnESC"
        Me.BtnESC.Size = New System.Drawing.Size(67, 29)
        Me.BtnESC.TabIndex = 102
        Me.BtnESC.TabStop = False
        Me.BtnESC.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnOK.BackgroundImage = CType(resources.GetObject("BtnOK.BackgroundImage"), System.Drawing.Image)
        Me.BtnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnOK.FlatAppearance.BorderSize = 0
        Me.BtnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOK.Location = New System.Drawing.Point(77, 492)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(67, 29)
        Me.BtnOK.TabIndex = 101
        Me.BtnOK.TabStop = False
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'TxtSEND_DAY
        '
        Me.TxtSEND_DAY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSEND_DAY.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold)
        Me.TxtSEND_DAY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.TxtSEND_DAY.Location = New System.Drawing.Point(199, 76)
        Me.TxtSEND_DAY.MaxLength = 2
        Me.TxtSEND_DAY.Name = "TxtSEND_DAY"
        Me.TxtSEND_DAY.Size = New System.Drawing.Size(30, 22)
        Me.TxtSEND_DAY.TabIndex = 95
        Me.TxtSEND_DAY.Text = "01"
        Me.TxtSEND_DAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnSEND_DAY_ADD
        '
        Me.BtnSEND_DAY_ADD.BackColor = System.Drawing.Color.Transparent
        Me.BtnSEND_DAY_ADD.BackgroundImage = CType(resources.GetObject("BtnSEND_DAY_ADD.BackgroundImage"), System.Drawing.Image)
        Me.BtnSEND_DAY_ADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSEND_DAY_ADD.FlatAppearance.BorderSize = 0
        Me.BtnSEND_DAY_ADD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSEND_DAY_ADD.Location = New System.Drawing.Point(233, 70)
        Me.BtnSEND_DAY_ADD.Name = "BtnSEND_DAY_ADD"
        Me.BtnSEND_DAY_ADD.Size = New System.Drawing.Size(21, 15)
        Me.BtnSEND_DAY_ADD.TabIndex = 100
        Me.BtnSEND_DAY_ADD.TabStop = False
        Me.BtnSEND_DAY_ADD.UseVisualStyleBackColor = False
        '
        'BtnSEND_DAY_DEDUCT
        '
        Me.BtnSEND_DAY_DEDUCT.BackColor = System.Drawing.Color.Transparent
        Me.BtnSEND_DAY_DEDUCT.BackgroundImage = CType(resources.GetObject("BtnSEND_DAY_DEDUCT.BackgroundImage"), System.Drawing.Image)
        Me.BtnSEND_DAY_DEDUCT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSEND_DAY_DEDUCT.FlatAppearance.BorderSize = 0
        Me.BtnSEND_DAY_DEDUCT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSEND_DAY_DEDUCT.Location = New System.Drawing.Point(233, 87)
        Me.BtnSEND_DAY_DEDUCT.Name = "BtnSEND_DAY_DEDUCT"
        Me.BtnSEND_DAY_DEDUCT.Size = New System.Drawing.Size(21, 15)
        Me.BtnSEND_DAY_DEDUCT.TabIndex = 99
        Me.BtnSEND_DAY_DEDUCT.TabStop = False
        Me.BtnSEND_DAY_DEDUCT.UseVisualStyleBackColor = False
        '
        'TxtSEND_MONTH
        '
        Me.TxtSEND_MONTH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSEND_MONTH.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold)
        Me.TxtSEND_MONTH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.TxtSEND_MONTH.Location = New System.Drawing.Point(135, 76)
        Me.TxtSEND_MONTH.MaxLength = 2
        Me.TxtSEND_MONTH.Name = "TxtSEND_MONTH"
        Me.TxtSEND_MONTH.Size = New System.Drawing.Size(30, 22)
        Me.TxtSEND_MONTH.TabIndex = 93
        Me.TxtSEND_MONTH.Text = "02"
        Me.TxtSEND_MONTH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnSEND_MONTH_ADD
        '
        Me.BtnSEND_MONTH_ADD.BackColor = System.Drawing.Color.Transparent
        Me.BtnSEND_MONTH_ADD.BackgroundImage = CType(resources.GetObject("BtnSEND_MONTH_ADD.BackgroundImage"), System.Drawing.Image)
        Me.BtnSEND_MONTH_ADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSEND_MONTH_ADD.FlatAppearance.BorderSize = 0
        Me.BtnSEND_MONTH_ADD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSEND_MONTH_ADD.Location = New System.Drawing.Point(169, 70)
        Me.BtnSEND_MONTH_ADD.Name = "BtnSEND_MONTH_ADD"
        Me.BtnSEND_MONTH_ADD.Size = New System.Drawing.Size(21, 15)
        Me.BtnSEND_MONTH_ADD.TabIndex = 98
        Me.BtnSEND_MONTH_ADD.TabStop = False
        Me.BtnSEND_MONTH_ADD.UseVisualStyleBackColor = False
        '
        'BtnSEND_MONTH_DEDUCT
        '
        Me.BtnSEND_MONTH_DEDUCT.BackColor = System.Drawing.Color.Transparent
        Me.BtnSEND_MONTH_DEDUCT.BackgroundImage = CType(resources.GetObject("BtnSEND_MONTH_DEDUCT.BackgroundImage"), System.Drawing.Image)
        Me.BtnSEND_MONTH_DEDUCT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSEND_MONTH_DEDUCT.FlatAppearance.BorderSize = 0
        Me.BtnSEND_MONTH_DEDUCT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSEND_MONTH_DEDUCT.Location = New System.Drawing.Point(169, 87)
        Me.BtnSEND_MONTH_DEDUCT.Name = "BtnSEND_MONTH_DEDUCT"
        Me.BtnSEND_MONTH_DEDUCT.Size = New System.Drawing.Size(21, 15)
        Me.BtnSEND_MONTH_DEDUCT.TabIndex = 97
        Me.BtnSEND_MONTH_DEDUCT.TabStop = False
        Me.BtnSEND_MONTH_DEDUCT.UseVisualStyleBackColor = False
        '
        'TxtSEND_YEAR
        '
        Me.TxtSEND_YEAR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSEND_YEAR.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.TxtSEND_YEAR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.TxtSEND_YEAR.Location = New System.Drawing.Point(41, 76)
        Me.TxtSEND_YEAR.MaxLength = 4
        Me.TxtSEND_YEAR.Name = "TxtSEND_YEAR"
        Me.TxtSEND_YEAR.Size = New System.Drawing.Size(60, 22)
        Me.TxtSEND_YEAR.TabIndex = 92
        Me.TxtSEND_YEAR.Text = "2017"
        Me.TxtSEND_YEAR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnSEND_YEAR_ADD
        '
        Me.BtnSEND_YEAR_ADD.BackColor = System.Drawing.Color.Transparent
        Me.BtnSEND_YEAR_ADD.BackgroundImage = CType(resources.GetObject("BtnSEND_YEAR_ADD.BackgroundImage"), System.Drawing.Image)
        Me.BtnSEND_YEAR_ADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSEND_YEAR_ADD.FlatAppearance.BorderSize = 0
        Me.BtnSEND_YEAR_ADD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSEND_YEAR_ADD.Location = New System.Drawing.Point(105, 70)
        Me.BtnSEND_YEAR_ADD.Name = "BtnSEND_YEAR_ADD"
        Me.BtnSEND_YEAR_ADD.Size = New System.Drawing.Size(21, 15)
        Me.BtnSEND_YEAR_ADD.TabIndex = 96
        Me.BtnSEND_YEAR_ADD.TabStop = False
        Me.BtnSEND_YEAR_ADD.UseVisualStyleBackColor = False
        '
        'BtnSEND_YEAR_DEDUCT
        '
        Me.BtnSEND_YEAR_DEDUCT.BackColor = System.Drawing.Color.Transparent
        Me.BtnSEND_YEAR_DEDUCT.BackgroundImage = CType(resources.GetObject("BtnSEND_YEAR_DEDUCT.BackgroundImage"), System.Drawing.Image)
        Me.BtnSEND_YEAR_DEDUCT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSEND_YEAR_DEDUCT.FlatAppearance.BorderSize = 0
        Me.BtnSEND_YEAR_DEDUCT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSEND_YEAR_DEDUCT.Location = New System.Drawing.Point(105, 87)
        Me.BtnSEND_YEAR_DEDUCT.Name = "BtnSEND_YEAR_DEDUCT"
        Me.BtnSEND_YEAR_DEDUCT.Size = New System.Drawing.Size(21, 15)
        Me.BtnSEND_YEAR_DEDUCT.TabIndex = 94
        Me.BtnSEND_YEAR_DEDUCT.TabStop = False
        Me.BtnSEND_YEAR_DEDUCT.UseVisualStyleBackColor = False
        '
        'fpsSEND_MINUTE
        '
        Me.fpsSEND_MINUTE.DataSource = Nothing
        Me.fpsSEND_MINUTE.Location = New System.Drawing.Point(28, 392)
        Me.fpsSEND_MINUTE.Name = "fpsSEND_MINUTE"
        Me.fpsSEND_MINUTE.OcxState = CType(resources.GetObject("fpsSEND_MINUTE.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fpsSEND_MINUTE.Size = New System.Drawing.Size(237, 33)
        Me.fpsSEND_MINUTE.TabIndex = 91
        '
        'fpsSEND_HOUR
        '
        Me.fpsSEND_HOUR.DataSource = Nothing
        Me.fpsSEND_HOUR.Location = New System.Drawing.Point(28, 314)
        Me.fpsSEND_HOUR.Name = "fpsSEND_HOUR"
        Me.fpsSEND_HOUR.OcxState = CType(resources.GetObject("fpsSEND_HOUR.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fpsSEND_HOUR.Size = New System.Drawing.Size(237, 67)
        Me.fpsSEND_HOUR.TabIndex = 90
        '
        'fpsSEND_DATE
        '
        Me.fpsSEND_DATE.DataSource = Nothing
        Me.fpsSEND_DATE.Location = New System.Drawing.Point(28, 138)
        Me.fpsSEND_DATE.Name = "fpsSEND_DATE"
        Me.fpsSEND_DATE.OcxState = CType(resources.GetObject("fpsSEND_DATE.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fpsSEND_DATE.Size = New System.Drawing.Size(237, 161)
        Me.fpsSEND_DATE.TabIndex = 89
        Me.fpsSEND_DATE.TabStop = False
        '
        'picCALENDAR
        '
        Me.picCALENDAR.BackgroundImage = CType(resources.GetObject("picCALENDAR.BackgroundImage"), System.Drawing.Image)
        Me.picCALENDAR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picCALENDAR.Location = New System.Drawing.Point(0, 47)
        Me.picCALENDAR.Name = "picCALENDAR"
        Me.picCALENDAR.Size = New System.Drawing.Size(293, 492)
        Me.picCALENDAR.TabIndex = 88
        Me.picCALENDAR.TabStop = False
        '
        'lblCALENDAR
        '
        Me.lblCALENDAR.AutoSize = True
        Me.lblCALENDAR.BackColor = System.Drawing.Color.Transparent
        Me.lblCALENDAR.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblCALENDAR.ForeColor = System.Drawing.Color.Transparent
        Me.lblCALENDAR.Location = New System.Drawing.Point(13, 16)
        Me.lblCALENDAR.Name = "lblCALENDAR"
        Me.lblCALENDAR.Size = New System.Drawing.Size(85, 13)
        Me.lblCALENDAR.TabIndex = 86
        Me.lblCALENDAR.Text = "예약전송일시"
        '
        'btnCALENDARClose
        '
        Me.btnCALENDARClose.BackColor = System.Drawing.Color.Transparent
        Me.btnCALENDARClose.BackgroundImage = CType(resources.GetObject("btnCALENDARClose.BackgroundImage"), System.Drawing.Image)
        Me.btnCALENDARClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCALENDARClose.FlatAppearance.BorderSize = 0
        Me.btnCALENDARClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCALENDARClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCALENDARClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCALENDARClose.Location = New System.Drawing.Point(262, 9)
        Me.btnCALENDARClose.Name = "btnCALENDARClose"
        Me.btnCALENDARClose.Size = New System.Drawing.Size(27, 27)
        Me.btnCALENDARClose.TabIndex = 85
        Me.btnCALENDARClose.TabStop = False
        Me.btnCALENDARClose.UseVisualStyleBackColor = False
        '
        'lblCUSTOMER
        '
        Me.lblCUSTOMER.AutoSize = True
        Me.lblCUSTOMER.BackColor = System.Drawing.Color.Transparent
        Me.lblCUSTOMER.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblCUSTOMER.ForeColor = System.Drawing.Color.Transparent
        Me.lblCUSTOMER.Location = New System.Drawing.Point(222, 5)
        Me.lblCUSTOMER.Name = "lblCUSTOMER"
        Me.lblCUSTOMER.Size = New System.Drawing.Size(0, 12)
        Me.lblCUSTOMER.TabIndex = 86
        Me.lblCUSTOMER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TmrLogIn
        '
        Me.TmrLogIn.Interval = 50
        '
        'frmBizMessenger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(530, 631)
        Me.Controls.Add(Me.pnlCALENDAR)
        Me.Controls.Add(Me.picSPECIAL_LETTERS)
        Me.Controls.Add(Me.picSMSBOX)
        Me.Controls.Add(Me.btnMMS)
        Me.Controls.Add(Me.btnLMS)
        Me.Controls.Add(Me.btnSMS)
        Me.Controls.Add(Me.pnlSMS_BOARD)
        Me.Controls.Add(Me.LblCUST_END)
        Me.Controls.Add(Me.LblCUST_MAXCUNT)
        Me.Controls.Add(Me.LblCUST_CUNT)
        Me.Controls.Add(Me.LblCUST_TITLE)
        Me.Controls.Add(Me.txtADDRESS_SAVE)
        Me.Controls.Add(Me.chkCUST_LIST)
        Me.Controls.Add(Me.fpsCUST_LIST)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.btnCUST_INFO)
        Me.Controls.Add(Me.btnSEND_RESULT)
        Me.Controls.Add(Me.btnCHARGE_LIST)
        Me.Controls.Add(Me.btnCHARGE)
        Me.Controls.Add(Me.btnADDRESS_SAVE)
        Me.Controls.Add(Me.cboADDRESS_BOOK)
        Me.Controls.Add(Me.btnADDRESS_BOOK)
        Me.Controls.Add(Me.btnCUST_DELETE)
        Me.Controls.Add(Me.btnEXCEL_IMPORT)
        Me.Controls.Add(Me.LblCUST_SEPARATOR)
        Me.Controls.Add(Me.lblCUSTOMER)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Name = "frmBizMessenger"
        Me.ShowInTaskbar = False
        Me.Text = "팜메신저 문자서비스"
        CType(Me.fpsCUST_LIST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picSMSBOX.ResumeLayout(False)
        Me.picSMSBOX.PerformLayout()
        Me.pnlSMS_BOARD.ResumeLayout(False)
        Me.pnlSMS_BOARD.PerformLayout()
        CType(Me.picMMS_IMAGE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picSPECIAL_LETTERS.ResumeLayout(False)
        Me.picSPECIAL_LETTERS.PerformLayout()
        CType(Me.fpsIMOKONTI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsCODES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCALENDAR.ResumeLayout(False)
        Me.pnlCALENDAR.PerformLayout()
        CType(Me.fpsSEND_MINUTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsSEND_HOUR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsSEND_DATE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCALENDAR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
