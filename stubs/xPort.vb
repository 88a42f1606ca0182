' Stand-in for VM.xPort's DS2XL exporter (not served by any registry): writes a DataTable or the
' tables of a DataSet as CSV, as a formatted .xls (NPOI HSSF) or .xlsx (ClosedXML) workbook with
' one sheet per table, or as an HTML page with one table per DataTable.
Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Text
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel

Namespace Global.VM.xPort

    ''' <summary>
    ''' Output formats; the values are the numbers the callers pass (8 = xls, 32 = html, 2048 = xlsx).
    ''' </summary>
    Public Enum xpOutputFormat
        xpCSV = 1
        xpFormattedXLS = 8
        xpHTMLTable = 32
        xpXLSX = 2048
    End Enum

    Public Class DS2XL

        Private Const DefaultDateFormat As String = "dd.mm.yyyy hh:mm:ss"
        Private Const MaxXlsRows As Integer = 65536

        ''' <summary>Field separator of the CSV output.</summary>
        Public Property CSVDelimiter As Char = ";"c

        ''' <summary>Fonts and number formats for cell ranges of the tables, applied in order.</summary>
        Public ReadOnly Property Styles As New List(Of Style)

        ''' <summary>
        ''' Writes one table. ColumnHeaders writes the column names as the first row; Overwrite
        ''' allows replacing an existing file (False throws an IOException if the file exists).
        ''' </summary>
        Public Sub Export(ByVal Table As DataTable, ByVal Path As String, ByVal OutputFormat As xpOutputFormat, ByVal ColumnHeaders As Boolean, ByVal Overwrite As Boolean)
            Write(New DataTable() {Table}, Path, OutputFormat, ColumnHeaders, Overwrite)
        End Sub

        ''' <summary>
        ''' Writes all tables of the data set into one file: one sheet per table (xls, xlsx), one
        ''' HTML table per table, or the tables one below the other, each headed by its name (csv).
        ''' </summary>
        Public Sub Export(ByVal Data As DataSet, ByVal Path As String, ByVal OutputFormat As xpOutputFormat, ByVal ColumnHeaders As Boolean, ByVal Overwrite As Boolean)
            Dim tables(Data.Tables.Count - 1) As DataTable
            Data.Tables.CopyTo(tables, 0)
            Write(tables, Path, OutputFormat, ColumnHeaders, Overwrite)
        End Sub

        Private Sub Write(ByVal Tables() As DataTable, ByVal Path As String, ByVal OutputFormat As xpOutputFormat, ByVal ColumnHeaders As Boolean, ByVal Overwrite As Boolean)
            If Not Overwrite AndAlso File.Exists(Path) Then Throw New IOException("The file " & Path & " already exists.")
            Select Case OutputFormat
                Case xpOutputFormat.xpCSV
                    WriteCsv(Tables, Path, ColumnHeaders)
                Case xpOutputFormat.xpFormattedXLS
                    WriteXls(Tables, Path, ColumnHeaders)
                Case xpOutputFormat.xpXLSX
                    WriteXlsx(Tables, Path, ColumnHeaders)
                Case xpOutputFormat.xpHTMLTable
                    WriteHtml(Tables, Path, ColumnHeaders)
                Case Else
                    Throw New ArgumentException("Unknown output format " & CInt(OutputFormat) & ".")
            End Select
        End Sub

#Region "Cell looks"

        ''' <summary>Font and number format of one cell, merged from all styles covering it.</summary>
        Private Class Look
            Public Font As System.Drawing.Font
            Public FormatId As Integer = -1
            Public FormatText As String

            ''' <summary>The requested font name (Mono substitutes missing fonts in Font.Name).</summary>
            Public ReadOnly Property FontName As String
                Get
                    If String.IsNullOrEmpty(Font.OriginalFontName) Then Return Font.Name
                    Return Font.OriginalFontName
                End Get
            End Property

            Public ReadOnly Property Key As String
                Get
                    Dim f As String = ""
                    If Font IsNot Nothing Then f = FontName & "|" & Font.SizeInPoints & "|" & Font.Bold & "|" & Font.Italic & "|" & Font.Underline
                    Return f & "|" & FormatId & "|" & FormatText
                End Get
            End Property
        End Class

        Private Shared Function CellKey(ByVal Row As Integer, ByVal Column As Integer) As Long
            Return CLng(Row + 1) * 100000L + Column
        End Function

        ''' <summary>The looks of the styled cells of a table by CellKey; header row = -1.</summary>
        Private Function CellLooks(ByVal Table As DataTable) As Dictionary(Of Long, Look)
            Dim result As New Dictionary(Of Long, Look)
            For Each st As Style In Styles
                If st Is Nothing OrElse st.TableName <> Table.TableName Then Continue For
                For r As Integer = Math.Max(st.FirstRow, -1) To Math.Min(st.LastRow, Table.Rows.Count - 1)
                    For c As Integer = Math.Max(st.FirstColumn, 0) To Math.Min(st.LastColumn, Table.Columns.Count - 1)
                        Dim lk As Look = Nothing
                        If Not result.TryGetValue(CellKey(r, c), lk) Then
                            lk = New Look
                            result.Add(CellKey(r, c), lk)
                        End If
                        If st.Font IsNot Nothing Then lk.Font = st.Font
                        If st.FormatIndex = Style.xpFormat.User Then
                            If Not String.IsNullOrEmpty(st.Format) Then
                                lk.FormatText = st.Format
                                lk.FormatId = -1
                            End If
                        ElseIf st.FormatIndex <> Style.xpFormat.General Then
                            lk.FormatId = CInt(st.FormatIndex)
                            lk.FormatText = Nothing
                        End If
                    Next
                Next
            Next
            Return result
        End Function

        Private Shared Function IsNumber(ByVal Value As Object) As Boolean
            Return TypeOf Value Is Double OrElse TypeOf Value Is Single OrElse TypeOf Value Is Decimal OrElse
                TypeOf Value Is Integer OrElse TypeOf Value Is Long OrElse TypeOf Value Is Short OrElse
                TypeOf Value Is Byte OrElse TypeOf Value Is SByte OrElse TypeOf Value Is UInteger OrElse
                TypeOf Value Is ULong OrElse TypeOf Value Is UShort
        End Function

        ''' <summary>The number as Double; a Single keeps its printed digits (0.3F gives 0.3).</summary>
        Private Shared Function ToDouble(ByVal Value As Object) As Double
            If TypeOf Value Is Single Then
                Dim s As Single = CSng(Value)
                If Single.IsNaN(s) OrElse Single.IsInfinity(s) Then Return CDbl(s)
                Return Double.Parse(s.ToString("R", Globalization.CultureInfo.InvariantCulture), Globalization.CultureInfo.InvariantCulture)
            End If
            Return Convert.ToDouble(Value, Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The value as text in the current culture (empty for DBNull).</summary>
        Private Shared Function ValueText(ByVal Value As Object) As String
            If Value Is Nothing OrElse Value Is DBNull.Value Then Return ""
            Return Convert.ToString(Value, Globalization.CultureInfo.CurrentCulture)
        End Function

        ''' <summary>Valid, unique sheet names (at most 31 characters, no []:*?/\).</summary>
        Private Shared Function SheetName(ByVal Name As String, ByVal Used As HashSet(Of String)) As String
            Dim s As String = If(String.IsNullOrEmpty(Name), "Sheet", Name)
            For Each ch As Char In "[]:*?/\"
                s = s.Replace(ch, "_"c)
            Next
            s = s.Trim("'"c)
            If s = "" Then s = "Sheet"
            If s.Length > 31 Then s = s.Substring(0, 31)
            Dim result As String = s
            Dim n As Integer = 2
            While Used.Contains(result.ToUpperInvariant())
                Dim suffix As String = "(" & n & ")"
                result = s.Substring(0, Math.Min(s.Length, 31 - suffix.Length)) & suffix
                n += 1
            End While
            Used.Add(result.ToUpperInvariant())
            Return result
        End Function

