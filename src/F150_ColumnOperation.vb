' Lists the database tables in a list box and shows the chosen table's columns, read with SHOW
' COLUMNS, in a grid, from which columns can be added, altered, dropped or exported and a primary
' key set. Choosing a table calls ShowGrid, which rebuilds _dtnew through GetFixedDataTable and
' binds it to the grid. Each dialog button hands _dtnew and the table name to a dialog and reloads
' the grid only when it returns OK. Grid clicks track the selected row in _gridSI, and
' EnableBtnAdd switches between Add alone and Alter/Delete together. _eventLbx keeps the list
' handler idle while the list is being filled.
Option Explicit On
Option Strict On

Imports MySql.Data.MySqlClient

Public Class F150_ColumnOperation

#Region "定数／変数／プロパティ"
    ''' <summary>接続文字列</summary>
    Private _cnst As String = My.Settings.CnSt

    ''' <summary>リストボックス変更イベント</summary>
    Private _eventLbx As Boolean = True

    ''' <summary>グリッド選択インデックス</summary>
    Private _gridSI As Integer = -1

    ''' <summary>現在のカラム情報</summary>
    Private _dtnew As DataTable

    ''' <summary>カラムフィールド名（表示用）</summary>
    Private Const CLM_DEF As String = "Default"

    ''' <summary>カラムフィールド名（表示用）</summary>
    Private Const CLM_EXT As String = "Extra"

    ''' <summary>カラムフィールド名（表示用）</summary>
    Private Const CLM_FLD As String = "Field"

    ''' <summary>カラムフィールド名（テスト用）</summary>
    Private Const CLM_FLDM As String = "FieldMod"

    ''' <summary>カラムフィールド名（表示用）</summary>
    Private Const CLM_KEY As String = "Key"

    ''' <summary>カラムフィールド名（表示用）</summary>
    Private Const CLM_NO As String = "No"

    ''' <summary>カラムフィールド名（表示用）</summary>
    Private Const CLM_NUL As String = "Null"

    ''' <summary>カラムフィールド名（表示用）</summary>
    Private Const CLM_TYP As String = "Type"
#End Region

#Region "ボタンイベント"
    ''' <summary>追加・変更・削除ボタンの実行可否を制御する</summary>
    Private Sub EnableBtnAdd(ByVal venable As Boolean)
        ' True enables only Add, which fits having no row selected; False enables Alter and Delete
        ' and disables Add, so the two groups are never on at the same time.
        btnAdd.Enabled = venable
        btnAlter.Enabled = Not venable
        btnDelete.Enabled = Not venable
    End Sub

    ''' <summary>追加ボタンクリックイベント制御</summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles btnAdd.Click
        Using F As New F151_AddColumn
            F.ClmDataTable = _dtnew
            Dim tblname As String = lbxTable.SelectedItem.ToString
            F.TableName = tblname
            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                ShowGrid(tblname)
            End If
        End Using
        btnAdd.Focus()
    End Sub

    ''' <summary>変更ボタンクリックイベント制御</summary>
    Private Sub btnAlter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles btnAlter.Click
        ' Reads the selected row before the dialog opens; a row is selected whenever Alter is
        ' enabled, because EnableBtnAdd(False) is only reached with a selection.
        Dim SI As Integer = grdView.SelectedRows(0).Index
        Using F As New F152_AlterColumn
            F.ClmDataTable = _dtnew

            'カラム更新（テーブル名とカラム名が必要）
            Dim tblname As String = lbxTable.SelectedItem.ToString
            F.TableName = tblname
            F.ColumnName = grdView.SelectedRows(0).Cells(CLM_FLD).Value.ToString
            F.SelectedIndex = SI
            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                ShowGrid(tblname)
                ' ShowGrid rebinds the grid and clears its selection, so the same row index is
                ' selected again, remembered as clicked, and scrolled into view.
                grdView.Rows(SI).Selected = True
                _gridSI = SI
                grdView.FirstDisplayedScrollingRowIndex = SI
                EnableBtnAdd(False)
            End If
        End Using
        grdView.Focus()
    End Sub

    ''' <summary>削除ボタンクリックイベント制御</summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles btnDelete.Click
        'クエリ文作成【カラム削除】
        'ALTER TABLE t1 DROP COLUMN b;
        Dim tblname As String = lbxTable.SelectedItem.ToString
        Dim columnname As String = grdView.SelectedRows(0).Cells(CLM_FLD).Value.ToString

        'メッセージ表示
        Dim msg As String = "[" & columnname & "]カラムを削除します。"
        ' The drop goes ahead only when this call returns False; otherwise nothing reaches the
        ' server.
        If CC.MsgCanceled(msg) Then Exit Sub

        Dim query As String = "ALTER TABLE " & QuoteIdentifier(tblname) & _
         " DROP COLUMN " & QuoteIdentifier(columnname)

        '削除成功
        Dim dropped As Boolean = False

        Using cn As New MySqlConnection(_cnst)
            Using cm As New MySqlCommand(query, cn)
                Try
                    cn.Open()
                    ' The server answers DROP COLUMN with 0 rows affected, so success is that the
                    ' command did not throw; a failed drop neither refreshes the grid nor shows OK.
                    cm.ExecuteNonQuery()
                    dropped = True
                Catch ex As Exception
                    CC.ShowMsg(ex.Message)
                End Try
            End Using
            cn.Close()
        End Using

        If dropped Then
            '再表示
            ShowGrid(tblname)
            CC.ShowMsg("OK", "INF")
        End If
    End Sub

    ''' <summary>Excel出力ボタンクリックイベント制御</summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles btnExcel.Click
        Dim tbl As String = lbxTable.SelectedItem.ToString
        Using save As New SaveFileDialog
            ' The exported table is _dtnew, so it includes the added No and FieldMod columns
            ' alongside the SHOW COLUMNS data.
            CEx.ExcelSave(Me, tbl, save, _dtnew)
        End Using
    End Sub

    ''' <summary>主キー設定ボタンクリックイベント制御</summary>
    Private Sub btnSetPK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles btnSetPK.Click
        Using F As New F153_PrimaryKey
            F.ClmDataTable = _dtnew
            Dim tblname As String = lbxTable.SelectedItem.ToString
            F.TableName = tblname
            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                ShowGrid(tblname)
            End If
        End Using
    End Sub
