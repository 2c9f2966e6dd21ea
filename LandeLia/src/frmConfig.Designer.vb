<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.tabConfig = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnLoginSave = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAutoLogin = New System.Windows.Forms.CheckBox()
        Me.chkSaveID = New System.Windows.Forms.CheckBox()
        Me.chkMaxWindow = New System.Windows.Forms.CheckBox()
        Me.chkAutoStart = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkLocation5 = New System.Windows.Forms.CheckBox()
        Me.chkLocation4 = New System.Windows.Forms.CheckBox()
        Me.chkLocation3 = New System.Windows.Forms.CheckBox()
        Me.chkLocation2 = New System.Windows.Forms.CheckBox()
        Me.chkLocation1 = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnUninstall = New System.Windows.Forms.Button()
        Me.tabConfig.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabConfig
        '
        Me.tabConfig.Controls.Add(Me.TabPage1)
        Me.tabConfig.Controls.Add(Me.TabPage6)
        Me.tabConfig.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabConfig.HotTrack = True
        Me.tabConfig.ItemSize = New System.Drawing.Size(80, 24)
        Me.tabConfig.Location = New System.Drawing.Point(0, 0)
        Me.tabConfig.Name = "tabConfig"
        Me.tabConfig.SelectedIndex = 0
        Me.tabConfig.Size = New System.Drawing.Size(511, 429)
        Me.tabConfig.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabConfig.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.chkMaxWindow)
        Me.TabPage1.Controls.Add(Me.chkAutoStart)
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(503, 397)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "일반"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLoginSave)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.txtUserID)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkAutoLogin)
        Me.GroupBox1.Controls.Add(Me.chkSaveID)
        Me.GroupBox1.Location = New System.Drawing.Point(41, 102)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(411, 140)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "로그인 아이디/자동로그인 설정"
        '
        'btnLoginSave
        '
        Me.btnLoginSave.Location = New System.Drawing.Point(51, 93)
        Me.btnLoginSave.Name = "btnLoginSave"
        Me.btnLoginSave.Size = New System.Drawing.Size(273, 25)
        Me.btnLoginSave.TabIndex = 6
        Me.btnLoginSave.Text = "로그인 테스트 후 설정정보 저장"
        Me.btnLoginSave.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(110, 60)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(120, 21)
        Me.txtPassword.TabIndex = 5
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(110, 28)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(120, 21)
        Me.txtUserID.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(49, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "비밀번호"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(49, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "아이디"
        '
        'chkAutoLogin
        '
        Me.chkAutoLogin.AutoSize = True
        Me.chkAutoLogin.Location = New System.Drawing.Point(236, 62)
        Me.chkAutoLogin.Name = "chkAutoLogin"
        Me.chkAutoLogin.Size = New System.Drawing.Size(88, 16)
        Me.chkAutoLogin.TabIndex = 1
        Me.chkAutoLogin.Text = "자동 로그인"
        Me.chkAutoLogin.UseVisualStyleBackColor = True
        '
        'chkSaveID
        '
        Me.chkSaveID.AutoSize = True
        Me.chkSaveID.Location = New System.Drawing.Point(236, 30)
        Me.chkSaveID.Name = "chkSaveID"
        Me.chkSaveID.Size = New System.Drawing.Size(88, 16)
        Me.chkSaveID.TabIndex = 0
        Me.chkSaveID.Text = "아이디 저장"
        Me.chkSaveID.UseVisualStyleBackColor = True
        '
        'chkMaxWindow
        '
        Me.chkMaxWindow.AutoSize = True
        Me.chkMaxWindow.Location = New System.Drawing.Point(41, 60)
        Me.chkMaxWindow.Name = "chkMaxWindow"
        Me.chkMaxWindow.Size = New System.Drawing.Size(216, 16)
        Me.chkMaxWindow.TabIndex = 1
        Me.chkMaxWindow.Text = "로그인 완료 후 큰 창을 실행합니다."
        Me.chkMaxWindow.UseVisualStyleBackColor = True
        Me.chkMaxWindow.Visible = False
        '
        'chkAutoStart
        '
        Me.chkAutoStart.AutoSize = True
        Me.chkAutoStart.Checked = True
        Me.chkAutoStart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoStart.Location = New System.Drawing.Point(41, 38)
        Me.chkAutoStart.Name = "chkAutoStart"
        Me.chkAutoStart.Size = New System.Drawing.Size(248, 16)
        Me.chkAutoStart.TabIndex = 0
        Me.chkAutoStart.Text = "윈도우를 시작할 때 자동으로 실행합니다."
        Me.chkAutoStart.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 28)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(503, 397)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "위치지정"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Controls.Add(Me.chkLocation5)
        Me.Panel1.Controls.Add(Me.chkLocation4)
        Me.Panel1.Controls.Add(Me.chkLocation3)
        Me.Panel1.Controls.Add(Me.chkLocation2)
        Me.Panel1.Controls.Add(Me.chkLocation1)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 390)
        Me.Panel1.TabIndex = 0
        '
        'chkLocation5
        '
        Me.chkLocation5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLocation5.BackColor = System.Drawing.Color.White
        Me.chkLocation5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkLocation5.Location = New System.Drawing.Point(191, 129)
        Me.chkLocation5.Name = "chkLocation5"
        Me.chkLocation5.Size = New System.Drawing.Size(112, 46)
        Me.chkLocation5.TabIndex = 0
        Me.chkLocation5.Text = "사용자정의 배치"
        Me.chkLocation5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLocation5.UseVisualStyleBackColor = False
        '
        'chkLocation4
        '
        Me.chkLocation4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLocation4.BackColor = System.Drawing.Color.White
        Me.chkLocation4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkLocation4.Location = New System.Drawing.Point(324, 240)
        Me.chkLocation4.Name = "chkLocation4"
        Me.chkLocation4.Size = New System.Drawing.Size(112, 26)
        Me.chkLocation4.TabIndex = 0
        Me.chkLocation4.Text = "우하단으로 배치"
        Me.chkLocation4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLocation4.UseVisualStyleBackColor = False
        '
        'chkLocation3
        '
        Me.chkLocation3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLocation3.BackColor = System.Drawing.Color.White
        Me.chkLocation3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkLocation3.Location = New System.Drawing.Point(44, 240)
        Me.chkLocation3.Name = "chkLocation3"
        Me.chkLocation3.Size = New System.Drawing.Size(112, 26)
        Me.chkLocation3.TabIndex = 0
        Me.chkLocation3.Text = "좌하단으로 배치"
        Me.chkLocation3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLocation3.UseVisualStyleBackColor = False
        '
        'chkLocation2
        '
        Me.chkLocation2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLocation2.BackColor = System.Drawing.Color.White
        Me.chkLocation2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkLocation2.Location = New System.Drawing.Point(324, 39)
        Me.chkLocation2.Name = "chkLocation2"
        Me.chkLocation2.Size = New System.Drawing.Size(112, 26)
        Me.chkLocation2.TabIndex = 0
        Me.chkLocation2.Text = "우상단으로 배치"
        Me.chkLocation2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLocation2.UseVisualStyleBackColor = False
        '
        'chkLocation1
        '
        Me.chkLocation1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkLocation1.BackColor = System.Drawing.Color.White
        Me.chkLocation1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkLocation1.Location = New System.Drawing.Point(44, 39)
        Me.chkLocation1.Name = "chkLocation1"
        Me.chkLocation1.Size = New System.Drawing.Size(112, 26)
        Me.chkLocation1.TabIndex = 0
        Me.chkLocation1.Text = "좌상단으로 배치"
        Me.chkLocation1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLocation1.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Location = New System.Drawing.Point(314, 447)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 29)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "확인"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Location = New System.Drawing.Point(410, 447)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(85, 29)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "취소"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnUninstall)
        Me.GroupBox2.Location = New System.Drawing.Point(41, 248)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(411, 51)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "구버전 삭제"
        '
        'btnUninstall
        '
        Me.btnUninstall.Location = New System.Drawing.Point(51, 16)
        Me.btnUninstall.Name = "btnUninstall"
        Me.btnUninstall.Size = New System.Drawing.Size(273, 25)
        Me.btnUninstall.TabIndex = 7
        Me.btnUninstall.Text = "팜메신저 구버전 삭제"
        Me.btnUninstall.UseVisualStyleBackColor = True
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(511, 484)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabConfig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "환경 설정"
        Me.tabConfig.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabConfig As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents chkMaxWindow As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoStart As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoLogin As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaveID As System.Windows.Forms.CheckBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnLoginSave As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkLocation1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocation3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocation2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocation5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocation4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUninstall As System.Windows.Forms.Button
End Class
