<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExcelImport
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExcelImport))
        Me.gvEXCEL = New System.Windows.Forms.DataGridView
        Me.cmsROW_RIGHT_CLICK = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteRow = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsCOL_RIGHT_CLICK = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteCol = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDELETE_ROW = New System.Windows.Forms.Button
        Me.btnDELETE_COL = New System.Windows.Forms.Button
        Me.btnEXCEL_IMPORT = New System.Windows.Forms.Button
        CType(Me.gvEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsROW_RIGHT_CLICK.SuspendLayout()
        Me.cmsCOL_RIGHT_CLICK.SuspendLayout()
        Me.SuspendLayout()
        '
        'gvEXCEL
        '
        Me.gvEXCEL.AllowUserToAddRows = False
        Me.gvEXCEL.AllowUserToDeleteRows = False
        Me.gvEXCEL.AllowUserToOrderColumns = True
        Me.gvEXCEL.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.gvEXCEL.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gvEXCEL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvEXCEL.ColumnHeadersHeight = 24
        Me.gvEXCEL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gvEXCEL.Location = New System.Drawing.Point(0, 0)
        Me.gvEXCEL.Name = "gvEXCEL"
        Me.gvEXCEL.RowHeadersWidth = 30
        Me.gvEXCEL.RowTemplate.Height = 23
        Me.gvEXCEL.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gvEXCEL.Size = New System.Drawing.Size(784, 521)
        Me.gvEXCEL.TabIndex = 0
        '
        'cmsROW_RIGHT_CLICK
        '
        Me.cmsROW_RIGHT_CLICK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRow})
        Me.cmsROW_RIGHT_CLICK.Name = "cmsRIGHT_CLICK"
        Me.cmsROW_RIGHT_CLICK.Size = New System.Drawing.Size(111, 26)
        '
        'DeleteRow
        '
        Me.DeleteRow.Name = "DeleteRow"
        Me.DeleteRow.Size = New System.Drawing.Size(110, 22)
        Me.DeleteRow.Text = "행삭제"
        '
        'cmsCOL_RIGHT_CLICK
        '
        Me.cmsCOL_RIGHT_CLICK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteCol})
        Me.cmsCOL_RIGHT_CLICK.Name = "cmsCOL_RIGHT_CLICK"
        Me.cmsCOL_RIGHT_CLICK.Size = New System.Drawing.Size(111, 26)
        '
        'DeleteCol
        '
        Me.DeleteCol.Name = "DeleteCol"
        Me.DeleteCol.Size = New System.Drawing.Size(110, 22)
        Me.DeleteCol.Text = "열삭제"
        '
        'btnDELETE_ROW
        '
        Me.btnDELETE_ROW.BackColor = System.Drawing.Color.Transparent
        Me.btnDELETE_ROW.BackgroundImage = CType(resources.GetObject("btnDELETE_ROW.BackgroundImage"), System.Drawing.Image)
        Me.btnDELETE_ROW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDELETE_ROW.FlatAppearance.BorderSize = 0
        Me.btnDELETE_ROW.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnDELETE_ROW.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnDELETE_ROW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDELETE_ROW.Location = New System.Drawing.Point(500, 526)
        Me.btnDELETE_ROW.Name = "btnDELETE_ROW"
        Me.btnDELETE_ROW.Size = New System.Drawing.Size(67, 29)
        Me.btnDELETE_ROW.TabIndex = 88
        Me.btnDELETE_ROW.TabStop = False
        Me.btnDELETE_ROW.UseVisualStyleBackColor = False
        '
        'btnDELETE_COL
        '
        Me.btnDELETE_COL.BackColor = System.Drawing.Color.Transparent
        Me.btnDELETE_COL.BackgroundImage = CType(resources.GetObject("btnDELETE_COL.BackgroundImage"), System.Drawing.Image)
        Me.btnDELETE_COL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDELETE_COL.FlatAppearance.BorderSize = 0
        Me.btnDELETE_COL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnDELETE_COL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnDELETE_COL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDELETE_COL.Location = New System.Drawing.Point(573, 526)
        Me.btnDELETE_COL.Name = "btnDELETE_COL"
        Me.btnDELETE_COL.Size = New System.Drawing.Size(67, 29)
        Me.btnDELETE_COL.TabIndex = 89
        Me.btnDELETE_COL.TabStop = False
        Me.btnDELETE_COL.UseVisualStyleBackColor = False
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
        Me.btnEXCEL_IMPORT.Location = New System.Drawing.Point(646, 526)
        Me.btnEXCEL_IMPORT.Name = "btnEXCEL_IMPORT"
        Me.btnEXCEL_IMPORT.Size = New System.Drawing.Size(126, 29)
        Me.btnEXCEL_IMPORT.TabIndex = 90
        Me.btnEXCEL_IMPORT.TabStop = False
        Me.btnEXCEL_IMPORT.UseVisualStyleBackColor = False
        '
        'frmExcelImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.btnEXCEL_IMPORT)
        Me.Controls.Add(Me.btnDELETE_COL)
        Me.Controls.Add(Me.btnDELETE_ROW)
        Me.Controls.Add(Me.gvEXCEL)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmExcelImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "엑셀파일 가져오기"
        CType(Me.gvEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsROW_RIGHT_CLICK.ResumeLayout(False)
        Me.cmsCOL_RIGHT_CLICK.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gvEXCEL As System.Windows.Forms.DataGridView
    Friend WithEvents cmsROW_RIGHT_CLICK As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsCOL_RIGHT_CLICK As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteCol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDELETE_ROW As System.Windows.Forms.Button
    Friend WithEvents btnDELETE_COL As System.Windows.Forms.Button
    Friend WithEvents btnEXCEL_IMPORT As System.Windows.Forms.Button
End Class