#End Region

#Region "CSV"

        Private Function CsvField(ByVal Text As String) As String
            If Text.IndexOf(CSVDelimiter) >= 0 OrElse Text.IndexOf(""""c) >= 0 OrElse Text.IndexOf(ControlChars.Cr) >= 0 OrElse Text.IndexOf(ControlChars.Lf) >= 0 Then
                Return """" & Text.Replace("""", """""") & """"
            End If
            Return Text
        End Function

        Private Sub WriteCsv(ByVal Tables() As DataTable, ByVal Path As String, ByVal ColumnHeaders As Boolean)
            Using sw As New StreamWriter(Path, False, New UTF8Encoding(True))
                For i As Integer = 0 To Tables.Length - 1
                    Dim t As DataTable = Tables(i)
                    If i > 0 Then sw.WriteLine()
                    ' Several tables in one file: each starts with a line holding its name.
                    If Tables.Length > 1 Then sw.WriteLine(CsvField(t.TableName))
                    Dim fields As New List(Of String)
                    If ColumnHeaders Then
                        For Each col As DataColumn In t.Columns
                            fields.Add(CsvField(col.ColumnName))
                        Next
                        sw.WriteLine(String.Join(CSVDelimiter, fields))
                    End If
                    For Each row As DataRow In t.Rows
                        fields.Clear()
                        For c As Integer = 0 To t.Columns.Count - 1
                            fields.Add(CsvField(ValueText(row(c))))
                        Next
                        sw.WriteLine(String.Join(CSVDelimiter, fields))
                    Next
                Next
            End Using
        End Sub

#End Region

#Region "XLS (NPOI)"

        Private Sub WriteXls(ByVal Tables() As DataTable, ByVal Path As String, ByVal ColumnHeaders As Boolean)
            Dim wb As New HSSFWorkbook
            Dim dataFormat As IDataFormat = wb.CreateDataFormat()
            Dim cellStyles As New Dictionary(Of String, ICellStyle)
            Dim fonts As New Dictionary(Of String, IFont)
            Dim used As New HashSet(Of String)
            Dim plain As New Look

            ' One cell style per distinct look; HSSF allows only about 4000 per workbook.
            Dim getStyle = Function(lk As Look, isDate As Boolean) As ICellStyle
                               If lk Is Nothing Then
                                   If Not isDate Then Return Nothing
                                   lk = plain
                               End If
                               Dim key As String = lk.Key & "|" & isDate
                               Dim cs As ICellStyle = Nothing
                               If cellStyles.TryGetValue(key, cs) Then Return cs
                               cs = wb.CreateCellStyle()
                               If lk.Font IsNot Nothing Then
                                   Dim fkey As String = lk.Key
                                   Dim fnt As IFont = Nothing
                                   If Not fonts.TryGetValue(fkey, fnt) Then
                                       fnt = wb.CreateFont()
                                       fnt.FontName = lk.FontName
                                       fnt.FontHeightInPoints = CShort(Math.Round(lk.Font.SizeInPoints))
                                       fnt.Boldweight = If(lk.Font.Bold, CShort(FontBoldWeight.Bold), CShort(FontBoldWeight.Normal))
                                       fnt.IsItalic = lk.Font.Italic
                                       If lk.Font.Underline Then fnt.Underline = FontUnderlineType.Single
                                       fonts.Add(fkey, fnt)
                                   End If
                                   cs.SetFont(fnt)
                               End If
                               If lk.FormatText IsNot Nothing Then
                                   cs.DataFormat = dataFormat.GetFormat(lk.FormatText)
                               ElseIf lk.FormatId >= 0 Then
                                   cs.DataFormat = CShort(lk.FormatId)
                               ElseIf isDate Then
                                   cs.DataFormat = dataFormat.GetFormat(DefaultDateFormat)
                               End If
                               cellStyles.Add(key, cs)
                               Return cs
                           End Function

            For Each t As DataTable In Tables
                Dim sh As ISheet = wb.CreateSheet(SheetName(t.TableName, used))
                Dim looks As Dictionary(Of Long, Look) = CellLooks(t)
                Dim offset As Integer = If(ColumnHeaders, 1, 0)
                If t.Rows.Count + offset > MaxXlsRows Then
                    Throw New InvalidOperationException("The table " & t.TableName & " has more rows than an .xls sheet holds (" & MaxXlsRows & ").")
                End If
                Dim widths(Math.Max(t.Columns.Count - 1, 0)) As Integer
                Dim lk As Look = Nothing

                If ColumnHeaders Then
                    Dim hr As IRow = sh.CreateRow(0)
                    For c As Integer = 0 To t.Columns.Count - 1
                        Dim cell As ICell = hr.CreateCell(c)
                        cell.SetCellValue(t.Columns(c).ColumnName)
                        widths(c) = Math.Max(widths(c), t.Columns(c).ColumnName.Length)
                        lk = Nothing
                        looks.TryGetValue(CellKey(-1, c), lk)
                        Dim cs As ICellStyle = getStyle(lk, False)
                        If cs IsNot Nothing Then cell.CellStyle = cs
                    Next
                End If

                For r As Integer = 0 To t.Rows.Count - 1
                    Dim xr As IRow = sh.CreateRow(r + offset)
                    For c As Integer = 0 To t.Columns.Count - 1
                        Dim v As Object = t.Rows(r)(c)
                        lk = Nothing
                        looks.TryGetValue(CellKey(r, c), lk)
                        If (v Is Nothing OrElse v Is DBNull.Value) AndAlso lk Is Nothing Then Continue For
                        Dim cell As ICell = xr.CreateCell(c)
                        Dim isDate As Boolean = False
                        Dim text As String
                        If v Is Nothing OrElse v Is DBNull.Value Then
                            text = ""
                        ElseIf TypeOf v Is Date Then
                            cell.SetCellValue(CDate(v))
                            isDate = True
                            text = DefaultDateFormat
                        ElseIf IsNumber(v) AndAlso Not Double.IsNaN(ToDouble(v)) AndAlso Not Double.IsInfinity(ToDouble(v)) Then
                            cell.SetCellValue(ToDouble(v))
                            text = ValueText(v)
                        ElseIf TypeOf v Is Boolean Then
                            cell.SetCellValue(CBool(v))
                            text = ValueText(v)
                        Else
                            text = ValueText(v)
                            cell.SetCellValue(text)
                        End If
                        widths(c) = Math.Max(widths(c), text.Length)
                        Dim cs As ICellStyle = getStyle(lk, isDate)
                        If cs IsNot Nothing Then cell.CellStyle = cs
                    Next
                Next

                For c As Integer = 0 To t.Columns.Count - 1
                    sh.SetColumnWidth(c, Math.Min(255, Math.Max(8, widths(c) + 2)) * 256)
                Next
            Next

            Using fs As New FileStream(Path, FileMode.Create, FileAccess.Write)
                wb.Write(fs)
            End Using
        End Sub

#End Region

#Region "XLSX (ClosedXML)"

        Private Sub WriteXlsx(ByVal Tables() As DataTable, ByVal Path As String, ByVal ColumnHeaders As Boolean)
            Using wb As New ClosedXML.Excel.XLWorkbook()
                Dim used As New HashSet(Of String)
                For Each t As DataTable In Tables
                    Dim ws As ClosedXML.Excel.IXLWorksheet = wb.Worksheets.Add(SheetName(t.TableName, used))
                    Dim looks As Dictionary(Of Long, Look) = CellLooks(t)
                    Dim offset As Integer = If(ColumnHeaders, 1, 0)
                    Dim widths(Math.Max(t.Columns.Count - 1, 0)) As Integer

                    For r As Integer = If(ColumnHeaders, -1, 0) To t.Rows.Count - 1
                        For c As Integer = 0 To t.Columns.Count - 1
                            Dim cell As ClosedXML.Excel.IXLCell = ws.Cell(r + offset + 1, c + 1)
                            Dim v As Object = If(r < 0, CObj(t.Columns(c).ColumnName), t.Rows(r)(c))
                            Dim text As String = ValueText(v)
                            Dim isDate As Boolean = False
                            If v Is Nothing OrElse v Is DBNull.Value Then
                                ' leave the cell empty
                            ElseIf TypeOf v Is Date Then
                                cell.SetValue(CDate(v))
                                isDate = True
                                text = DefaultDateFormat
                            ElseIf IsNumber(v) AndAlso Not Double.IsNaN(ToDouble(v)) AndAlso Not Double.IsInfinity(ToDouble(v)) Then
                                cell.SetValue(ToDouble(v))
                            ElseIf TypeOf v Is Boolean Then
                                cell.SetValue(CBool(v))
                            Else
                                cell.SetValue(text)
                                cell.DataType = ClosedXML.Excel.XLDataType.Text
                            End If
                            widths(c) = Math.Max(widths(c), text.Length)

                            Dim lk As Look = Nothing
                            looks.TryGetValue(CellKey(r, c), lk)
                            If lk IsNot Nothing AndAlso lk.Font IsNot Nothing Then
                                With cell.Style.Font
                                    .FontName = lk.FontName
                                    .FontSize = lk.Font.SizeInPoints
                                    .Bold = lk.Font.Bold
                                    .Italic = lk.Font.Italic
                                    If lk.Font.Underline Then .Underline = ClosedXML.Excel.XLFontUnderlineValues.Single
                                End With
                            End If
                            If lk IsNot Nothing AndAlso lk.FormatText IsNot Nothing Then
                                cell.Style.NumberFormat.Format = lk.FormatText
                            ElseIf lk IsNot Nothing AndAlso lk.FormatId >= 0 Then
                                cell.Style.NumberFormat.NumberFormatId = lk.FormatId
                            ElseIf isDate Then
                                cell.Style.NumberFormat.Format = DefaultDateFormat
                            End If
                        Next
                    Next

                    For c As Integer = 0 To t.Columns.Count - 1
                        ws.Column(c + 1).Width = Math.Min(255, Math.Max(8, widths(c) + 2))
                    Next
                Next
                ' A workbook needs at least one sheet.
                If wb.Worksheets.Count = 0 Then wb.Worksheets.Add("Sheet1")
                wb.SaveAs(Path)
            End Using
        End Sub

#End Region

#Region "HTML"

        Private Sub WriteHtml(ByVal Tables() As DataTable, ByVal Path As String, ByVal ColumnHeaders As Boolean)
            Dim enc = Function(s As String) System.Net.WebUtility.HtmlEncode(s)
            Using sw As New StreamWriter(Path, False, New UTF8Encoding(False))
                sw.WriteLine("<!DOCTYPE html>")
                sw.WriteLine("<html>")
                sw.WriteLine("<head>")
                sw.WriteLine("<meta charset=""utf-8"">")
                sw.WriteLine("<title>" & enc(System.IO.Path.GetFileNameWithoutExtension(Path)) & "</title>")
                sw.WriteLine("<style>table{border-collapse:collapse;margin-bottom:1.5em}th,td{border:1px solid #999;padding:2px 6px}td.n{text-align:right}</style>")
                sw.WriteLine("</head>")
                sw.WriteLine("<body>")
                For Each t As DataTable In Tables
                    Dim looks As Dictionary(Of Long, Look) = CellLooks(t)
                    sw.WriteLine("<h2>" & enc(t.TableName) & "</h2>")
                    sw.WriteLine("<table>")
                    If ColumnHeaders Then
                        sw.Write("<tr>")
                        For Each col As DataColumn In t.Columns
                            sw.Write("<th>" & enc(col.ColumnName) & "</th>")
                        Next
                        sw.WriteLine("</tr>")
                    End If
                    For r As Integer = 0 To t.Rows.Count - 1
                        sw.Write("<tr>")
                        For c As Integer = 0 To t.Columns.Count - 1
                            Dim v As Object = t.Rows(r)(c)
                            Dim text As String = enc(ValueText(v))
                            Dim lk As Look = Nothing
                            If looks.TryGetValue(CellKey(r, c), lk) AndAlso lk.Font IsNot Nothing AndAlso lk.Font.Bold Then text = "<b>" & text & "</b>"
                            sw.Write(If(IsNumber(v), "<td class=""n"">", "<td>") & text & "</td>")
                        Next
                        sw.WriteLine("</tr>")
                    Next
                    sw.WriteLine("</table>")
                Next
                sw.WriteLine("</body>")
                sw.WriteLine("</html>")
            End Using
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Font and number format for a cell range of one table. Rows and columns are 0-based data
    ''' indices; row -1 is the header row.
    ''' </summary>
    Public Class Style

        ''' <summary>Number formats: Excel's built-in format numbers, or User for the text in Format.</summary>
        Public Enum xpFormat
            General = 0
            Number = 1          ' 0
            Number2 = 2         ' 0.00
            Thousands = 3       ' #,##0
            Thousands2 = 4      ' #,##0.00
            Percent = 9         ' 0%
            Percent2 = 10       ' 0.00%
            Scientific = 11     ' 0.00E+00
            ShortDate = 14
            DateTime = 22
            Text = 49           ' @
            User = 255
        End Enum

        Public Property Name As String
        Public Property TableName As String
        Public Property FirstRow As Integer
        Public Property FirstColumn As Integer
        Public Property LastRow As Integer
        Public Property LastColumn As Integer
        Public Property Font As System.Drawing.Font
        ''' <summary>Excel number format text, used when FormatIndex is User.</summary>
        Public Property Format As String
        Public Property FormatIndex As xpFormat = xpFormat.General

        Public Sub New(ByVal Name As String, ByVal TableName As String, ByVal FirstRow As Integer, ByVal FirstColumn As Integer, ByVal LastRow As Integer, ByVal LastColumn As Integer)
            Me.Name = Name
            Me.TableName = TableName
            Me.FirstRow = FirstRow
            Me.FirstColumn = FirstColumn
            Me.LastRow = LastRow
            Me.LastColumn = LastColumn
        End Sub

    End Class

End Namespace
