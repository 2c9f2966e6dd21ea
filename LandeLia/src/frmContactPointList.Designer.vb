<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactPointList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContactPointList))
        Me.fpsJIBU = New AxFPSpreadADO.AxfpSpread()
        Me.fpsBUNHOE = New AxFPSpreadADO.AxfpSpread()
        Me.fpsDRUGSTORE = New AxFPSpreadADO.AxfpSpread()
        Me.lblADDRESSBOOK = New System.Windows.Forms.Label()
        Me.btnADDRESSBOOKClose = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkDRUGSTORE = New System.Windows.Forms.CheckBox()
        Me.lblJIBU_TITLE = New System.Windows.Forms.Label()
        Me.lblJIBU_CNT = New System.Windows.Forms.Label()
        Me.lblJIBU_END = New System.Windows.Forms.Label()
        Me.lblBUNHOE_CNT = New System.Windows.Forms.Label()
        Me.lblBUNHOE_END = New System.Windows.Forms.Label()
        Me.lblBUNHOE_TITLE = New System.Windows.Forms.Label()
        Me.lblDRUGSTORE_CNT = New System.Windows.Forms.Label()
        Me.lblDRUGSTORE_END = New System.Windows.Forms.Label()
        Me.lblDRUGSTORE_TITLE = New System.Windows.Forms.Label()
        CType(Me.fpsJIBU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsBUNHOE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsDRUGSTORE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fpsJIBU
        '
        Me.fpsJIBU.DataSource = Nothing
        Me.fpsJIBU.Location = New System.Drawing.Point(5, 98)
        Me.fpsJIBU.Name = "fpsJIBU"
        Me.fpsJIBU.OcxState = CType(resources.GetObject("fpsJIBU.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fpsJIBU.Size = New System.Drawing.Size(128, 463)
        Me.fpsJIBU.TabIndex = 0
        '
        'fpsBUNHOE
        '
        Me.fpsBUNHOE.DataSource = Nothing
        Me.fpsBUNHOE.Location = New System.Drawing.Point(134, 98)
        Me.fpsBUNHOE.Name = "fpsBUNHOE"
        Me.fpsBUNHOE.OcxState = CType(resources.GetObject("fpsBUNHOE.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fpsBUNHOE.Size = New System.Drawing.Size(128, 463)
        Me.fpsBUNHOE.TabIndex = 1
        '
        'fpsDRUGSTORE
        '
        Me.fpsDRUGSTORE.DataSource = Nothing
        Me.fpsDRUGSTORE.Location = New System.Drawing.Point(263, 126)
        Me.fpsDRUGSTORE.Name = "fpsDRUGSTORE"
        Me.fpsDRUGSTORE.OcxState = CType(resources.GetObject("fpsDRUGSTORE.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fpsDRUGSTORE.Size = New System.Drawing.Size(242, 435)
        Me.fpsDRUGSTORE.TabIndex = 2
        '
        'lblADDRESSBOOK
        '
        Me.lblADDRESSBOOK.AutoSize = True
        Me.lblADDRESSBOOK.BackColor = System.Drawing.Color.Transparent
        Me.lblADDRESSBOOK.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblADDRESSBOOK.ForeColor = System.Drawing.Color.Transparent
        Me.lblADDRESSBOOK.Location = New System.Drawing.Point(13, 17)
        Me.lblADDRESSBOOK.Name = "lblADDRESSBOOK"
        Me.lblADDRESSBOOK.Size = New System.Drawing.Size(89, 13)
        Me.lblADDRESSBOOK.TabIndex = 85
        Me.lblADDRESSBOOK.Text = "약사회 주소록"
        '
        'btnADDRESSBOOKClose
        '
        Me.btnADDRESSBOOKClose.BackColor = System.Drawing.Color.Transparent
        Me.btnADDRESSBOOKClose.BackgroundImage = CType(resources.GetObject("btnADDRESSBOOKClose.BackgroundImage"), System.Drawing.Image)
        Me.btnADDRESSBOOKClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnADDRESSBOOKClose.FlatAppearance.BorderSize = 0
        Me.btnADDRESSBOOKClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnADDRESSBOOKClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnADDRESSBOOKClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnADDRESSBOOKClose.Location = New System.Drawing.Point(476, 9)
        Me.btnADDRESSBOOKClose.Name = "btnADDRESSBOOKClose"
        Me.btnADDRESSBOOKClose.Size = New System.Drawing.Size(27, 27)
        Me.btnADDRESSBOOKClose.TabIndex = 84
        Me.btnADDRESSBOOKClose.TabStop = False
        Me.btnADDRESSBOOKClose.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Transparent
        Me.btnCANCEL.BackgroundImage = CType(resources.GetObject("btnCANCEL.BackgroundImage"), System.Drawing.Image)
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCANCEL.FlatAppearance.BorderSize = 0
        Me.btnCANCEL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCANCEL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCANCEL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCANCEL.Location = New System.Drawing.Point(434, 571)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(67, 29)
        Me.btnCANCEL.TabIndex = 87
        Me.btnCANCEL.TabStop = False
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.BackgroundImage = CType(resources.GetObject("btnOK.BackgroundImage"), System.Drawing.Image)
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnOK.FlatAppearance.BorderSize = 0
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(301, 571)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(127, 29)
        Me.btnOK.TabIndex = 86
        Me.btnOK.TabStop = False
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'chkDRUGSTORE
        '
        Me.chkDRUGSTORE.AutoSize = True
        Me.chkDRUGSTORE.BackColor = System.Drawing.Color.Transparent
        Me.chkDRUGSTORE.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkDRUGSTORE.Location = New System.Drawing.Point(272, 105)
        Me.chkDRUGSTORE.Name = "chkDRUGSTORE"
        Me.chkDRUGSTORE.Size = New System.Drawing.Size(15, 14)
        Me.chkDRUGSTORE.TabIndex = 88
        Me.chkDRUGSTORE.UseVisualStyleBackColor = False
        '
        'lblJIBU_TITLE
        '
        Me.lblJIBU_TITLE.AutoSize = True
        Me.lblJIBU_TITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblJIBU_TITLE.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblJIBU_TITLE.ForeColor = System.Drawing.Color.Black
        Me.lblJIBU_TITLE.Location = New System.Drawing.Point(35, 67)
        Me.lblJIBU_TITLE.Name = "lblJIBU_TITLE"
        Me.lblJIBU_TITLE.Size = New System.Drawing.Size(41, 13)
        Me.lblJIBU_TITLE.TabIndex = 89
        Me.lblJIBU_TITLE.Text = "지부("
        '
        'lblJIBU_CNT
        '
        Me.lblJIBU_CNT.AutoSize = True
        Me.lblJIBU_CNT.BackColor = System.Drawing.Color.Transparent
        Me.lblJIBU_CNT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblJIBU_CNT.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblJIBU_CNT.Location = New System.Drawing.Point(71, 67)
        Me.lblJIBU_CNT.Name = "lblJIBU_CNT"
        Me.lblJIBU_CNT.Size = New System.Drawing.Size(14, 13)
        Me.lblJIBU_CNT.TabIndex = 90
        Me.lblJIBU_CNT.Text = "0"
        '
        'lblJIBU_END
        '
        Me.lblJIBU_END.AutoSize = True
        Me.lblJIBU_END.BackColor = System.Drawing.Color.Transparent
        Me.lblJIBU_END.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblJIBU_END.ForeColor = System.Drawing.Color.Black
        Me.lblJIBU_END.Location = New System.Drawing.Point(81, 67)
        Me.lblJIBU_END.Name = "lblJIBU_END"
        Me.lblJIBU_END.Size = New System.Drawing.Size(13, 13)
        Me.lblJIBU_END.TabIndex = 91
        Me.lblJIBU_END.Text = ")"
        '
        'lblBUNHOE_CNT
        '
        Me.lblBUNHOE_CNT.AutoSize = True
        Me.lblBUNHOE_CNT.BackColor = System.Drawing.Color.Transparent
        Me.lblBUNHOE_CNT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblBUNHOE_CNT.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblBUNHOE_CNT.Location = New System.Drawing.Point(200, 67)
        Me.lblBUNHOE_CNT.Name = "lblBUNHOE_CNT"
        Me.lblBUNHOE_CNT.Size = New System.Drawing.Size(14, 13)
        Me.lblBUNHOE_CNT.TabIndex = 93
        Me.lblBUNHOE_CNT.Text = "0"
        '
        'lblBUNHOE_END
        '
        Me.lblBUNHOE_END.AutoSize = True
        Me.lblBUNHOE_END.BackColor = System.Drawing.Color.Transparent
        Me.lblBUNHOE_END.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblBUNHOE_END.ForeColor = System.Drawing.Color.Black
        Me.lblBUNHOE_END.Location = New System.Drawing.Point(210, 67)
        Me.lblBUNHOE_END.Name = "lblBUNHOE_END"
        Me.lblBUNHOE_END.Size = New System.Drawing.Size(13, 13)
        Me.lblBUNHOE_END.TabIndex = 94
        Me.lblBUNHOE_END.Text = ")"
        '
        'lblBUNHOE_TITLE
        '
        Me.lblBUNHOE_TITLE.AutoSize = True
        Me.lblBUNHOE_TITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblBUNHOE_TITLE.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblBUNHOE_TITLE.ForeColor = System.Drawing.Color.Black
        Me.lblBUNHOE_TITLE.Location = New System.Drawing.Point(164, 67)
        Me.lblBUNHOE_TITLE.Name = "lblBUNHOE_TITLE"
        Me.lblBUNHOE_TITLE.Size = New System.Drawing.Size(41, 13)
        Me.lblBUNHOE_TITLE.TabIndex = 92
        Me.lblBUNHOE_TITLE.Text = "분회("
        '
        'lblDRUGSTORE_CNT
        '
        Me.lblDRUGSTORE_CNT.AutoSize = True
        Me.lblDRUGSTORE_CNT.BackColor = System.Drawing.Color.Transparent
        Me.lblDRUGSTORE_CNT.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblDRUGSTORE_CNT.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblDRUGSTORE_CNT.Location = New System.Drawing.Point(382, 67)
        Me.lblDRUGSTORE_CNT.Name = "lblDRUGSTORE_CNT"
        Me.lblDRUGSTORE_CNT.Size = New System.Drawing.Size(28, 13)
        Me.lblDRUGSTORE_CNT.TabIndex = 96
        Me.lblDRUGSTORE_CNT.Text = "0/0"
        '
        'lblDRUGSTORE_END
        '
        Me.lblDRUGSTORE_END.AutoSize = True
        Me.lblDRUGSTORE_END.BackColor = System.Drawing.Color.Transparent
        Me.lblDRUGSTORE_END.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblDRUGSTORE_END.ForeColor = System.Drawing.Color.Black
        Me.lblDRUGSTORE_END.Location = New System.Drawing.Point(406, 67)
        Me.lblDRUGSTORE_END.Name = "lblDRUGSTORE_END"
        Me.lblDRUGSTORE_END.Size = New System.Drawing.Size(13, 13)
        Me.lblDRUGSTORE_END.TabIndex = 97
        Me.lblDRUGSTORE_END.Text = ")"
        '
        'lblDRUGSTORE_TITLE
        '
        Me.lblDRUGSTORE_TITLE.AutoSize = True
        Me.lblDRUGSTORE_TITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblDRUGSTORE_TITLE.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblDRUGSTORE_TITLE.ForeColor = System.Drawing.Color.Black
        Me.lblDRUGSTORE_TITLE.Location = New System.Drawing.Point(346, 67)
        Me.lblDRUGSTORE_TITLE.Name = "lblDRUGSTORE_TITLE"
        Me.lblDRUGSTORE_TITLE.Size = New System.Drawing.Size(41, 13)
        Me.lblDRUGSTORE_TITLE.TabIndex = 95
        Me.lblDRUGSTORE_TITLE.Text = "약국("
        '
        'frmContactPointList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(510, 610)
        Me.Controls.Add(Me.lblJIBU_CNT)
        Me.Controls.Add(Me.lblDRUGSTORE_CNT)
        Me.Controls.Add(Me.lblBUNHOE_CNT)
        Me.Controls.Add(Me.lblDRUGSTORE_END)
        Me.Controls.Add(Me.lblDRUGSTORE_TITLE)
        Me.Controls.Add(Me.lblBUNHOE_END)
        Me.Controls.Add(Me.lblBUNHOE_TITLE)
        Me.Controls.Add(Me.lblJIBU_END)
        Me.Controls.Add(Me.lblJIBU_TITLE)
        Me.Controls.Add(Me.chkDRUGSTORE)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblADDRESSBOOK)
        Me.Controls.Add(Me.btnADDRESSBOOKClose)
        Me.Controls.Add(Me.fpsDRUGSTORE)
        Me.Controls.Add(Me.fpsBUNHOE)
        Me.Controls.Add(Me.fpsJIBU)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmContactPointList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "약사회 주소록"
        CType(Me.fpsJIBU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsBUNHOE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsDRUGSTORE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fpsJIBU As AxFPSpreadADO.AxfpSpread
    Friend WithEvents fpsBUNHOE As AxFPSpreadADO.AxfpSpread
    Friend WithEvents fpsDRUGSTORE As AxFPSpreadADO.AxfpSpread
    Friend WithEvents lblADDRESSBOOK As System.Windows.Forms.Label
    Friend WithEvents btnADDRESSBOOKClose As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkDRUGSTORE As System.Windows.Forms.CheckBox
    Friend WithEvents lblJIBU_TITLE As System.Windows.Forms.Label
    Friend WithEvents lblJIBU_CNT As System.Windows.Forms.Label
    Friend WithEvents lblJIBU_END As System.Windows.Forms.Label
    Friend WithEvents lblBUNHOE_CNT As System.Windows.Forms.Label
    Friend WithEvents lblBUNHOE_END As System.Windows.Forms.Label
    Friend WithEvents lblBUNHOE_TITLE As System.Windows.Forms.Label
    Friend WithEvents lblDRUGSTORE_CNT As System.Windows.Forms.Label
    Friend WithEvents lblDRUGSTORE_END As System.Windows.Forms.Label
    Friend WithEvents lblDRUGSTORE_TITLE As System.Windows.Forms.Label

End Class
