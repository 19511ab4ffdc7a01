<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F120_Post1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.rdoExcel = New System.Windows.Forms.RadioButton
        Me.rdoAccess = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFromFile = New System.Windows.Forms.TextBox
        Me.btnRef = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbxFrom = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.rdoToNew = New System.Windows.Forms.RadioButton
        Me.txtToNew = New System.Windows.Forms.TextBox
        Me.rdoToOld = New System.Windows.Forms.RadioButton
        Me.cbxToOld = New System.Windows.Forms.ComboBox
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.OpenDlg = New System.Windows.Forms.OpenFileDialog
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.lblTitle.Location = New System.Drawing.Point(178, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(346, 33)
        Me.lblTitle.TabIndex = 4
        Me.lblTitle.Text = "【 データ転記－① 】"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.rdoExcel)
        Me.Panel1.Controls.Add(Me.rdoAccess)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtFromFile)
        Me.Panel1.Controls.Add(Me.btnRef)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cbxFrom)
        Me.Panel1.Location = New System.Drawing.Point(21, 66)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(661, 136)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "[転記元]"
        '
        'rdoExcel
        '
        Me.rdoExcel.AutoSize = True
        Me.rdoExcel.Location = New System.Drawing.Point(130, 13)
        Me.rdoExcel.Name = "rdoExcel"
        Me.rdoExcel.Size = New System.Drawing.Size(69, 20)
        Me.rdoExcel.TabIndex = 0
        Me.rdoExcel.TabStop = True
        Me.rdoExcel.Text = "Excel"
        Me.rdoExcel.UseVisualStyleBackColor = True
        '
        'rdoAccess
        '
        Me.rdoAccess.AutoSize = True
        Me.rdoAccess.Location = New System.Drawing.Point(230, 13)
        Me.rdoAccess.Name = "rdoAccess"
        Me.rdoAccess.Size = New System.Drawing.Size(77, 20)
        Me.rdoAccess.TabIndex = 1
        Me.rdoAccess.TabStop = True
        Me.rdoAccess.Text = "Access"
        Me.rdoAccess.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "ファイル"
        '
        'txtFromFile
        '
        Me.txtFromFile.BackColor = System.Drawing.SystemColors.Control
        Me.txtFromFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFromFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFromFile.Location = New System.Drawing.Point(130, 52)
        Me.txtFromFile.Name = "txtFromFile"
        Me.txtFromFile.ReadOnly = True
        Me.txtFromFile.Size = New System.Drawing.Size(420, 23)
        Me.txtFromFile.TabIndex = 5
        Me.txtFromFile.TabStop = False
        '
        'btnRef
        '
        Me.btnRef.BackColor = System.Drawing.SystemColors.Control
        Me.btnRef.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRef.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRef.Location = New System.Drawing.Point(562, 49)
        Me.btnRef.Name = "btnRef"
        Me.btnRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRef.Size = New System.Drawing.Size(80, 28)
        Me.btnRef.TabIndex = 2
        Me.btnRef.Text = "参 照"
        Me.btnRef.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(93, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "ｼｰﾄ/ﾃｰﾌﾞﾙ"
        '
        'cbxFrom
        '
        Me.cbxFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxFrom.FormattingEnabled = True
        Me.cbxFrom.Location = New System.Drawing.Point(130, 92)
        Me.cbxFrom.Name = "cbxFrom"
        Me.cbxFrom.Size = New System.Drawing.Size(300, 24)
        Me.cbxFrom.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.rdoToNew)
        Me.Panel2.Controls.Add(Me.txtToNew)
        Me.Panel2.Controls.Add(Me.rdoToOld)
        Me.Panel2.Controls.Add(Me.cbxToOld)
        Me.Panel2.Location = New System.Drawing.Point(21, 212)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(661, 123)
        Me.Panel2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(76, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "[転記先]"
        '
        'rdoToNew
        '
        Me.rdoToNew.AutoSize = True
        Me.rdoToNew.Location = New System.Drawing.Point(130, 45)
        Me.rdoToNew.Name = "rdoToNew"
        Me.rdoToNew.Size = New System.Drawing.Size(128, 20)
        Me.rdoToNew.TabIndex = 0
        Me.rdoToNew.TabStop = True
        Me.rdoToNew.Text = "新規テーブル"
        Me.rdoToNew.UseVisualStyleBackColor = True
        '
        'txtToNew
        '
        Me.txtToNew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtToNew.Location = New System.Drawing.Point(270, 43)
        Me.txtToNew.Name = "txtToNew"
        Me.txtToNew.Size = New System.Drawing.Size(300, 23)
        Me.txtToNew.TabIndex = 1
        '
        'rdoToOld
        '
        Me.rdoToOld.AutoSize = True
        Me.rdoToOld.Location = New System.Drawing.Point(130, 83)
        Me.rdoToOld.Name = "rdoToOld"
        Me.rdoToOld.Size = New System.Drawing.Size(128, 20)
        Me.rdoToOld.TabIndex = 2
        Me.rdoToOld.TabStop = True
        Me.rdoToOld.Text = "既存テーブル"
        Me.rdoToOld.UseVisualStyleBackColor = True
        '
        'cbxToOld
        '
        Me.cbxToOld.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxToOld.FormattingEnabled = True
        Me.cbxToOld.Location = New System.Drawing.Point(270, 81)
        Me.cbxToOld.Name = "cbxToOld"
        Me.cbxToOld.Size = New System.Drawing.Size(300, 24)
        Me.cbxToOld.TabIndex = 3
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.SystemColors.Control
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNext.Location = New System.Drawing.Point(490, 351)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNext.Size = New System.Drawing.Size(90, 32)
        Me.btnNext.TabIndex = 2
        Me.btnNext.Text = "次 へ"
        Me.btnNext.UseVisualStyleBackColor = False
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
        Me.btnBack.Location = New System.Drawing.Point(590, 351)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBack.Size = New System.Drawing.Size(90, 32)
        Me.btnBack.TabIndex = 3
        Me.btnBack.Text = "戻 る"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'OpenDlg
        '
        Me.OpenDlg.FileName = "OpenFileDialog1"
        '
        'F120_Post1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(703, 399)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnBack)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "F120_Post1"
        Me.Text = "データ転記1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdoExcel As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAccess As System.Windows.Forms.RadioButton
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtFromFile As System.Windows.Forms.TextBox
    Public WithEvents btnRef As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbxFrom As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rdoToNew As System.Windows.Forms.RadioButton
    Public WithEvents txtToNew As System.Windows.Forms.TextBox
    Friend WithEvents rdoToOld As System.Windows.Forms.RadioButton
    Friend WithEvents cbxToOld As System.Windows.Forms.ComboBox
    Public WithEvents btnNext As System.Windows.Forms.Button
    Public WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents OpenDlg As System.Windows.Forms.OpenFileDialog
End Class
