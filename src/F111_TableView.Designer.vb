<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F111_TableView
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
		Me.lblType = New System.Windows.Forms.Label()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.btnBack = New System.Windows.Forms.Button()
		Me.grdView = New System.Windows.Forms.DataGridView()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.lblRecord = New System.Windows.Forms.Label()
		Me.lblField = New System.Windows.Forms.Label()
		Me.lblTable = New System.Windows.Forms.Label()
		Me.btnSave = New System.Windows.Forms.Button()
		Me.SaveFileDlg = New System.Windows.Forms.SaveFileDialog()
		CType(Me.grdView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblType
		'
		Me.lblType.AutoSize = True
		Me.lblType.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblType.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblType.Location = New System.Drawing.Point(18, 20)
		Me.lblType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblType.Name = "lblType"
		Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblType.Size = New System.Drawing.Size(110, 16)
		Me.lblType.TabIndex = 22
		Me.lblType.Text = "テーブル名："
		'
		'lblTitle
		'
		Me.lblTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
		Me.lblTitle.AutoSize = True
		Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.Location = New System.Drawing.Point(240, 17)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(412, 33)
		Me.lblTitle.TabIndex = 3
		Me.lblTitle.Text = "【 テーブル表示・保存 】"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
		Me.btnBack.Location = New System.Drawing.Point(780, 463)
		Me.btnBack.Name = "btnBack"
		Me.btnBack.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnBack.Size = New System.Drawing.Size(90, 32)
		Me.btnBack.TabIndex = 1
		Me.btnBack.Text = "戻 る"
		Me.btnBack.UseVisualStyleBackColor = False
		'
		'grdView
		'
		Me.grdView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grdView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.grdView.Location = New System.Drawing.Point(20, 53)
		Me.grdView.Name = "grdView"
		Me.grdView.RowTemplate.Height = 21
		Me.grdView.Size = New System.Drawing.Size(805, 311)
		Me.grdView.TabIndex = 24
		'
		'Panel1
		'
		Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel1.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.grdView)
		Me.Panel1.Controls.Add(Me.lblType)
		Me.Panel1.Controls.Add(Me.lblRecord)
		Me.Panel1.Controls.Add(Me.lblField)
		Me.Panel1.Controls.Add(Me.lblTable)
		Me.Panel1.Location = New System.Drawing.Point(23, 68)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(847, 382)
		Me.Panel1.TabIndex = 2
		'
		'lblRecord
		'
		Me.lblRecord.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.lblRecord.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRecord.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblRecord.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRecord.Location = New System.Drawing.Point(599, 19)
		Me.lblRecord.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblRecord.Name = "lblRecord"
		Me.lblRecord.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRecord.Size = New System.Drawing.Size(175, 19)
		Me.lblRecord.TabIndex = 21
		Me.lblRecord.Text = "レコード数：  "
		'
		'lblField
		'
		Me.lblField.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.lblField.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblField.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblField.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblField.Location = New System.Drawing.Point(407, 19)
		Me.lblField.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblField.Name = "lblField"
		Me.lblField.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblField.Size = New System.Drawing.Size(184, 19)
		Me.lblField.TabIndex = 20
		Me.lblField.Text = "フィールド数：  "
		'
		'lblTable
		'
		Me.lblTable.BackColor = System.Drawing.SystemColors.Control
		Me.lblTable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblTable.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTable.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblTable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTable.Location = New System.Drawing.Point(136, 14)
		Me.lblTable.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblTable.Name = "lblTable"
		Me.lblTable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTable.Size = New System.Drawing.Size(254, 27)
		Me.lblTable.TabIndex = 23
		Me.lblTable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'btnSave
		'
		Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnSave.BackColor = System.Drawing.SystemColors.Control
		Me.btnSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnSave.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSave.Location = New System.Drawing.Point(680, 463)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSave.Size = New System.Drawing.Size(90, 32)
		Me.btnSave.TabIndex = 0
		Me.btnSave.Text = "保 存"
		Me.btnSave.UseVisualStyleBackColor = False
		'
		'F111_TableView
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(892, 508)
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.btnBack)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.btnSave)
		Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Margin = New System.Windows.Forms.Padding(4)
		Me.MinimizeBox = False
		Me.Name = "F111_TableView"
		Me.Text = "テーブル表示・保存"
		CType(Me.grdView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents btnBack As System.Windows.Forms.Button
   Friend WithEvents grdView As System.Windows.Forms.DataGridView
   Friend WithEvents Panel1 As System.Windows.Forms.Panel
   Public WithEvents lblRecord As System.Windows.Forms.Label
   Public WithEvents lblField As System.Windows.Forms.Label
   Public WithEvents lblTable As System.Windows.Forms.Label
   Public WithEvents btnSave As System.Windows.Forms.Button
	Friend WithEvents SaveFileDlg As System.Windows.Forms.SaveFileDialog
End Class