#End Region

#Region "フォームイベント"
    ''' <summary>フォームイベント(Close)</summary>
    Private Sub Form_Closing(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing
        'メニュー表示
        F050_Menu.Show()
    End Sub

    ''' <summary>フォームイベント(Load)</summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles Me.Load
        CC.SetForm(Me)
        ' Called after the form setup call so the list box and buttons start from the form's
        ' prepared state.
        InitializeForm()
    End Sub
#End Region

#Region "グリッドイベント"
    Private Sub grdView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdView.CellClick
        'ヘッダ行なら処理をしない
        If e.RowIndex < 0 Then Exit Sub

        ' A second click on the same row deselects it. For example, clicking row 2 sets _gridSI to
        ' 2 and enables Alter/Delete; clicking row 2 again clears the selection, resets _gridSI to
        ' -1 and re-enables Add; clicking row 5 then sets _gridSI to 5.
        If 0 < grdView.SelectedRows.Count Then
            Dim SI As Integer = grdView.SelectedRows(0).Index
            If SI = _gridSI Then
                grdView.ClearSelection()
                _gridSI = -1
                EnableBtnAdd(True)
            Else
                _gridSI = SI
                EnableBtnAdd(False)
            End If
        Else
            EnableBtnAdd(True)
        End If
    End Sub
#End Region

