<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F152_AlterColumn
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
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnAlter = New System.Windows.Forms.Button
        Me.lblTableName = New System.Windows.Forms.Label
        Me.chkNotNull = New System.Windows.Forms.CheckBox
        Me.tbxSize = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkAutoInc = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkAlterClmName = New System.Windows.Forms.CheckBox
        Me.lblOldClmName = New System.Windows.Forms.Label
        Me.chkUnique = New System.Windows.Forms.CheckBox
        Me.chkPrimaryKey = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbxDefault = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkZF = New System.Windows.Forms.CheckBox
        Me.chkUS = New System.Windows.Forms.CheckBox
        Me.cbxType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbxNewClmName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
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
        Me.lblTitle.Location = New System.Drawing.Point(199, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(280, 33)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "【 カラム変更 】"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "テーブル名"
        '
        'btnAlter
        '
        Me.btnAlter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAlter.BackColor = System.Drawing.SystemColors.Control
        Me.btnAlter.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAlter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAlter.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAlter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAlter.Location = New System.Drawing.Point(569, 313)
        Me.btnAlter.Name = "btnAlter"
        Me.btnAlter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAlter.Size = New System.Drawing.Size(90, 32)
        Me.btnAlter.TabIndex = 1
        Me.btnAlter.Text = "変 更"
        Me.btnAlter.UseVisualStyleBackColor = False
        '
        'lblTableName
        '
        Me.lblTableName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTableName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTableName.Location = New System.Drawing.Point(119, 17)
        Me.lblTableName.Name = "lblTableName"
        Me.lblTableName.Size = New System.Drawing.Size(281, 23)
        Me.lblTableName.TabIndex = 10
        Me.lblTableName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNotNull
        '
        Me.chkNotNull.AutoSize = True
        Me.chkNotNull.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkNotNull.Location = New System.Drawing.Point(15, 195)
        Me.chkNotNull.Name = "chkNotNull"
        Me.chkNotNull.Size = New System.Drawing.Size(96, 20)
        Me.chkNotNull.TabIndex = 6
        Me.chkNotNull.Text = "Not Null"
        Me.chkNotNull.UseVisualStyleBackColor = True
        '
        'tbxSize
        '
        Me.tbxSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxSize.Location = New System.Drawing.Point(119, 134)
        Me.tbxSize.Name = "tbxSize"
        Me.tbxSize.Size = New System.Drawing.Size(147, 23)
        Me.tbxSize.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkAutoInc)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.chkAlterClmName)
        Me.Panel1.Controls.Add(Me.lblOldClmName)
        Me.Panel1.Controls.Add(Me.chkUnique)
        Me.Panel1.Controls.Add(Me.chkPrimaryKey)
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
        Me.Panel1.Controls.Add(Me.tbxNewClmName)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(20, 63)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(639, 235)
        Me.Panel1.TabIndex = 0
        '
        'chkAutoInc
        '
        Me.chkAutoInc.AutoSize = True
        Me.chkAutoInc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAutoInc.Location = New System.Drawing.Point(203, 195)
        Me.chkAutoInc.Name = "chkAutoInc"
        Me.chkAutoInc.Size = New System.Drawing.Size(92, 20)
        Me.chkAutoInc.TabIndex = 7
        Me.chkAutoInc.Text = "自動増分"
        Me.chkAutoInc.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 16)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "新カラム名"
        '
        'chkAlterClmName
        '
        Me.chkAlterClmName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAlterClmName.AutoSize = True
        Me.chkAlterClmName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAlterClmName.Location = New System.Drawing.Point(423, 76)
        Me.chkAlterClmName.Name = "chkAlterClmName"
        Me.chkAlterClmName.Size = New System.Drawing.Size(126, 20)
        Me.chkAlterClmName.TabIndex = 0
        Me.chkAlterClmName.Text = "カラム名変更"
        Me.chkAlterClmName.UseVisualStyleBackColor = True
        '
        'lblOldClmName
        '
        Me.lblOldClmName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOldClmName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOldClmName.Location = New System.Drawing.Point(119, 46)
        Me.lblOldClmName.Name = "lblOldClmName"
        Me.lblOldClmName.Size = New System.Drawing.Size(281, 23)
        Me.lblOldClmName.TabIndex = 18
        Me.lblOldClmName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkUnique
        '
        Me.chkUnique.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUnique.AutoSize = True
        Me.chkUnique.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkUnique.Location = New System.Drawing.Point(119, 195)
        Me.chkUnique.Name = "chkUnique"
        Me.chkUnique.Size = New System.Drawing.Size(78, 20)
        Me.chkUnique.TabIndex = 17
        Me.chkUnique.Text = "Unique"
        Me.chkUnique.UseVisualStyleBackColor = True
        '
        'chkPrimaryKey
        '
        Me.chkPrimaryKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPrimaryKey.AutoSize = True
        Me.chkPrimaryKey.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPrimaryKey.Location = New System.Drawing.Point(423, 47)
        Me.chkPrimaryKey.Name = "chkPrimaryKey"
        Me.chkPrimaryKey.Size = New System.Drawing.Size(161, 20)
        Me.chkPrimaryKey.TabIndex = 16
        Me.chkPrimaryKey.Text = "主キー(変更不可)"
        Me.chkPrimaryKey.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 137)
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
        Me.tbxDefault.Location = New System.Drawing.Point(119, 163)
        Me.tbxDefault.Name = "tbxDefault"
        Me.tbxDefault.Size = New System.Drawing.Size(281, 23)
        Me.tbxDefault.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 166)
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
        Me.chkZF.Location = New System.Drawing.Point(525, 105)
        Me.chkZF.Name = "chkZF"
        Me.chkZF.Size = New System.Drawing.Size(96, 20)
        Me.chkZF.TabIndex = 3
        Me.chkZF.Text = "Zerofill"
        Me.chkZF.UseVisualStyleBackColor = True
        '
        'chkUS
        '
        Me.chkUS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUS.AutoSize = True
        Me.chkUS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkUS.Location = New System.Drawing.Point(423, 105)
        Me.chkUS.Name = "chkUS"
        Me.chkUS.Size = New System.Drawing.Size(96, 20)
        Me.chkUS.TabIndex = 2
        Me.chkUS.Text = "Unsigned"
        Me.chkUS.UseVisualStyleBackColor = True
        '
        'cbxType
        '
        Me.cbxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxType.FormattingEnabled = True
        Me.cbxType.Location = New System.Drawing.Point(119, 104)
        Me.cbxType.Name = "cbxType"
        Me.cbxType.Size = New System.Drawing.Size(281, 24)
        Me.cbxType.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "データ型"
        '
        'tbxNewClmName
        '
        Me.tbxNewClmName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxNewClmName.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.tbxNewClmName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxNewClmName.Location = New System.Drawing.Point(119, 75)
        Me.tbxNewClmName.Name = "tbxNewClmName"
        Me.tbxNewClmName.ReadOnly = True
        Me.tbxNewClmName.Size = New System.Drawing.Size(281, 23)
        Me.tbxNewClmName.TabIndex = 11
        Me.tbxNewClmName.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "原カラム名"
        '
        'F152_AlterColumn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 358)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnAlter)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F152_AlterColumn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "カラム変更"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents btnAlter As System.Windows.Forms.Button
    Friend WithEvents lblTableName As System.Windows.Forms.Label
    Friend WithEvents chkNotNull As System.Windows.Forms.CheckBox
    Friend WithEvents tbxSize As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbxDefault As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkZF As System.Windows.Forms.CheckBox
    Friend WithEvents chkUS As System.Windows.Forms.CheckBox
    Friend WithEvents cbxType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbxNewClmName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkUnique As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrimaryKey As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlterClmName As System.Windows.Forms.CheckBox
    Friend WithEvents lblOldClmName As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkAutoInc As System.Windows.Forms.CheckBox
End Class
