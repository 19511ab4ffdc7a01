<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F000_LogIn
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
        Me.pnlLogIn = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtComputer = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtPW = New System.Windows.Forms.TextBox()
        Me.cbxDb = New System.Windows.Forms.ComboBox()
        Me.cbxCharset = New System.Windows.Forms.ComboBox()
        Me.btnLogIn = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.pnlLogIn.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(120, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(180, 33)
        Me.lblTitle.TabIndex = 9
        Me.lblTitle.Text = "【 ログイン 】"
        '
        'pnlLogIn
        '
        Me.pnlLogIn.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlLogIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLogIn.Controls.Add(Me.txtComputer)
        Me.pnlLogIn.Controls.Add(Me.Label1)
        Me.pnlLogIn.Controls.Add(Me.txtID)
        Me.pnlLogIn.Controls.Add(Me.Label2)
        Me.pnlLogIn.Controls.Add(Me.txtPW)
        Me.pnlLogIn.Controls.Add(Me.Label3)
        Me.pnlLogIn.Controls.Add(Me.cbxDb)
        Me.pnlLogIn.Controls.Add(Me.Label4)
        Me.pnlLogIn.Controls.Add(Me.cbxCharset)
        Me.pnlLogIn.Controls.Add(Me.Label5)
        Me.pnlLogIn.Location = New System.Drawing.Point(12, 60)
        Me.pnlLogIn.Name = "pnlLogIn"
        Me.pnlLogIn.Size = New System.Drawing.Size(400, 190)
        Me.pnlLogIn.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "サーバー名"
        '
        'txtComputer
        '
        Me.txtComputer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComputer.Location = New System.Drawing.Point(160, 15)
        Me.txtComputer.Name = "txtComputer"
        Me.txtComputer.Size = New System.Drawing.Size(220, 23)
        Me.txtComputer.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "ユーザー名"
        '
        'txtID
        '
        Me.txtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtID.Location = New System.Drawing.Point(160, 49)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(220, 23)
        Me.txtID.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(14, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "パスワード"
        '
        'txtPW
        '
        Me.txtPW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPW.Location = New System.Drawing.Point(160, 83)
        Me.txtPW.Name = "txtPW"
        Me.txtPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW.Size = New System.Drawing.Size(220, 23)
        Me.txtPW.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(14, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "データベース"
        '
        'cbxDb
        '
        Me.cbxDb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDb.FormattingEnabled = True
        Me.cbxDb.Location = New System.Drawing.Point(160, 117)
        Me.cbxDb.Name = "cbxDb"
        Me.cbxDb.Size = New System.Drawing.Size(220, 24)
        Me.cbxDb.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(14, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "文字コード"
        '
        'cbxCharset
        '
        Me.cbxCharset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxCharset.FormattingEnabled = True
        Me.cbxCharset.Location = New System.Drawing.Point(160, 151)
        Me.cbxCharset.Name = "cbxCharset"
        Me.cbxCharset.Size = New System.Drawing.Size(220, 24)
        Me.cbxCharset.TabIndex = 4
        '
        'btnLogIn
        '
        Me.btnLogIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLogIn.BackColor = System.Drawing.SystemColors.Control
        Me.btnLogIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnLogIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogIn.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLogIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLogIn.Location = New System.Drawing.Point(12, 270)
        Me.btnLogIn.Name = "btnLogIn"
        Me.btnLogIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnLogIn.Size = New System.Drawing.Size(160, 48)
        Me.btnLogIn.TabIndex = 1
        Me.btnLogIn.Text = "ログイン"
        Me.btnLogIn.UseVisualStyleBackColor = False
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.BackColor = System.Drawing.SystemColors.Control
        Me.btnEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEnd.Location = New System.Drawing.Point(252, 270)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEnd.Size = New System.Drawing.Size(160, 48)
        Me.btnEnd.TabIndex = 2
        Me.btnEnd.Text = "終 了"
        Me.btnEnd.UseVisualStyleBackColor = False
        '
        'F000_LogIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 331)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnLogIn)
        Me.Controls.Add(Me.pnlLogIn)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "F000_LogIn"
        Me.Text = "「MySQL簡易操作ツール」ログイン"
        Me.pnlLogIn.ResumeLayout(False)
        Me.pnlLogIn.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlLogIn As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtComputer As System.Windows.Forms.TextBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtPW As System.Windows.Forms.TextBox
    Friend WithEvents cbxDb As System.Windows.Forms.ComboBox
    Friend WithEvents cbxCharset As System.Windows.Forms.ComboBox
    Friend WithEvents btnLogIn As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
End Class
