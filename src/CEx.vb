Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

''' <summary>
''' Excelファイル関連の共通処理
''' </summary>
Public Class CEx
  ''' <summary>
  ''' DataTable {dt} を、ファイル保存ダイアログで選んだExcelファイル(.xls)に1シートで保存する
  ''' </summary>
  ''' <remarks>1行目は列名、以降は各行の値を文字列で書く（DBNullは空セル）</remarks>
  Public Shared Sub ExcelSave(ByVal owner As Form, ByVal name As String, ByVal dlg As SaveFileDialog, ByVal dt As DataTable)
    With dlg
      .Filter = FLT_EX0
      .FileName = name
      ' The last folder saved to is offered again when it still exists.
      If Directory.Exists(My.Settings.CExSaveFolder) Then .InitialDirectory = My.Settings.CExSaveFolder
      If .ShowDialog(owner) <> DialogResult.OK Then Exit Sub
    End With
    Try
      Dim wb As New HSSFWorkbook
      'シート名はファイル名（拡張子なし）
      Dim sheetName As String = WorkbookUtil.CreateSafeSheetName(Path.GetFileNameWithoutExtension(dlg.FileName))
      Dim sh As ISheet = wb.CreateSheet(sheetName)
      '見出し行
      Dim hdr As IRow = sh.CreateRow(0)
      For iCol As Integer = 0 To dt.Columns.Count - 1
        hdr.CreateCell(iCol).SetCellValue(dt.Columns(iCol).ColumnName)
      Next
      'データ行
      For iRow As Integer = 0 To dt.Rows.Count - 1
        Dim xr As IRow = sh.CreateRow(iRow + 1)
        For iCol As Integer = 0 To dt.Columns.Count - 1
          ' A DBNull value gets no cell, so it stays blank.
          If Not IsDBNull(dt.Rows(iRow)(iCol)) Then xr.CreateCell(iCol).SetCellValue(dt.Rows(iRow)(iCol).ToString)
        Next
      Next
      Using fs As New FileStream(dlg.FileName, FileMode.Create)
        wb.Write(fs)
      End Using
      '保存先フォルダを記憶
      My.Settings.CExSaveFolder = Path.GetDirectoryName(dlg.FileName)
      My.Settings.Save()
      CC.ShowMsg("OK", "INF")
    Catch ex As Exception
      CC.ShowMsg(ex.Message)
    End Try
  End Sub
End Class
