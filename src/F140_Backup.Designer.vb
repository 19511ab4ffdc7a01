<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F140_Backup
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlBackup = New System.Windows.Forms.Panel()
        Me.txtPW1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnBackup = New System.Windows.Forms.Button()
        Me.cbxDbBU = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUser1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnDumpPath = New System.Windows.Forms.Button()
        Me.txtDumpPath = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.rdoRestore = New System.Windows.Forms.RadioButton()
        Me.rdoBackup = New System.Windows.Forms.RadioButton()
        Me.pnlRestore = New System.Windows.Forms.Panel()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.txtUser2 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbxDbRS = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPW2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnMySqlPath = New System.Windows.Forms.Button()
        Me.txtMySqlPath = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.OpenDlg = New System.Windows.Forms.OpenFileDialog()
        Me.SaveDlg = New System.Windows.Forms.SaveFileDialog()
        Me.pnlBackup.SuspendLayout()
        Me.pnlRestore.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(114, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(643, 33)
        Me.lblTitle.TabIndex = 4
        Me.lblTitle.Text = "【 データベースのバックアップ・復元 】"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlBackup
        '
        Me.pnlBackup.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlBackup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBackup.Controls.Add(Me.txtPW1)
        Me.pnlBackup.Controls.Add(Me.Label13)
        Me.pnlBackup.Controls.Add(Me.btnBackup)
        Me.pnlBackup.Controls.Add(Me.cbxDbBU)
        Me.pnlBackup.Controls.Add(Me.Label7)
        Me.pnlBackup.Controls.Add(Me.txtUser1)
        Me.pnlBackup.Controls.Add(Me.Label6)
        Me.pnlBackup.Controls.Add(Me.Label5)
        Me.pnlBackup.Controls.Add(Me.btnDumpPath)
        Me.pnlBackup.Controls.Add(Me.txtDumpPath)
        Me.pnlBackup.Controls.Add(Me.Label10)
        Me.pnlBackup.Location = New System.Drawing.Point(18, 93)
        Me.pnlBackup.Name = "pnlBackup"
        Me.pnlBackup.Size = New System.Drawing.Size(409, 268)
        Me.pnlBackup.TabIndex = 2
        '
        'txtPW1
        '
        Me.txtPW1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPW1.Location = New System.Drawing.Point(182, 159)
        Me.txtPW1.Name = "txtPW1"
        Me.txtPW1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW1.Size = New System.Drawing.Size(213, 23)
        Me.txtPW1.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(14, 162)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(93, 16)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "パスワード"
        '
        'btnBackup
        '
        Me.btnBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBackup.BackColor = System.Drawing.SystemColors.Control
        Me.btnBackup.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnBackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBackup.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBackup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBackup.Location = New System.Drawing.Point(295, 222)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBackup.Size = New System.Drawing.Size(100, 32)
        Me.btnBackup.TabIndex = 4
        Me.btnBackup.Text = "バックアップ"
        Me.btnBackup.UseVisualStyleBackColor = False
        '
        'cbxDbBU
        '
        Me.cbxDbBU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbxDbBU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDbBU.FormattingEnabled = True
        Me.cbxDbBU.Location = New System.Drawing.Point(182, 188)
        Me.cbxDbBU.Name = "cbxDbBU"
        Me.cbxDbBU.Size = New System.Drawing.Size(213, 24)
        Me.cbxDbBU.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(14, 191)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(162, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "バックアップ対象DB"
        '
        'txtUser1
        '
        Me.txtUser1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUser1.Location = New System.Drawing.Point(182, 130)
        Me.txtUser1.Name = "txtUser1"
        Me.txtUser1.Size = New System.Drawing.Size(213, 23)
        Me.txtUser1.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(14, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(93, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "ユーザー名"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(14, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(176, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "mysqldump.exeのパス"
        '
        'btnDumpPath
        '
        Me.btnDumpPath.BackColor = System.Drawing.SystemColors.Control
        Me.btnDumpPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDumpPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDumpPath.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDumpPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDumpPath.Location = New System.Drawing.Point(331, 28)
        Me.btnDumpPath.Name = "btnDumpPath"
        Me.btnDumpPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDumpPath.Size = New System.Drawing.Size(64, 26)
        Me.btnDumpPath.TabIndex = 0
        Me.btnDumpPath.Text = "参照"
        Me.btnDumpPath.UseVisualStyleBackColor = False
        '
        'txtDumpPath
        '
        Me.txtDumpPath.AcceptsReturn = True
        Me.txtDumpPath.BackColor = System.Drawing.SystemColors.Control
        Me.txtDumpPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDumpPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDumpPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDumpPath.Location = New System.Drawing.Point(43, 57)
        Me.txtDumpPath.MaxLength = 0
        Me.txtDumpPath.Multiline = True
        Me.txtDumpPath.Name = "txtDumpPath"
        Me.txtDumpPath.ReadOnly = True
        Me.txtDumpPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDumpPath.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDumpPath.Size = New System.Drawing.Size(352, 64)
        Me.txtDumpPath.TabIndex = 5
        Me.txtDumpPath.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(9, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(110, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "バックアップ"
        '
        'rdoRestore
        '
        Me.rdoRestore.AutoSize = True
        Me.rdoRestore.Location = New System.Drawing.Point(168, 65)
        Me.rdoRestore.Name = "rdoRestore"
        Me.rdoRestore.Size = New System.Drawing.Size(60, 20)
        Me.rdoRestore.TabIndex = 1
        Me.rdoRestore.TabStop = True
        Me.rdoRestore.Text = "復元"
        Me.rdoRestore.UseVisualStyleBackColor = True
        '
        'rdoBackup
        '
        Me.rdoBackup.AutoSize = True
        Me.rdoBackup.Location = New System.Drawing.Point(24, 65)
        Me.rdoBackup.Name = "rdoBackup"
        Me.rdoBackup.Size = New System.Drawing.Size(128, 20)
        Me.rdoBackup.TabIndex = 0
        Me.rdoBackup.TabStop = True
        Me.rdoBackup.Text = "バックアップ"
        Me.rdoBackup.UseVisualStyleBackColor = True
        '
        'pnlRestore
        '
        Me.pnlRestore.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlRestore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRestore.Controls.Add(Me.btnRestore)
        Me.pnlRestore.Controls.Add(Me.txtUser2)
        Me.pnlRestore.Controls.Add(Me.Label14)
        Me.pnlRestore.Controls.Add(Me.cbxDbRS)
        Me.pnlRestore.Controls.Add(Me.Label11)
        Me.pnlRestore.Controls.Add(Me.txtPW2)
        Me.pnlRestore.Controls.Add(Me.Label12)
        Me.pnlRestore.Controls.Add(Me.Label9)
        Me.pnlRestore.Controls.Add(Me.btnMySqlPath)
        Me.pnlRestore.Controls.Add(Me.txtMySqlPath)
        Me.pnlRestore.Controls.Add(Me.Label8)
        Me.pnlRestore.Location = New System.Drawing.Point(446, 93)
        Me.pnlRestore.Name = "pnlRestore"
        Me.pnlRestore.Size = New System.Drawing.Size(409, 268)
        Me.pnlRestore.TabIndex = 3
        '
        'btnRestore
        '
        Me.btnRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRestore.BackColor = System.Drawing.SystemColors.Control
        Me.btnRestore.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRestore.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRestore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRestore.Location = New System.Drawing.Point(304, 222)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRestore.Size = New System.Drawing.Size(90, 32)
        Me.btnRestore.TabIndex = 4
        Me.btnRestore.Text = "復 元"
        Me.btnRestore.UseVisualStyleBackColor = False
        '
        'txtUser2
        '
        Me.txtUser2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUser2.Location = New System.Drawing.Point(182, 130)
        Me.txtUser2.Name = "txtUser2"
        Me.txtUser2.Size = New System.Drawing.Size(212, 23)
        Me.txtUser2.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(13, 162)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(93, 16)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "パスワード"
        '
        'cbxDbRS
        '
        Me.cbxDbRS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDbRS.FormattingEnabled = True
        Me.cbxDbRS.Location = New System.Drawing.Point(182, 188)
        Me.cbxDbRS.Name = "cbxDbRS"
        Me.cbxDbRS.Size = New System.Drawing.Size(213, 24)
        Me.cbxDbRS.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(14, 191)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(94, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "復元対象DB"
        '
        'txtPW2
        '
        Me.txtPW2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPW2.Location = New System.Drawing.Point(182, 159)
        Me.txtPW2.Name = "txtPW2"
        Me.txtPW2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW2.Size = New System.Drawing.Size(212, 23)
        Me.txtPW2.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(14, 133)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(93, 16)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "ユーザー名"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(14, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(140, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "mysql.exeのパス"
        '
        'btnMySqlPath
        '
        Me.btnMySqlPath.BackColor = System.Drawing.SystemColors.Control
        Me.btnMySqlPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnMySqlPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMySqlPath.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMySqlPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMySqlPath.Location = New System.Drawing.Point(331, 28)
        Me.btnMySqlPath.Name = "btnMySqlPath"
        Me.btnMySqlPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnMySqlPath.Size = New System.Drawing.Size(64, 26)
        Me.btnMySqlPath.TabIndex = 0
        Me.btnMySqlPath.Text = "参照"
        Me.btnMySqlPath.UseVisualStyleBackColor = False
        '
        'txtMySqlPath
        '
        Me.txtMySqlPath.AcceptsReturn = True
        Me.txtMySqlPath.BackColor = System.Drawing.SystemColors.Control
        Me.txtMySqlPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMySqlPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMySqlPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMySqlPath.Location = New System.Drawing.Point(43, 57)
        Me.txtMySqlPath.MaxLength = 0
        Me.txtMySqlPath.Multiline = True
        Me.txtMySqlPath.Name = "txtMySqlPath"
        Me.txtMySqlPath.ReadOnly = True
        Me.txtMySqlPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMySqlPath.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMySqlPath.Size = New System.Drawing.Size(352, 64)
        Me.txtMySqlPath.TabIndex = 5
        Me.txtMySqlPath.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(9, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(42, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "復元"
        '
        'OpenDlg
        '
        Me.OpenDlg.FileName = "OpenFileDialog1"
        '
        'F140_Backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 380)
        Me.Controls.Add(Me.pnlRestore)
        Me.Controls.Add(Me.rdoRestore)
        Me.Controls.Add(Me.rdoBackup)
        Me.Controls.Add(Me.pnlBackup)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "F140_Backup"
        Me.Text = "データベースのバックアップ・復元"
        Me.pnlBackup.ResumeLayout(False)
        Me.pnlBackup.PerformLayout()
        Me.pnlRestore.ResumeLayout(False)
        Me.pnlRestore.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlBackup As System.Windows.Forms.Panel
    Friend WithEvents txtPW1 As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents cbxDbBU As System.Windows.Forms.ComboBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUser1 As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents btnDumpPath As System.Windows.Forms.Button
    Public WithEvents txtDumpPath As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents rdoRestore As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBackup As System.Windows.Forms.RadioButton
    Friend WithEvents pnlRestore As System.Windows.Forms.Panel
    Public WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents txtUser2 As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbxDbRS As System.Windows.Forms.ComboBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPW2 As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents btnMySqlPath As System.Windows.Forms.Button
    Public WithEvents txtMySqlPath As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents OpenDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveDlg As System.Windows.Forms.SaveFileDialog
End Class
