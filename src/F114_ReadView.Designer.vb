<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F114_ReadView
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

    'メモ: 以下のプロシージャは、Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClearSQL = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkAutoSql = New System.Windows.Forms.CheckBox
        Me.lbxField = New System.Windows.Forms.CheckedListBox
        Me.cbxSelect = New System.Windows.Forms.ComboBox
        Me.tbxSQL = New System.Windows.Forms.TextBox
        Me.tbxCondition = New System.Windows.Forms.TextBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbxView = New System.Windows.Forms.ListBox
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnRead = New System.Windows.Forms.Button
        Me.btnCreateSql = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClearSQL
        '
        Me.btnClearSQL.BackColor = System.Drawing.SystemColors.Control
        Me.btnClearSQL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClearSQL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearSQL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClearSQL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClearSQL.Location = New System.Drawing.Point(208, 279)
        Me.btnClearSQL.Name = "btnClearSQL"
        Me.btnClearSQL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClearSQL.Size = New System.Drawing.Size(114, 26)
        Me.btnClearSQL.TabIndex = 6
        Me.btnClearSQL.Text = "SQL文クリア"
        Me.btnClearSQL.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(244, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(280, 33)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "【 ビュー読出 】"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnClearSQL)
        Me.Panel1.Controls.Add(Me.chkAutoSql)
        Me.Panel1.Controls.Add(Me.lbxField)
        Me.Panel1.Controls.Add(Me.cbxSelect)
        Me.Panel1.Controls.Add(Me.tbxSQL)
        Me.Panel1.Controls.Add(Me.tbxCondition)
        Me.Panel1.Controls.Add(Me.Text1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lbxView)
        Me.Panel1.Location = New System.Drawing.Point(21, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(727, 451)
        Me.Panel1.TabIndex = 4
        '
        'chkAutoSql
        '
        Me.chkAutoSql.AutoSize = True
        Me.chkAutoSql.Location = New System.Drawing.Point(95, 283)
        Me.chkAutoSql.Name = "chkAutoSql"
        Me.chkAutoSql.Size = New System.Drawing.Size(95, 20)
        Me.chkAutoSql.TabIndex = 4
        Me.chkAutoSql.Text = "自動作成"
        Me.chkAutoSql.UseVisualStyleBackColor = True
        '
        'lbxField
        '
        Me.lbxField.BackColor = System.Drawing.SystemColors.Window
        Me.lbxField.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbxField.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbxField.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbxField.Location = New System.Drawing.Point(289, 38)
        Me.lbxField.Name = "lbxField"
        Me.lbxField.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbxField.Size = New System.Drawing.Size(181, 218)
        Me.lbxField.TabIndex = 1
        '
        'cbxSelect
        '
        Me.cbxSelect.BackColor = System.Drawing.SystemColors.Window
        Me.cbxSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbxSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbxSelect.Location = New System.Drawing.Point(560, 38)
        Me.cbxSelect.Name = "cbxSelect"
        Me.cbxSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbxSelect.Size = New System.Drawing.Size(145, 24)
        Me.cbxSelect.TabIndex = 2
        '
        'tbxSQL
        '
        Me.tbxSQL.AcceptsReturn = True
        Me.tbxSQL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxSQL.BackColor = System.Drawing.SystemColors.Window
        Me.tbxSQL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxSQL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbxSQL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbxSQL.Location = New System.Drawing.Point(19, 308)
        Me.tbxSQL.MaxLength = 0
        Me.tbxSQL.Multiline = True
        Me.tbxSQL.Name = "tbxSQL"
        Me.tbxSQL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbxSQL.Size = New System.Drawing.Size(685, 125)
        Me.tbxSQL.TabIndex = 5
        '
        'tbxCondition
        '
        Me.tbxCondition.AcceptsReturn = True
        Me.tbxCondition.BackColor = System.Drawing.SystemColors.Window
        Me.tbxCondition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxCondition.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbxCondition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbxCondition.Location = New System.Drawing.Point(487, 93)
        Me.tbxCondition.MaxLength = 0
        Me.tbxCondition.Multiline = True
        Me.tbxCondition.Name = "tbxCondition"
        Me.tbxCondition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbxCondition.Size = New System.Drawing.Size(217, 167)
        Me.tbxCondition.TabIndex = 3
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Control
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(487, 38)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(73, 24)
        Me.Text1.TabIndex = 9
        Me.Text1.TabStop = False
        Me.Text1.Text = "SELECT"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(19, 284)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "[SQL文]"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(487, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(173, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "[選択条件、ORDER等]"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(19, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(111, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "[ビュー選択]"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(289, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(145, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "[フィールド選択]"
        '
        'lbxView
        '
        Me.lbxView.BackColor = System.Drawing.SystemColors.Window
        Me.lbxView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbxView.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbxView.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbxView.ItemHeight = 16
        Me.lbxView.Location = New System.Drawing.Point(19, 38)
        Me.lbxView.Name = "lbxView"
        Me.lbxView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbxView.Size = New System.Drawing.Size(252, 226)
        Me.lbxView.TabIndex = 0
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.BackColor = System.Drawing.SystemColors.Control
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnBack.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBack.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBack.Location = New System.Drawing.Point(658, 528)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBack.Size = New System.Drawing.Size(90, 32)
        Me.btnBack.TabIndex = 6
        Me.btnBack.Text = "戻 る"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'btnRead
        '
        Me.btnRead.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRead.BackColor = System.Drawing.SystemColors.Control
        Me.btnRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRead.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRead.Location = New System.Drawing.Point(558, 528)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRead.Size = New System.Drawing.Size(90, 32)
        Me.btnRead.TabIndex = 5
        Me.btnRead.Text = "読出し"
        Me.btnRead.UseVisualStyleBackColor = False
        '
        'btnCreateSql
        '
        Me.btnCreateSql.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateSql.BackColor = System.Drawing.SystemColors.Control
        Me.btnCreateSql.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCreateSql.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateSql.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCreateSql.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCreateSql.Location = New System.Drawing.Point(21, 528)
        Me.btnCreateSql.Name = "btnCreateSql"
        Me.btnCreateSql.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCreateSql.Size = New System.Drawing.Size(191, 32)
        Me.btnCreateSql.TabIndex = 8
        Me.btnCreateSql.Text = "View生成SQL文取得"
        Me.btnCreateSql.UseVisualStyleBackColor = False
        '
        'F114_ReadView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(768, 574)
        Me.Controls.Add(Me.btnCreateSql)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnRead)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "F114_ReadView"
        Me.Text = "ビュー読出し"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents btnClearSQL As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents chkAutoSql As System.Windows.Forms.CheckBox
    Public WithEvents lbxField As System.Windows.Forms.CheckedListBox
    Public WithEvents cbxSelect As System.Windows.Forms.ComboBox
    Public WithEvents tbxSQL As System.Windows.Forms.TextBox
    Public WithEvents tbxCondition As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lbxView As System.Windows.Forms.ListBox
    Public WithEvents btnBack As System.Windows.Forms.Button
    Public WithEvents btnRead As System.Windows.Forms.Button
    Public WithEvents btnCreateSql As System.Windows.Forms.Button
End Class
