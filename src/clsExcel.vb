Imports System.IO
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.XSSF.UserModel

' Excel workbooks (.xls and .xlsx) through NPOI. The first row of a sheet holds the column names.
Public Class clsExcel

    ' Columns is a bracketed select list such as " [SMS_NO] , [SMS_DESC] "; Nothing when the sheet has no data.
    Public Function ExcelToDataTable(ByVal FileName As String, ByVal SheetName As String, ByVal Columns As String) As DataTable
        ' Any exception jumps to ErrHandler, which shows the error number and returns Nothing, the
        ' same result as a missing or empty sheet.
        On Error GoTo ErrHandler
        Dim book As IWorkbook
        Using fs As New FileStream(FileName, FileMode.Open, FileAccess.Read)
            ' WorkbookFactory tells .xls from .xlsx by the stream's content, not by the file's
            ' extension.
            book = WorkbookFactory.Create(fs)
        End Using
        Dim sheet As ISheet = book.GetSheet(SheetName)
        ' LastRowNum is zero-based, so a sheet holding only its header row (LastRowNum 0) counts
        ' as having no data.
        If sheet Is Nothing OrElse sheet.LastRowNum < 1 Then Return Nothing
        Dim header As IRow = sheet.GetRow(sheet.FirstRowNum)
        Dim fmt As New DataFormatter
        Dim dt As New DataTable
        Dim cellIndex As New List(Of Integer)
        ' Each requested name is matched to the first header cell whose display text equals it,
        ' ignoring case. A name with no such header gets no column, and a name listed twice makes
        ' Columns.Add throw and ends in ErrHandler.
        For Each col As String In Columns.Split(","c)
            Dim name As String = col.Trim.TrimStart("["c).TrimEnd("]"c).Trim
            ' LastCellNum is one past the last cell index, and a missing header cell formats as
            ' empty text.
            For c As Integer = 0 To header.LastCellNum - 1
                If String.Equals(fmt.FormatCellValue(header.GetCell(c)).Trim, name, StringComparison.OrdinalIgnoreCase) Then
                    dt.Columns.Add(name)
                    cellIndex.Add(c)
                    Exit For
                End If
            Next
        Next
        For r As Integer = sheet.FirstRowNum + 1 To sheet.LastRowNum
            Dim row As IRow = sheet.GetRow(r)
            If row Is Nothing Then Continue For
            ' values follows cellIndex order, so each value lands in its matching column. Every
            ' value is the cell's formatted display text, so numbers and dates arrive as strings.
            Dim values(cellIndex.Count - 1) As Object
            For i As Integer = 0 To cellIndex.Count - 1
                values(i) = fmt.FormatCellValue(row.GetCell(cellIndex(i)))
            Next
            dt.Rows.Add(values)
        Next
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt
ErrHandler:
        ClsGenrals.ErrorMesageBox(Err.Number)
        Return Nothing
    End Function

    ' Writes the table with a header row to the sheet of a new workbook (.xls by its extension, else .xlsx).
    Public Function AddDataToExcel(ByVal FileName As String, ByVal dt As DataTable, ByVal SheetName As String, ByVal OpenFile As Boolean) As Boolean
        On Error GoTo ErrHandler
        Dim book As IWorkbook
        ' The extension test ignores case, and any other extension, or none, gives the .xlsx
        ' format.
        If Path.GetExtension(FileName).ToLower = ".xls" Then book = New HSSFWorkbook Else book = New XSSFWorkbook
        Dim sheet As ISheet = book.CreateSheet(SheetName)
        Dim header As IRow = sheet.CreateRow(0)
        For c As Integer = 0 To dt.Columns.Count - 1
            header.CreateCell(c).SetCellValue(dt.Columns(c).ColumnName)
        Next
        For r As Integer = 0 To dt.Rows.Count - 1
            Dim row As IRow = sheet.CreateRow(r + 1)
            For c As Integer = 0 To dt.Columns.Count - 1
                Dim v As Object = dt.Rows(r)(c)
                If IsDBNull(v) Then Continue For
                ' Text, dates and booleans are stored as their ToString text, so dates follow the
                ' current culture's format. Any other type goes through CDbl, and one that cannot
                ' convert ends in ErrHandler.
                If TypeOf v Is String OrElse TypeOf v Is Date OrElse TypeOf v Is Boolean Then
                    row.CreateCell(c).SetCellValue(v.ToString)
                Else
                    row.CreateCell(c).SetCellValue(CDbl(v))
                End If
            Next
        Next
        ' FileMode.Create replaces an existing file, and nothing is written unless the whole sheet
        ' was built first.
        Using fs As New FileStream(FileName, FileMode.Create, FileAccess.Write)
            book.Write(fs)
        End Using
        Return True
ErrHandler:
        ClsGenrals.ErrorMesageBox(Err.Number)
        Return False
    End Function
End Class
