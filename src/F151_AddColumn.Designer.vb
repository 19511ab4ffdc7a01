<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F151_AddColumn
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

    'Windows フォーム デザイナに必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナに必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblNext = New System.Windows.Forms.Label()
        Me.cbxPosition = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTableName = New System.Windows.Forms.Label()
        Me.chkNotNull = New System.Windows.Forms.CheckBox()
        Me.tbxSize = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbxDefault = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkZF = New System.Windows.Forms.CheckBox()
        Me.chkUS = New System.Windows.Forms.CheckBox()
        Me.cbxType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxColumnName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.tbxSql = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblNext)
        Me.Panel1.Controls.Add(Me.cbxPosition)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblTableName)
        Me.Panel1.Controls.Add(Me.chkNotNull)
        Me.Panel1.Controls.Add(Me.tbxSize)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.tbxDefault)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.chkZF)
        Me.Panel1.Controls.Add(Me.chkUS)
        Me.Panel1.Controls.Add(Me.cbxType)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.tbxColumnName)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(20, 63)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(639, 230)
        Me.Panel1.TabIndex = 0
        '
        'lblNext
        '
        Me.lblNext.AutoSize = True
        Me.lblNext.Location = New System.Drawing.Point(405, 191)
        Me.lblNext.Name = "lblNext"
        Me.lblNext.Size = New System.Drawing.Size(42, 16)
        Me.lblNext.TabIndex = 18
        Me.lblNext.Text = "の次"
        '
        'cbxPosition
        '
        Me.cbxPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPosition.FormattingEnabled = True
        Me.cbxPosition.Location = New System.Drawing.Point(119, 188)
        Me.cbxPosition.Name = "cbxPosition"
        Me.cbxPosition.Size = New System.Drawing.Size(281, 24)
        Me.cbxPosition.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 16)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "追加位置"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "テーブル名"
        '
        'lblTableName
        '
        Me.lblTableName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTableName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTableName.Location = New System.Drawing.Point(119, 13)
        Me.lblTableName.Name = "lblTableName"
        Me.lblTableName.Size = New System.Drawing.Size(281, 23)
        Me.lblTableName.TabIndex = 10
        Me.lblTableName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNotNull
        '
        Me.chkNotNull.AutoSize = True
        Me.chkNotNull.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkNotNull.Location = New System.Drawing.Point(15, 162)
        Me.chkNotNull.Name = "chkNotNull"
        Me.chkNotNull.Size = New System.Drawing.Size(96, 20)
        Me.chkNotNull.TabIndex = 8
        Me.chkNotNull.Text = "Not Null"
        Me.chkNotNull.UseVisualStyleBackColor = True
        '
        'tbxSize
        '
        Me.tbxSize.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.tbxSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxSize.Location = New System.Drawing.Point(119, 101)
        Me.tbxSize.Name = "tbxSize"
        Me.tbxSize.ReadOnly = True
        Me.tbxSize.Size = New System.Drawing.Size(66, 23)
        Me.tbxSize.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "サイズ"
        '
        'tbxDefault
        '
        Me.tbxDefault.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxDefault.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxDefault.Location = New System.Drawing.Point(119, 130)
        Me.tbxDefault.Name = "tbxDefault"
        Me.tbxDefault.Size = New System.Drawing.Size(281, 23)
        Me.tbxDefault.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "既定値"
        '
        'chkZF
        '
        Me.chkZF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkZF.AutoSize = True
        Me.chkZF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkZF.Location = New System.Drawing.Point(525, 72)
        Me.chkZF.Name = "chkZF"
        Me.chkZF.Size = New System.Drawing.Size(96, 20)
        Me.chkZF.TabIndex = 5
        Me.chkZF.Text = "Zerofill"
        Me.chkZF.UseVisualStyleBackColor = True
        '
        'chkUS
        '
        Me.chkUS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUS.AutoSize = True
        Me.chkUS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkUS.Location = New System.Drawing.Point(420, 72)
        Me.chkUS.Name = "chkUS"
        Me.chkUS.Size = New System.Drawing.Size(96, 20)
        Me.chkUS.TabIndex = 4
        Me.chkUS.Text = "Unsigned"
        Me.chkUS.UseVisualStyleBackColor = True
        '
        'cbxType
        '
        Me.cbxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxType.FormattingEnabled = True
        Me.cbxType.Location = New System.Drawing.Point(119, 71)
        Me.cbxType.Name = "cbxType"
        Me.cbxType.Size = New System.Drawing.Size(281, 24)
        Me.cbxType.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "データ型"
        '
        'tbxColumnName
        '
        Me.tbxColumnName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxColumnName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxColumnName.Location = New System.Drawing.Point(119, 42)
        Me.tbxColumnName.Name = "tbxColumnName"
        Me.tbxColumnName.Size = New System.Drawing.Size(281, 23)
        Me.tbxColumnName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "カラム名"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(199, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(280, 33)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "【 カラム追加 】"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Location = New System.Drawing.Point(569, 308)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdd.Size = New System.Drawing.Size(90, 32)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "追 加"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'tbxSql
        '
        Me.tbxSql.Location = New System.Drawing.Point(20, 302)
        Me.tbxSql.Multiline = True
        Me.tbxSql.Name = "tbxSql"
        Me.tbxSql.ReadOnly = True
        Me.tbxSql.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxSql.Size = New System.Drawing.Size(529, 42)
        Me.tbxSql.TabIndex = 3
        Me.tbxSql.TabStop = False
        Me.tbxSql.Visible = False
        '
        'F151_AddColumn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 353)
        Me.Controls.Add(Me.tbxSql)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F151_AddColumn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "カラム追加"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents tbxColumnName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkZF As System.Windows.Forms.CheckBox
    Friend WithEvents chkUS As System.Windows.Forms.CheckBox
    Friend WithEvents tbxDefault As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkNotNull As System.Windows.Forms.CheckBox
    Friend WithEvents tbxSize As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTableName As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblNext As System.Windows.Forms.Label
    Friend WithEvents cbxPosition As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbxSql As System.Windows.Forms.TextBox
End Class