#Region "リストボックスイベント"
    ''' <summary>選択リストボックスインデックス変更時制御</summary>
    Private Sub lbxTable_SIChanged(sender As Object, e As System.EventArgs) _
     Handles lbxTable.SelectedIndexChanged
        ' False only while FillLbxTable adds items, so filling the list never triggers a grid
        ' load.
        If Not _eventLbx Then Exit Sub

        'グリッドを一回クリアする
        grdView.DataSource = Nothing

        Dim SI As Integer = lbxTable.SelectedIndex

        ' With no table chosen, there is nothing to edit or export.
        If SI < 0 Then
            '非表示・選択なし
            btnAdd.Enabled = False
            btnAlter.Enabled = False
            btnDelete.Enabled = False
            btnExcel.Enabled = False
        Else
            ShowGrid(lbxTable.SelectedItem.ToString)
        End If
    End Sub
#End Region

#Region "メソッド"
    ''' <summary>選択リストボックスにテーブルリストをセットする</summary>
    Private Sub FillLbxTable()
        Dim lst As List(Of String) = CC.GetTableList
        ' An empty table list adds nothing and leaves the flag and selection untouched.
        If 0 < lst.Count Then
            _eventLbx = False
            For i As Integer = 0 To lst.Count - 1
                lbxTable.Items.Add(lst(i))
            Next
            _eventLbx = True
            ' Set after the flag is restored, so any change event it raises takes the SI < 0
            ' branch and leaves the buttons off.
            lbxTable.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>フォームの初期化メソッド（フォームロードで動作）</summary>
    Private Sub InitializeForm()

        'リストボックス
        FillLbxTable()

        '一応すべて無効
        btnAdd.Enabled = False
        ' Everything stays off until a table is chosen; ShowGrid then enables Excel, primary key
        ' and Add.
        btnAlter.Enabled = False
        btnDelete.Enabled = False
        btnExcel.Enabled = False
        btnSetPK.Enabled = False
    End Sub

    ''' <summary>書式とテスト用カラムを追加した固定のデーターテーブルを返す</summary>
    Private Function GetFixedDataTable(ByVal vdt As DataTable) As DataTable
        ' Builds an untyped copy: No first, then the source columns in their order, then FieldMod.
        ' Because the columns are added without a type, they hold strings. For example, the six
        ' SHOW COLUMNS fields (Field, Type, Null, Key, Default, Extra) give eight columns, and the
        ' first source row with Field "id" becomes No "1", then "id" in position 1.
        Dim cnt As Integer
        Dim ret As New DataTable
        'No
        ret.Columns.Add(CLM_NO)

        'フィールド～他
        cnt = vdt.Columns.Count
        For i As Integer = 0 To cnt - 1
            ret.Columns.Add(vdt.Columns(i).ColumnName)
        Next

        'FieldMod
        ret.Columns.Add(CLM_FLDM)

        For i As Integer = 0 To vdt.Rows.Count - 1
            ret.Rows.Add()
            Dim dr As DataRow = ret.Rows(ret.Rows.Count - 1)

            'No
            dr(0) = i + 1

            'フィールド～他
            For j As Integer = 0 To cnt - 1
                ' Source column j is shifted to j + 1 because position 0 holds No.
                dr(j + 1) = vdt.Rows(i)(j)
            Next

            'FieldMod
            dr(CLM_FLDM) = CC.ToCpWord(vdt.Rows(i)(CLM_FLD).ToString)
        Next

        Return ret
    End Function

    '-------------------
    '以下各々カスタマイズ箇所
    '-------------------
    ''' <summary>カラムデータをグリッドに表示する</summary>
    ''' <remarks>
    ''' グリッドの書式設定は各々カスタマイズ
    ''' </remarks>
    Private Sub ShowGrid(ByVal tablename As String)

        'グリッドを一回クリアする
        grdView.DataSource = Nothing

        ' The table name comes from the list box, which FillLbxTable fills with CC.GetTableList.
        Dim squery As String = "SHOW COLUMNS FROM " & QuoteIdentifier(tablename)
        Using cn As New MySqlConnection(_cnst)
            Using da As New MySqlDataAdapter(squery, cn)
                Dim dt As New DataTable

                da.Fill(dt)

                '書式とテスト用カラムを追加したデーターテーブルを作成する
                _dtnew = GetFixedDataTable(dt)
                ' Only the source table is disposed; _dtnew holds its own copied values and stays
                ' bound to the grid.
                dt.Dispose()

                ' Binding generates the grid columns from _dtnew, so the FieldMod column exists
                ' only after this line and can be hidden below.
                grdView.DataSource = _dtnew

                'テスト用カラムを非表示にする
                grdView.Columns(CLM_FLDM).Visible = False

                'カラムを列幅を自動設定する。
                grdView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

                'グリッドの汎用書式設定
                CC.SetGridProperty(grdView)

                ' Starts with no row selected, which matches EnableBtnAdd(True) below, so no row
                ' is remembered as clicked either.
                grdView.ClearSelection()
                _gridSI = -1

                ' Enabled only here, after a successful load, because both the export and the
                ' primary-key dialog work on _dtnew.
                btnExcel.Enabled = True
                btnSetPK.Enabled = True
                EnableBtnAdd(True)
            End Using
        End Using
    End Sub
#End Region

End Class
