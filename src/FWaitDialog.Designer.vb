<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FWaitDialog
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
        Me.lblMainMsg = New System.Windows.Forms.Label()
        Me.lblSubMsg = New System.Windows.Forms.Label()
        Me.pgbProgress = New System.Windows.Forms.ProgressBar()
        Me.lblProgressMsg = New System.Windows.Forms.Label()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMainMsg
        '
        Me.lblMainMsg.Location = New System.Drawing.Point(20, 16)
        Me.lblMainMsg.Name = "lblMainMsg"
        Me.lblMainMsg.Size = New System.Drawing.Size(440, 20)
        Me.lblMainMsg.TabIndex = 2
        Me.lblMainMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubMsg
        '
        Me.lblSubMsg.Location = New System.Drawing.Point(20, 42)
        Me.lblSubMsg.Name = "lblSubMsg"
        Me.lblSubMsg.Size = New System.Drawing.Size(440, 20)
        Me.lblSubMsg.TabIndex = 3
        Me.lblSubMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pgbProgress
        '
        Me.pgbProgress.Location = New System.Drawing.Point(20, 70)
        Me.pgbProgress.Name = "pgbProgress"
        Me.pgbProgress.Size = New System.Drawing.Size(440, 23)
        Me.pgbProgress.TabIndex = 1
        '
        'lblProgressMsg
        '
        Me.lblProgressMsg.Location = New System.Drawing.Point(20, 101)
        Me.lblProgressMsg.Name = "lblProgressMsg"
        Me.lblProgressMsg.Size = New System.Drawing.Size(440, 20)
        Me.lblProgressMsg.TabIndex = 4
        Me.lblProgressMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.SystemColors.Control
        Me.btnAbort.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAbort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbort.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAbort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbort.Location = New System.Drawing.Point(370, 130)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAbort.Size = New System.Drawing.Size(90, 32)
        Me.btnAbort.TabIndex = 0
        Me.btnAbort.Text = "中 断"
        Me.btnAbort.UseVisualStyleBackColor = False
        '
        'FWaitDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 176)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAbort)
        Me.Controls.Add(Me.lblProgressMsg)
        Me.Controls.Add(Me.pgbProgress)
        Me.Controls.Add(Me.lblSubMsg)
        Me.Controls.Add(Me.lblMainMsg)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FWaitDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "処理中・・・"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMainMsg As System.Windows.Forms.Label
    Friend WithEvents lblSubMsg As System.Windows.Forms.Label
    Friend WithEvents pgbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgressMsg As System.Windows.Forms.Label
    Friend WithEvents btnAbort As System.Windows.Forms.Button
End Class
