' Shows the rows returned by a caller-supplied MySQL query in a maximized grid and lets the user
' save them to an Excel file. The caller must set the SQL, expected row count, table name and
' window type through the write-only properties before showing the form. Form_Load prepares the
' labels, and Form_Shown then calls ShowGrid. ShowGrid streams the reader into the shared _dt with
' a progress dialog, then binds _dt to the grid. The save button exports _dt, and closing the form
' detaches and clears it.
Imports MySql.Data.MySqlClient
Public Class F111_TableView
#Region "定数宣言"
#End Region

#Region "変数宣言"
	'接続文字列
	Private _cnst As String
   '検索結果カウント
   Private _count As Int32
   '読み込み対象のテーブル
   Private _dt As DataTable
	'読み込みに使用するSQL文
	Private _sql As String
	'現在表示しているテーブル名
	Private _table As String
	'ウインドウタイプ
	Private _type As String
#End Region

#Region "外部見えプロパティ設定"
#Disable Warning BC42301 
   ''' <summary>検索結果カウント</summary>
   Public WriteOnly Property Count110 As Int32
      Set(ByVal ResultCount As Int32)
         ' The expected row count sets both the progress bar maximum and the point where ShowGrid
         ' stops reading rows.
         _count = ResultCount
      End Set
   End Property
   ''' <summary>読み込みに使用するSQL文</summary>
   Public WriteOnly Property SQL110 As String
      Set(ByVal ReadSQL As String)
         ' ShowGrid runs this text unchanged as the command, so it must be set before the form is
         ' shown.
         _sql = ReadSQL
      End Set
   End Property
   ''' <summary>現在表示しているテーブル名</summary>
   Public WriteOnly Property Table110 As String
      Set(ByVal ReadTable As String)
         ' The table name is copied to lblTable only after a successful load, and the save file
         ' name is built from it.
         _table = ReadTable
      End Set
   End Property
	Public WriteOnly Property Type() As String
		Set(ByVal WindowType As String)
			' Form_Load uses this value to build the title and type labels, so it must be assigned
			' before Load fires.
			_type = WindowType
		End Set
	End Property
#Enable Warning BC42301 
#End Region

#Region "自分で定義（イベント）"
	''' <summary>
   ''' 終了処理
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
		Me.Close()
   End Sub
   ''' <summary>
   ''' 保存処理
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
      ' For example, a lblTable text of "users" gives the suggested file name "users.xls".
      Dim SheetNm As String = Me.lblTable.Text & ".xls"
      CEx.ExcelSave(Me, SheetNm, Me.SaveFileDlg, _dt)
	End Sub
   ''' <summary>
   ''' 終了処理(ドリルダウンしないため、強制的に終了中とする)
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      'タイトルを処理中へ
      Me.Text = "テーブル表示・保存...終了中"
      '終了処理中はコントロールをディセーブルへ
      Me.Enabled = False
      '終了前にグリッドのデータソースから切り離し
      grdView.DataSource = Nothing
      'テーブルを解放
      If Not (_dt Is Nothing) Then
         ' The table is cleared only after the grid's data source is set to Nothing, so the grid
         ' no longer refers to the rows being removed.
         _dt.Clear()
         _dt = Nothing
      End If
      'この時点でコントロールをイネーブルにしとく
      Me.Enabled = True
   End Sub
   ''' <summary>
	''' 起動処理
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      'ウインドウの状態を最大へ
      Me.WindowState = FormWindowState.Maximized
		'フィールド数
		Me.lblField.Text = String.Empty
		'レコード数
		Me.lblRecord.Text = String.Empty
      '現在表示しているテーブル名
      Me.lblTable.Text = String.Empty
		'タイトル
      Me.lblTitle.Text = "【 " & _type & "表示・保存 】"
		'テーブル名
		Me.lblType.Text = _type & "名："
   End Sub

   ''' <summary>
   ''' 移動処理
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
      'タイトル位置
      Me.lblTitle.Left = (Me.ClientRectangle.Width - Me.lblTitle.Width) \ 2
   End Sub
   ''' <summary>
   ''' テーブル表示
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
	Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		'タイトルを表示中とする
		Me.Text = _type & "表示・保存..." & _type & "読取り中"
		'接続文字列
      _cnst = My.Settings.CnSt
      ' The load runs in Shown rather than Load so the form is already visible before the wait
      ' dialog opens.
      ShowGrid()
		'終了中宣言文を解除
		Me.Text = _type & "表示・保存"
      '保存ボタンにフォーカスを移す
      Me.btnSave.Focus()
   End Sub
#End Region

#Region "自分で定義（サブ処理）"
   ''' <summary>
   ''' メンバーを表示する
   ''' </summary>
   Private Sub ShowGrid()
      'ループ用変数
      Dim i As Integer
      '読み込みを中断したかどうか
      Dim bAborted As Boolean = False
      '読み込んだフィールド数
      Dim iFld As Integer = 0
      '読み込んだレコード数
      Dim iRec As Integer = 0
      '待機ダイアログを定義
      Dim wd As FWaitDialog = New FWaitDialog
      '読み込み中の行位置
      Dim iRow As Integer
      ' This holds the text of the column-error message shown when a column cannot be created.
      Dim strMsg As String
      '例外定義
      Try
         With wd
            .Text = "読取り中・・・"
            ' Making this form the owner keeps the wait dialog above it while the form is
            ' disabled.
            .Owner = Me
            '表示するメッセージ
            .MainMsg = "進行状況を表示しています……"
            '進行状況の上限値
            .ProgressMax = _count
            '進行状況の下限値
            .ProgressMin = 0
            '進行状況を更新する際の増分
            .ProgressStep = Convert.ToInt32(_count * 0.05)
            '進行状況バーの現在値
            .ProgressValue = 0
         End With
			'接続文字列
         Using cn As New MySqlConnection(_cnst)
            cn.Open()
            'コマンドオブジェクトを生成
            Using cm As New MySqlCommand(_sql, cn)
               'データセットを作成
               Using reader As MySqlDataReader = cm.ExecuteReader()
                  '情報が返された
                  If reader.HasRows = True Then
                     ' The form stays disabled while rows are read, and each exit path below
                     ' enables it again.
                     Me.Enabled = False
                     'データテーブル 存在しなければNothing ＝＞ヌルに
                     _dt = New DataTable
                     'フィールド数取得
                     iFld = reader.FieldCount
                     '待機メッセージ画面を表示
                     wd.Show()
                     iRow = 0
                     ' Column creation has its own handler so the message can name the failing
                     ' column, shown 1-based (index 2 is reported as column 3).
                     Try
                        '------------------------------------------------------------------------
                        ' 列作成　作成した列に項目名を設定し、ヘッダー名を取得した値とする
                        '------------------------------------------------------------------------
                        For i = 0 To iFld - 1
                           'データテーブルに列を追加
                           _dt.Columns.Add()
                           ' Columns are added with no type and take the reader's field names.
                           ' Each value is stored as its ToString text.
                           _dt.Columns(i).ColumnName = reader.GetName(i)
                        Next
                     Catch excI As Exception
                        'プログレス終了
                        wd.Close()
                        Dim disp As Integer = i + 1
							   strMsg = disp.ToString & " 番目の列に問題があるので表示できません。"
							   '例外処理
							   CC.ShowMsg(strMsg, "EXC")
							   Me.btnSave.Enabled = False
							   '終了中でないなら、コントロールをイネーブルにする
							   Me.Enabled = True
                        Exit Sub
                     End Try
                     ' If the query returns no rows, no table is built, and the field and record
                     ' counts stay at zero.
                     While reader.Read = True
                        'データテーブルに行を追加
                        _dt.Rows.Add()
                        '各行を処理
                        For iCol As Integer = 0 To iFld - 1
                           'リーダの行がNullでない時実行
                           If IsDBNull(reader.Item(iCol)) = False Then
                              '文字列に変換してカラム値をデータテーブルに
                              _dt.Rows(iRow)(iCol) = reader.Item(iCol).ToString()
                           End If
                        Next
                        '行インクリメント処理
                        iRow += 1
                        'ループ脱出処理
                        If iRow > _count - 1 Then
                           ' Reading stops once _count rows are loaded. For example, with
                           ' _count=100 the loop exits after the 100th row, even if the reader has
                           ' more.
                           Exit While
                        ElseIf wd.IsAborting Then
                           ' The abort flag is only acted on after the reader and connection are
                           ' disposed, below.
                           bAborted = True
                           Exit While
                        Else
                           'バー更新前の処理
                           '  初回・50件ごとにサブメッセージを更新
                           If iRow Mod 50 = 1 Then
                              'マーキーラベルに更新を通知
                              wd.SubMsg = "50件ごとに表示を更新しています……：" & (Convert.ToInt32(iRow / 50) + 1).ToString
                           End If
                           'バー更新処理必須ならば、開始メッセージ
                           wd.ProgressMsg = Convert.ToInt32(iRow * 100 / _count).ToString & "%　" & "（" & iRow.ToString & " / " & _count.ToString & " 件）"
                           'バー更新処理必須ならば、バー更新
                           Application.DoEvents()
                           'プログレス更新
                           If 20 < _count Then
                              ' The bar steps only when _count is above 20. For example, with
                              ' _count=200 the step size is 10, so PerformStep runs at rows 1, 11,
                              ' 21 and so on. Without this guard, a small count gives a step size
                              ' of 0 and Mod would divide by zero.
                              If iRow Mod Convert.ToInt32(_count * 0.05) = 1 Then wd.PerformStep()
                           End If
                        End If
                     End While
                     '全レコード読み込み完了（中断処理をした場合かもしれないけど）
                     iRec = iRow
                  End If
               End Using
            End Using
            cn.Close()
         End Using
			'中断処理の時処理から抜ける
         If bAborted = True Then
            ' After an abort the grid is left unbound and saving stays disabled, so a partial
            ' table is never exported.
            wd.Close()
				Me.btnSave.Enabled = False
				'終了中でないなら、コントロールをイネーブルにする
				Me.Enabled = True
            Exit Sub
         End If
			'プログレスバーの更新
         With wd
            ' From here on, IsAborting is no longer checked, so the dialog only shows that the
            ' display is being prepared.
            .Text = "読取り処理完了中・・・"
            .MainMsg = "表示の準備をしています　　　　　　　　"
            .SubMsg = "．．．このまましばらくお待ちください"
            .ProgressMsg = String.Empty
            .DisableButton()
            .PerformStep()
            Application.DoEvents()
         End With
         ' The form is enabled again before binding, so the grid and buttons respond once the data
         ' appears.
         Me.Enabled = True
         '読込み済みデータベースを表示し、リフレッシュ
			Me.grdView.DataSource = _dt
         '読込み終了を通知
			wd.Close()
         '読み込まれたフィールド数
			Me.lblField.Text = "フィールド数：" & iFld.ToString
         '読み込まれたレコード数
         Me.lblRecord.Text = "レコード数：" & iRec.ToString
         '現在表示しているテーブル名
         Me.lblTable.Text = _table
			'制御をデータグリッドへ移す
			Me.Activate()
			'グリッドのプロパティを設定
			CC.SetGridProperty(Me.grdView)
         '列幅をセルの内容に合わせる
         Me.grdView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
         '選択されているデータ行を解除
         Me.grdView.ClearSelection()
         '保存処理を許可へ
         btnSave.Enabled = True
      Catch ex As Exception
         ' Closing the dialog has its own handler so a failure there cannot hide the original
         ' exception message shown next.
         Try
            wd.Close()
         Catch ex2 As Exception
         End Try
			'例外処理
			CC.ShowMsg(ex.Message, "EXC")
			' Any database or read error leaves saving disabled, so no partly built table can be
			' exported.
			Me.btnSave.Enabled = False
			'終了中でないなら、コントロールをイネーブルにする
			Me.Enabled = True
			Exit Sub
      End Try
	End Sub

#End Region
End Class
