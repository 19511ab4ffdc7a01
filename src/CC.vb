' Shared helpers for a Windows Forms tool that works against a MySQL server through MySql.Data.
' The list methods open their own short-lived connection and return database, table, view or
' column names, and the schema-level ones read My.Settings.CnSt and F000DbName, so those settings
' must be filled before they are called. The validators check a column name, size and default
' value typed by the user against MySQL type limits, and IsColumnSizeOk hands float, double and
' decimal sizes to IsProperFloat and IsProperDecimal, which rely on IsDigit. Failures are reported
' through ShowMsg, and the shared fields at the end hold state that forms read and write.
Imports System.IO
Imports System.Text.RegularExpressions
Imports MySql.Data
Imports MySql.Data.MySqlClient

Public Class CC
  ''' <summary>
  ''' File dialog filter strings: the 0 variants accept only the older .mdb and .xls formats, and
  ''' the 7 variants also accept .accdb and any .xls* file.
  ''' </summary>
  Public Const FLT_AC0 As String = "Accessファイル (*.mdb)|*.mdb"
  Public Const FLT_AC7 As String = "Accessファイル (*.accdb;*.mdb)|*.accdb;*.mdb"
  Public Const FLT_EX0 As String = "Excelファイル (*.xls)|*.xls"
  Public Const FLT_EX7 As String = "Excelファイル (*.xls*)|*.xls*"
  ''' <summary>
  ''' Connection string prefixes that end with "Data Source=", so a file path is appended directly;
  ''' the 0 variants use the Jet provider, and the 7 variants use ACE.
  ''' </summary>
  Public Const CNST_AC0 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Password=;Data Source="
  Public Const CNST_AC7 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=;Data Source="
  Public Const CNST_EX0 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Extended Properties=Excel 8.0;Data Source="
  Public Const CNST_EX7 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Extended Properties=Excel 12.0;Data Source="

  Public Const TYP_BIG As String = "bigint"
  Public Const TYP_BIT As String = "bit"
  Public Const TYP_CHR As String = "char"
  Public Const TYP_DAT As String = "date"
  Public Const TYP_DBL As String = "double"
  Public Const TYP_DEC As String = "decimal"
  Public Const TYP_DTM As String = "datetime"
  Public Const TYP_FLT As String = "float"
  Public Const TYP_INT As String = "int"
  Public Const TYP_LTX As String = "longtext"
  Public Const TYP_MIN As String = "mediumint"
  Public Const TYP_MTX As String = "mediumtext"
  Public Const TYP_SIN As String = "smallint"
  Public Const TYP_TIM As String = "time"
  Public Const TYP_TIN As String = "tinyint"
  Public Const TYP_TST As String = "timestamp"
  Public Const TYP_TTX As String = "tinytext"
  Public Const TYP_TXT As String = "text"
  Public Const TYP_VCH As String = "varchar"
  ''' <summary>
  ''' Ordered alphabetically by type name, not by constant name, so datetime comes before decimal
  ''' and text before time.
  ''' </summary>
  Public Shared ReadOnly TYPCOL() As String = {TYP_BIG, TYP_BIT, TYP_CHR, TYP_DAT, TYP_DTM, TYP_DEC, TYP_DBL,
                        TYP_FLT, TYP_INT, TYP_LTX, TYP_MIN, TYP_MTX, TYP_SIN, TYP_TXT, TYP_TIM, TYP_TST,
                        TYP_TIN, TYP_TTX, TYP_VCH}
  ''' <summary>
  ''' Field, Type, Null, Key, Default and Extra match the column headers of MySQL's SHOW COLUMNS
  ''' output; FieldMod is not one of them.
  ''' </summary>
  Public Const CLM_DEF As String = "Default"
  Public Const CLM_EXT As String = "Extra"
  Public Const CLM_FLD As String = "Field"
  Public Const CLM_FLDM As String = "FieldMod"
  Public Const CLM_KEY As String = "Key"
  Public Const CLM_NUL As String = "Null"
  Public Const CLM_TYP As String = "Type"
  ''' <summary>
  ''' Separates precision and scale in a size string such as "10,2".
  ''' </summary>
  Public Const DLMT As Char = ","c
  Public Const TEMP_TABLE As String = "TF120"
  ''' <summary>
  ''' Shown by IsColumnSizeOk when IsProperFloat or IsProperDecimal rejects a size.
  ''' </summary>
  Public Const ERR_MSG_DBL As String = "double型の[Size]は、p,q の形で表示してください。" + vbCrLf +
                        "　　p ： qより大きい整数" + vbCrLf +
                        "　　q ： 0以上の整数"
  Public Const ERR_MSG_DEC As String = "decimal型の[Size]は、M,D の形で表示してください。" + vbCrLf +
                        "　　M ： 1～65の整数" + vbCrLf +
                        "　　D ： 0～30の整数で、Mより小さい値"
  Public Const ERR_MSG_FLT As String = "float型の[Size]は、p,q の形で表示してください。" + vbCrLf +
                        "　　p ： qより大きい整数" + vbCrLf +
                        "　　q ： 0以上の整数"

  ''' <summary>
  ''' The connection names no database, so every schema on the server is read. Exceptions from
  ''' opening or querying are not caught here and reach the caller. The remaining names keep the
  ''' order the server returned.
  ''' </summary>
  Public Shared Function GetDbList(ByVal server As String, ByVal user As String, ByVal pw As String) As List(Of String)
    Dim strList As New List(Of String)
    Dim baseList As List(Of String) = GetBaseList()
    Dim cnSt As String = (New MySqlConnectionStringBuilder With {.Server = server, .UserID = user, .Password = pw}).ConnectionString
    Using cn As New MySqlConnection(cnSt)
      Dim st As String = "SELECT SCHEMA_NAME FROM information_schema.SCHEMATA"
      Using da As New MySqlDataAdapter(st, cn)
        Dim dt As New DataTable
        da.Fill(dt)
        If 0 < dt.Rows.Count Then
          For i As Integer = 0 To dt.Rows.Count - 1
            Dim schemaName As String = dt.Rows(i).Item(0).ToString
            ' GetBaseList holds lowercase names, so lowering the schema name makes the exclusion
            ' case-insensitive, and "MySQL" is dropped as well.
            If Not baseList.Contains(schemaName.ToLower) Then strList.Add(schemaName)
          Next
        End If
      End Using
    End Using
    Return strList
  End Function

  Public Shared Function GetDbList(ByVal server As String, ByVal pw As String) As List(Of String)
    ' The two-argument overload always logs in as root.
    Return GetDbList(server, "root", pw)
  End Function
  ''' <summary>
  ''' テーブル内のフィールド名のリスト(List of String)を返す
  ''' </summary>
  Public Shared Function GetFieldList(ByVal vtable As String) As List(Of String)

    Dim lstString As New List(Of String)
    Dim cnst As String = My.Settings.CnSt
    Using cn As New MySqlConnection(cnst)
      ' Only the connection's own database is searched, so same-named tables elsewhere are left out.
      Dim st As String = "SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @tbl"
      Try
        Using da As New MySqlDataAdapter(st, cn)
          ' The table name is sent as a parameter value, so any characters in vtable reach the
          ' server as data, not as SQL.
          da.SelectCommand.Parameters.AddWithValue("@tbl", vtable)
          Dim dt As New DataTable
          da.Fill(dt)
          For Each row As DataRow In dt.Rows
            lstString.Add(row.Item("COLUMN_NAME").ToString)
          Next
        End Using
      Catch ex As Exception
        ' A failure is shown, and yields an empty list.
        ShowMsg(ex.Message, "EXC")
        lstString.Clear()
      End Try
    End Using
    Return lstString
  End Function
  ''' <summary>
  ''' テーブルの一覧(List of String)を返す
  ''' </summary>
  Public Shared Function GetTableList() As List(Of String)
    Dim lstString As New List(Of String)
    Dim cnst As String = My.Settings.CnSt
    Using cn As New MySqlConnection(cnst)
      ' Doubling backticks keeps the configured name a single quoted identifier, so "a`b" becomes
      ' `a``b`. Unlike GetFieldList, errors here are not caught.
      Dim st As String = "SHOW TABLE STATUS FROM `" + My.Settings.F000DbName.Replace("`", "``") + "`"
      Using da As New MySqlDataAdapter(st, cn)
        Dim dt As New DataTable
        da.Fill(dt)
        For Each row As DataRow In dt.Rows
          ' DataTable column lookup is case-insensitive, so "NAME" and "COMMENT" find the Name and
          ' Comment columns of SHOW TABLE STATUS.
          Dim sName As String = row.Item("NAME").ToString
          Dim sComment As String = row.Item("COMMENT").ToString
          Dim sComUp As String = sComment.ToUpper
          ' MySQL reports exactly "VIEW" in the Comment of views here; a table's own comment may
          ' contain "view" and the table is still listed.
          If sComUp <> "VIEW" Then lstString.Add(sName)
        Next
      End Using
    End Using
    Return lstString
  End Function
  ''' <summary>
  ''' ビューの一覧(List of String)を返す
  ''' </summary>
  Public Shared Function GetViewList() As List(Of String)
    Dim lstString As New List(Of String)
    Dim cnst As String = My.Settings.CnSt
    Using cn As New MySqlConnection(cnst)
      ' SHOW FULL TABLES returns two columns, the name and Table_type. The WHERE clause already
      ' keeps only views, so the Contains check below passes every row that arrives.
      Dim st As String = "SHOW FULL TABLES IN `" + My.Settings.F000DbName.Replace("`", "``") + "` WHERE TABLE_TYPE LIKE 'VIEW'"
      Using da As New MySqlDataAdapter(st, cn)
        Dim dt As New DataTable
        da.Fill(dt)
        For Each row As DataRow In dt.Rows
          Dim sName As String = row.Item(0).ToString
          Dim sType As String = row.Item(1).ToString
          Dim sTypeUp As String = sType.ToUpper
          If sTypeUp.Contains("VIEW") Then lstString.Add(sName)
        Next
      End Using
    End Using
    Return lstString
  End Function
  ''' <summary>
  ''' フィールド名称の入力OKかを返す
  ''' </summary>
  Public Shared Function IsColumnNameOK(ByVal clmname As String) As Boolean
    ' Half-width and full-width spaces, parentheses, apostrophes and periods are rejected first,
    ' then any character the platform forbids in file names. For example, "price(yen)" fails and
    ' "unit_price" passes. An empty name returns True.
    Dim bRtn As Boolean = True
    If clmname.Contains(" ") Then
      bRtn = False
    ElseIf clmname.Contains("　") Then
      bRtn = False
    ElseIf clmname.Contains("(") Then
      bRtn = False
    ElseIf clmname.Contains(")") Then
      bRtn = False
    ElseIf clmname.Contains("'") Then
      bRtn = False
    ElseIf clmname.Contains(".") Then
      bRtn = False
    Else
      Dim invalidChars() As Char = Path.GetInvalidFileNameChars
      For Each cr As Char In invalidChars
        If clmname.Contains(cr) Then
          bRtn = False
          Exit For
        End If
      Next
    End If
    Return bRtn
  End Function
  ''' <summary>
  ''' 文字列{vsize}が、{vtype}の条件を満たしているかを返す
  ''' </summary>
  Public Shared Function IsColumnSizeOk(ByVal vtype As String, ByVal vsize As String) As Boolean
    Dim bRtn As Boolean
    Dim sData As String = vsize
    ' An empty size means no size is given, so it is accepted without a message.
    If sData.Length = 0 Then Return True
    Select Case vtype
      ' Length limits are 1–255 for char and 1–65535 for varchar. For example, char "300" fails
      ' and shows the message with "1～255".
      Case TYP_CHR, TYP_VCH
        Dim maxVal As Integer
        If vtype = TYP_CHR Then
          maxVal = 255
        Else
          maxVal = 65535
        End If
        Dim iSize As Integer = 0
        ' TryParse fails for text and for numbers beyond Integer range, and both cases get the
        ' same range message.
        bRtn = Integer.TryParse(sData, iSize)
        If bRtn Then
          If iSize <= 0 Then
            bRtn = False
          ElseIf iSize > maxVal Then
            bRtn = False
          End If
        End If
        If Not bRtn Then
          Dim errmsg As String = "[Size]は 1～" + maxVal.ToString + " の整数で入力してください。"
          ShowMsg(errmsg)
        End If
      Case TYP_DBL
        bRtn = IsProperFloat(sData)
        If Not bRtn Then ShowMsg(ERR_MSG_DBL)
      Case TYP_FLT
        bRtn = IsProperFloat(sData)
        If Not bRtn Then ShowMsg(ERR_MSG_FLT)
      Case TYP_DEC
        bRtn = IsProperDecimal(sData)
        If Not bRtn Then ShowMsg(ERR_MSG_DEC)
      ' Other types accept any size text unchecked.
      Case Else
        bRtn = True
    End Select
    Return bRtn
  End Function
  ''' <summary>
  ''' 文字列{sdef}が、{stype}に代入できるかを返す
  ''' </summary>
  Public Shared Function IsDefaultOK(ByVal stype As String, ByVal sdef As String, ByVal usChecked As Boolean) As Boolean
    ' Each integer type is checked by parsing into a .NET type of the same width, and usChecked
    ' chooses the unsigned one. For example, tinyint "255" passes only as unsigned, and "-128"
    ' passes only as signed. Types with no Case branch, such as char or text, return True. Number
    ' and date parsing follow the current culture.
    Dim rtnBool As Boolean = True

    Select Case stype
      Case TYP_BIT
        ' Any value in the UInt64 range passes, whatever the bit width.
        Dim ulongVal As UInt64
        rtnBool = UInt64.TryParse(sdef, ulongVal)
      Case TYP_TIN
        If usChecked Then
          Dim byteVal As Byte
          rtnBool = Byte.TryParse(sdef, byteVal)
        Else
          Dim sbyteVal As SByte
          rtnBool = SByte.TryParse(sdef, sbyteVal)
        End If
      Case TYP_SIN
        If usChecked Then
          Dim ushortVal As UInt16
          rtnBool = UInt16.TryParse(sdef, ushortVal)
        Else
          Dim shortVal As Int16
          rtnBool = Int16.TryParse(sdef, shortVal)
        End If
      Case TYP_MIN
        If usChecked Then
          Dim uintVal As UInt32
          rtnBool = UInt32.TryParse(sdef, uintVal)
          If rtnBool Then
            ' Mediumint is 24-bit, so no .NET type matches it; the value is parsed into 32 bits
            ' and then bounded to 0–16777215 unsigned or -8388608 to 8388607 signed.
            rtnBool = CLng(uintVal) <= 16777215
          End If
        Else
          Dim intVal As Int32
          rtnBool = Int32.TryParse(sdef, intVal)
          If rtnBool Then
            rtnBool = (-8388608 <= intVal) AndAlso (intVal <= 8388607)
          End If
        End If
      Case TYP_INT
        If usChecked Then
          Dim uintVal As UInt32
          rtnBool = UInt32.TryParse(sdef, uintVal)
        Else
          Dim intVal As Int32
          rtnBool = Int32.TryParse(sdef, intVal)
        End If
      Case TYP_BIG
        If usChecked Then
          Dim ulongVal As UInt64
          rtnBool = UInt64.TryParse(sdef, ulongVal)
        Else
          Dim longVal As Int64
          rtnBool = Int64.TryParse(sdef, longVal)
        End If
      Case TYP_FLT
        ' For unsigned float, double and decimal, the value is parsed first and then a negative
        ' value is rejected, so "-0.5" fails and "0" passes.
        If usChecked Then
          Dim singleVal As Single
          rtnBool = Single.TryParse(sdef, singleVal)
          If rtnBool Then
            rtnBool = 0 <= singleVal
          End If
        Else
          Dim singleVal As Single
          rtnBool = Single.TryParse(sdef, singleVal)
        End If
      Case TYP_DBL
        If usChecked Then
          Dim doubleVal As Double
          rtnBool = Double.TryParse(sdef, doubleVal)
          If rtnBool Then
            rtnBool = 0 <= doubleVal
          End If
        Else
          Dim doubleVal As Double
          rtnBool = Double.TryParse(sdef, doubleVal)
        End If
      Case TYP_DEC
        If usChecked Then
          Dim decVal As Decimal
          rtnBool = Decimal.TryParse(sdef, decVal)
          If rtnBool Then
            rtnBool = 0 <= decVal
          End If
        Else
          Dim decVal As Decimal
          rtnBool = Decimal.TryParse(sdef, decVal)
        End If
      Case TYP_DAT, TYP_DTM
        Dim dtmVal As DateTime
        ' Only the year is bounded, to 1000–9999. A date part with a time part also passes for
        ' date.
        rtnBool = DateTime.TryParse(sdef, dtmVal)
        If rtnBool Then rtnBool = (1000 <= Year(dtmVal)) AndAlso (Year(dtmVal) < 10000)
      Case TYP_TST
        Dim dtmVal As DateTime
        rtnBool = DateTime.TryParse(sdef, dtmVal)
        ' Timestamp allows years 1970–2037, so "2038-01-01" is rejected even though it parses.
        If rtnBool Then rtnBool = (1970 <= Year(dtmVal)) AndAlso (Year(dtmVal) < 2038)
      Case TYP_TIM
        Dim tmspVal As TimeSpan
        rtnBool = TimeSpan.TryParse(sdef, tmspVal)
        ' The bound is on total hours, and the absolute value bounds negative times the same way.
        If rtnBool Then rtnBool = Math.Abs(tmspVal.TotalHours) < 839
    End Select
    ' The current time (current_timestamp() as the server shows it) fits datetime and timestamp.
    If (stype = TYP_DTM OrElse stype = TYP_TST) AndAlso sdef.ToUpper.StartsWith("CURRENT_TIMESTAMP") Then rtnBool = True
    Return rtnBool
  End Function
  ''' <summary>
  ''' 文字列{sizeval}が、float型のサイズに適する形式かを返す
  ''' </summary>
  Public Shared Function IsProperFloat(sizeval As String) As Boolean
    ' One part must be digits and not exactly "0". Two parts must both be digits, with the first
    ' larger than the second. For example, "7" and "7,3" pass, while "3,7", "7,7" and "1,2,3"
    ' fail.
    Dim bOk As Boolean = True
    Dim arrSpl() As String = sizeval.Split(DLMT)
    ' A number too large for Integer is no proper size either.
    Dim p, q As Integer
    If arrSpl.Length = 1 Then
      If Not IsDigit(arrSpl(0).Trim) OrElse arrSpl(0).Trim = "0" Then
        bOk = False
      End If
    ElseIf arrSpl.Length = 2 Then
      If Not IsDigit(arrSpl(0).Trim) OrElse Not IsDigit(arrSpl(1).Trim) Then
        bOk = False
      ElseIf Not Integer.TryParse(arrSpl(0), p) OrElse Not Integer.TryParse(arrSpl(1), q) OrElse p <= q Then
        bOk = False
      End If
    Else
      bOk = False
    End If
    Return bOk
  End Function
  ''' <summary>
  ''' 文字列{sizeval}が、decimal型のサイズに適する形式かを返す
  ''' </summary>
  Public Shared Function IsProperDecimal(sizeval As String) As Boolean
    Dim bOk As Boolean = True
    Dim arrSpl() As String = sizeval.Split(DLMT)
    ' Split always returns at least one element, so index 0 exists even for an empty string.
    Dim str0 As String = arrSpl(0).Trim
    If arrSpl.Length = 1 Then
      If Not IsDigit(str0) Then
        bOk = False
      Else
        Dim iVal As Integer
        ' M must be 1–65. When D is given, it must be 0–30 and below M: "10,2" and "65,30" pass,
        ' while "66" and "5,5" fail, and so does a number too large for Integer.
        If Not Integer.TryParse(str0, iVal) OrElse iVal = 0 OrElse 65 < iVal Then
          bOk = False
        End If
      End If
    ElseIf arrSpl.Length = 2 Then
      Dim str1 As String = arrSpl(1).Trim
      If Not IsDigit(str0) OrElse Not IsDigit(str1) Then
        bOk = False
      Else
        Dim iVal0 As Integer
        ' No check exits early; each check can only clear bOk, so one failure is enough to reject
        ' the size.
        If Not Integer.TryParse(str0, iVal0) OrElse iVal0 = 0 OrElse 65 < iVal0 Then
          bOk = False
        End If
        Dim iVal1 As Integer
        If Not Integer.TryParse(str1, iVal1) OrElse 30 < iVal1 Then
          bOk = False
        ElseIf iVal0 <= iVal1 Then
          bOk = False
        End If
      End If
    Else
      bOk = False
    End If
    Return bOk
  End Function
  ''' <summary>
  ''' パスワードを回避したAccessOPを、起動ディレクトリから削除する
  ''' </summary>
  Public Shared Sub DeleteAccessOP()
    ' The file is deleted from the startup directory. Any delete error is swallowed, so the file
    ' may still exist afterwards.
    If File.Exists(AccessOP) Then
      Try
        System.IO.File.Delete(AccessOP)
      Catch ex As Exception
      End Try
    End If
  End Sub
  ''' <summary>
  ''' MySQLの使用禁止データベースのリストを返す
  ''' </summary>
  Private Shared Function GetBaseList() As List(Of String)
    ' The names are lowercase because GetDbList compares them with lowercased schema names.
    Dim strList As New List(Of String)
    strList.Add("information_schema")
    strList.Add("mysql")
    strList.Add("performance_schema")
    Return strList
  End Function
  ''' <summary>
  ''' ディレクトリの文字列 vdirを、デフォルト書式（右側に区切り文字付き）に整える
  ''' </summary>
  Public Shared Function AdjustDir(ByVal vdir As String) As String
    Dim sTmp As String = vdir
    ' Adds the platform's separator only when it is missing: on Windows "C:\a" becomes "C:\a\",
    ' and "C:\a\" is unchanged.
    If Not sTmp.EndsWith(Path.DirectorySeparatorChar) Then sTmp &= Path.DirectorySeparatorChar
    Return sTmp
  End Function
  ''' <summary>
  ''' vitemの両脇に'をつけて返す
  ''' </summary>
  Public Shared Function Apo(ByVal vitem As String) As String
    ' For example, "abc" becomes 'abc'.
    Dim sTmp As String = "'" + vitem + "'"
    Return sTmp
  End Function
  ''' <summary>識別子をバッククォートで囲む</summary>
  Public Shared Function QuoteIdentifier(ByVal vname As String) As String
    ' The backtick is doubled inside the name, so a`b becomes `a``b`.
    Return "`" & vname.Replace("`", "``") & "`"
  End Function
  ''' <summary>
  ''' ファイルが使用中でないかを返す
  ''' </summary>
  Public Shared Function CanFileMove(ByVal vfilefp As String) As Boolean
    ' The file is moved onto its own path. Any exception, from a locked file or a missing one
    ' alike, makes the result False.
    Dim b As Boolean = True
    Try
      File.Move(vfilefp, vfilefp)
    Catch ex As Exception
      b = False
    End Try
    Return b
  End Function
  ''' <summary>
  ''' DataGridのvfield項目が、特定のvdataに一致する行indexを返す
  ''' </summary>
  ''' <remarks>見つからない場合、indexは-1</remarks>
  Public Shared Function GridRowIndex(ByVal vdgv As DataGridView, ByVal vfield As String, ByVal vdata As String) As Integer
    ' This is a linear scan in which the first match wins and the comparison is case-sensitive. If
    ' the loop finishes without Exit For, indx ends at Rows.Count, which becomes -1. An empty grid
    ' gives -1 at once.
    With vdgv
      Dim indx As Integer = 0
      For indx = 0 To .Rows.Count - 1
        If .Rows(indx).Cells(vfield).Value.ToString = vdata Then Exit For
      Next
      If indx = .Rows.Count Then
        Return -1
      Else
        Return indx
      End If
    End With
  End Function
  ''' <summary>
  ''' 文字列{vnum}が数字。を返す
  ''' </summary>
  Public Shared Function IsDigit(ByVal vnum As String) As Boolean
    ' Matches one or more ASCII digits only, so "", "-1", "1.5" and " 1" all fail.
    Return Regex.IsMatch(vnum, "^[0-9]+$")
  End Function
  ''' <summary>
  ''' vdataが整数かを返す
  ''' </summary>
  Public Shared Function IsInteger(ByVal vdata As String) As Boolean
    ' The value is trimmed and one leading sign is removed before the digit check. For example,
    ' "+5" and "-12" pass, while "-", "--5" and "1.0" fail. There is no range check.
    Dim sTarget As String = vdata.Trim
    If sTarget.Length = 0 Then Return False
    If sTarget.Substring(0, 1) = "-" Or sTarget.Substring(0, 1) = "+" Then
      If sTarget.Length = 1 Then Return False
      sTarget = sTarget.Substring(1)
    End If
    Return IsDigit(sTarget)
  End Function
  ''' <summary>
  ''' OKのみ押下の場合、Cancel処理とするかを返す
  ''' </summary>
  Public Shared Function MsgCanceled(ByVal vmsg As String) As Boolean
    ' Closing the dialog with Esc or the close box also returns Cancel, so it is treated as a
    ' cancel.
    If MessageBox.Show(vmsg, MSG_TTL, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then Return True
    Return False
  End Function
  ''' <summary>
  ''' OKCancel時のデフォルトボタンがCancelの場合、Cancel処理とするかを返す
  ''' </summary>
  Public Shared Function MsgCanceled(ByVal vmsg As String, ByVal vDefCancel As Boolean) As Boolean
    ' When vDefCancel is True, Cancel is the default button, so pressing Enter cancels.
    If vDefCancel Then
      If MessageBox.Show(vmsg, MSG_TTL, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Return True
    Else
      If MessageBox.Show(vmsg, MSG_TTL, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Cancel Then Return True
    End If
    Return False
  End Function
  ''' <summary>
  ''' オブジェクトitemがNullならば「""」を取得、
  ''' Nullでなければ、文字列にしたitemを返す
  ''' </summary>
  Public Shared Function NullCheck(ByVal item As Object) As String
    Dim sRtn As String = String.Empty
    ' DBNull from a DataRow is treated like Nothing and gives an empty string.
    If item IsNot Nothing AndAlso item IsNot DBNull.Value Then
      sRtn = item.ToString
    End If
    Return sRtn
  End Function
  ''' <summary>
  ''' 引数1の桁(引数2集めに満たない場合）0で埋める
  ''' </summary>
  Public Shared Function PadLeft0(ByVal vnum As String, ByVal vdigit As Integer) As String
    ' vnum must be digits only and vdigit must be 2–9; misuse returns the text "Err" after a
    ' message. Converting to Decimal drops leading zeros before padding, so "007" with 4 becomes
    ' "0007". A longer value is never cut, so "12345" with 3 is returned unchanged.
    If Not IsDigit(vnum) Then
      MessageBox.Show("プログラムミス：" & vbCrLf & "gfPadLeft0関数の第1引数が、数字になっていません", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Return "Err"
    ElseIf vdigit < 2 Or vdigit > 9 Then
      ShowMsg("プログラムミス：" & vbCrLf & "gfPadLeft0関数の第2引数が、1以下、又は10以上になっています", EXC)
      Return "Err"
    End If
    Dim sRtn As String = Convert.ToDecimal(vnum).ToString
    Dim iLength As Integer = sRtn.Length
    If iLength < vdigit Then
      For i As Integer = iLength + 1 To vdigit
        sRtn = "0" & sRtn
      Next
    End If
    Return sRtn
  End Function
  ''' <summary>
  ''' string{vitem}から、半角・全角スペースを除去して返す
  ''' </summary>
  Public Shared Function RemoveSpace(ByVal vitem As String) As String
    ' Half-width and full-width spaces are removed everywhere in the string, not just at the ends;
    ' tabs are kept.
    Dim sTmp As String = vitem.Replace(" ", "")
    Return sTmp.Replace("　", "")
  End Function
  ''' <summary>
  ''' 半角空白{vnum}個分を返す
  ''' </summary>
  Public Shared Function Space(ByVal vnum As Integer) As String
    ' Zero or a negative count gives an empty string, and 3 gives three spaces.
    Dim vRtn As String = String.Empty
    If 0 < vnum Then
      For i As Integer = 0 To vnum - 1
        vRtn &= " "
      Next
    End If
    Return vRtn
  End Function
  ''' <summary>
  ''' string{vtext}を全て大文字にし、半角カナとして返す
  ''' </summary>
  Public Shared Function ToCpWord(ByVal vtext As String) As String
    ' Upper-casing comes first, and then locale 1041 (Japanese) narrows full-width characters and
    ' turns hiragana into half-width katakana. For example, "あａ" becomes "ｱA".
    Return StrConv(vtext.ToUpper, VbStrConv.Narrow Or VbStrConv.Katakana, 1041)
  End Function
  ''' <summary>
  ''' EnterKey押下時、FromまたはShiftFromの分のフォーカス移動を行う
  ''' </summary>
  Public Shared Sub CtrlKeyDown(ByVal vform As Form, ByVal e As System.Windows.Forms.KeyEventArgs)
    ' Shift must be the only modifier to move backward, so Alt+Shift+Enter moves forward.
    ' SuppressKeyPress keeps the Enter from reaching the focused control. Focus moves only among
    ' tab stops, goes into nested containers and wraps at the end.
    If (e.KeyCode = Keys.Enter) AndAlso (Not e.Control) Then
      Dim bForward As Boolean
      If e.Modifiers = Keys.Shift Then
        bForward = False
      Else
        bForward = True
      End If
      e.SuppressKeyPress = True
      vform.SelectNextControl(vform.ActiveControl, bForward, True, True, True)
    End If
  End Sub
  ''' <summary>
  ''' フォームを操作不可にする
  ''' </summary>
  Public Shared Sub FormDisabled(ByVal vform As Form)
    ' FormEnabled undoes this, so each call should be paired with it.
    vform.Enabled = False
    vform.Cursor = System.Windows.Forms.Cursors.WaitCursor
  End Sub
  ''' <summary>
  ''' フォームを操作可能に戻す
  ''' </summary>
  Public Shared Sub FormEnabled(ByVal vform As Form)
    ' The cursor is reset before the form is enabled, which reverses the order FormDisabled used.
    vform.Cursor = System.Windows.Forms.Cursors.Default
    vform.Enabled = True
  End Sub
  ''' <summary>
  ''' フォームのタイトルバーを除いた縦横中央に、横:縦=1:3.5の割合のフォームを設定する
  ''' </summary>
  Public Shared Sub SetForm(ByVal vform As Form)
    ' The position uses the primary screen's full bounds, including the taskbar area. The
    ' horizontal position is centred, and the vertical gap is the free height divided by 3.5, so
    ' the form sits above the middle. For example, a 1920×1080 screen and an 800×500 form give
    ' Left 560 and Top 166.
    Dim bnd As Rectangle = Screen.PrimaryScreen.Bounds
    vform.Left = (bnd.Width - vform.Width) \ 2
    vform.Top = Convert.ToInt32((bnd.Height - vform.Height) / 3.5)
  End Sub
  ''' <summary>
  ''' データグリッドに関するプロパティを設定する
  ''' </summary>
  Public Shared Sub SetGridProperty(ByVal vgrid As DataGridView)
    ' The grid becomes a read-only list with single full-row selection. Only columns present at
    ' the time of the call are made unsortable, so columns added later keep their sort mode.
    With vgrid
      .AllowUserToAddRows = False
      .AllowUserToDeleteRows = False
      .AllowUserToOrderColumns = False
      .AllowUserToResizeRows = False
      .ColumnHeadersHeight = 25
      .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
      .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
      .ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12, System.Drawing.FontStyle.Bold)
      .DefaultCellStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12, System.Drawing.FontStyle.Bold)
      .MultiSelect = False
      .ReadOnly = True
      .RowHeadersVisible = False
      .SelectionMode = DataGridViewSelectionMode.FullRowSelect
      For i As Integer = 0 To .Columns.Count - 1
        .Columns(i).SortMode =
       DataGridViewColumnSortMode.NotSortable
      Next
      .TabStop = False
      .EnableHeadersVisualStyles = False
    End With
  End Sub
  ''' <summary>
  ''' 注意メッセージを表示する
  ''' </summary>
  Public Shared Sub ShowMsg(ByVal vmsg As String)
    ' With no mode given, the message gets the exclamation icon.
    ShowMsg(vmsg, EXC)
  End Sub
  ''' <summary>
  ''' {vmode}に応じたアイコンでメッセージを表示する
  ''' </summary>
  Public Shared Sub ShowMsg(ByVal vmsg As String, ByVal vmode As String)
    ' Only INF gets the information icon; EXC and any other mode get the exclamation icon.
    If vmode = INF Then
      MessageBox.Show(vmsg, MSG_TTL, MessageBoxButtons.OK, MessageBoxIcon.Information)
    Else
      MessageBox.Show(vmsg, MSG_TTL, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End If
  End Sub

  ''' <summary>
  ''' These fields are Shared, so one value of each serves the whole application, and every form
  ''' reading them sees the last value written.
  ''' </summary>
  Public Shared DBOrig120 As DBase
  Public Shared Form120 As EF120

  Public Shared FilterAc As String = String.Empty
  Public Shared FilterEx As String = String.Empty
  Public Shared IsFirstTime As Boolean = True
  Public Shared StateNew As Boolean
  Public Shared PreCnStAc As String = String.Empty
  Public Shared PreCnStEx As String = String.Empty

  Public Shared CntListSelectable As Integer
  Public Shared CntListSelected As Integer
  Public Shared FromFile120 As String
  Public Shared ListSelectable() As String
  Public Shared ListSelected() As String
  Public Shared ToTable120 As String

  ''' <summary>
  ''' Short aliases for MessageBox and dialog enums, so message calls elsewhere stay brief.
  ''' </summary>
  Public Const BTN_OKCANCEL As MessageBoxButtons = MessageBoxButtons.OKCancel
  Public Const ICON_QTN As MessageBoxIcon = MessageBoxIcon.Question
  Public Const ICON_ERR As MessageBoxIcon = MessageBoxIcon.Error
  Public Const ICON_EXC As MessageBoxIcon = MessageBoxIcon.Exclamation
  Public Const ICON_INF As MessageBoxIcon = MessageBoxIcon.Information
  Public Const RSLT_CANCEL As DialogResult = DialogResult.Cancel
  Public Const RSLT_OK As DialogResult = DialogResult.OK
  Public Const EXC As String = "EXC"
  Public Const INF As String = "INF"
  Public Const MSG_TTL As String = "MySQL"
  ''' <summary>
  ''' These paths are built once from the startup directory, using a backslash separator, when the
  ''' class is first used.
  ''' </summary>
  Public Shared ReadOnly BAT_FILE As String = System.Windows.Forms.Application.StartupPath + "\531f9abb-a64d-4f00-b99c-f621efc72150.bat"
  Public Shared ReadOnly AccessOP As String = System.Windows.Forms.Application.StartupPath + "\AccessOP.mdb"
  Public Shared ReadOnly COL_CTR As System.Drawing.Color = System.Drawing.SystemColors.Control
  Public Shared ReadOnly COL_SCB As System.Drawing.Color = System.Drawing.SystemColors.ScrollBar
  Public Shared ReadOnly COL_WIN As System.Drawing.Color = System.Drawing.SystemColors.Window
  Public Shared ReadOnly COL_YLW As System.Drawing.Color = System.Drawing.Color.Yellow
  Public Const BTN_OK As MessageBoxButtons = MessageBoxButtons.OK
  Public Const DEFBTN1 As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1
  Public Const DEFBTN2 As MessageBoxDefaultButton = MessageBoxDefaultButton.Button2

  Private Const ENCODE_SJIS As Integer = 932

End Class
