<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F115_ViewSql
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
        Me.tbxSQL = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'tbxSQL
        '
        Me.tbxSQL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxSQL.BackColor = System.Drawing.SystemColors.Window
        Me.tbxSQL.Location = New System.Drawing.Point(12, 12)
        Me.tbxSQL.Multiline = True
        Me.tbxSQL.Name = "tbxSQL"
        Me.tbxSQL.ReadOnly = True
        Me.tbxSQL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxSQL.Size = New System.Drawing.Size(487, 325)
        Me.tbxSQL.TabIndex = 0
        '
        'F115_ViewSql
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 349)
        Me.Controls.Add(Me.tbxSQL)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F115_ViewSql"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ビュー生成SQL文"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbxSQL As System.Windows.Forms.TextBox
End Class
