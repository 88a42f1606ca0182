Imports System.IO
Imports System.Text.RegularExpressions
Public Class Export
    Public Shared Function GetHeader(Header As String) As DataTable
        Dim h() As String = Split(Header, ";")

        Dim DataTable As DataTable = New DataTable()

        DataTable.Columns.Add("DateTime", GetType(DateTime))

        Dim i As Integer = 0
        ' Field 0 is skipped, and the typed DateTime column stands in for it. The first empty
        ' field ends the header, so a trailing ";" adds no column.
        For i = 1 To UBound(h)
            If h(i) = "" Then Exit For
            DataTable.Columns.Add(h(i), GetType(String))
        Next

        Return DataTable
    End Function


    Public Shared Function GetData(Data As String, DecimalLimiter As String, DataTable As DataTable) As Boolean
        Dim rs() As String = Split(Data, vbCrLf)

        Dim i As Integer = 0
        For i = 0 To UBound(rs)
            ' The first empty line ends the data, including the one a trailing CRLF leaves.
            If rs(i) = "" Then Exit For
            Dim ss() As String = Split(rs(i), DecimalLimiter)
            ' The timestamp in field 0 keeps its dots. Other fields get "." turned into ","
            ' and are trimmed, so "1.5" becomes "1,5".
            If DecimalLimiter <> "." Then
                Dim j As Integer = 0
                For j = 1 To UBound(ss)
                    ss(j) = Trim(Replace(ss(j), ".", ","))
                Next
            End If
            Try
                DataTable.Rows.Add(ss)
            Catch ex As Exception
                ' A row that cannot be added ends the import, such as one whose first field
                ' does not convert to DateTime or that has more values than columns. Earlier
                ' rows stay in the table.
                Return False
            End Try
        Next
        Return True
    End Function

    Public Shared Sub WriteDataSetToCSV(DirectoryName As String, ByVal dataset As DataSet, ByVal Month As Boolean, seperator As Char)


        Dim Path As String

        Path = DirectoryName & dataset.DataSetName & "\"

        If Not Directory.Exists(Path) Then Directory.CreateDirectory(Path)


        Dim SqlTable As DataTable

        For Each SqlTable In dataset.Tables
            WriteDataTableToCSV(Path & dataset.DataSetName & "_" & SqlTable.TableName, SqlTable, seperator, False)
        Next
    End Sub

    Public Shared Sub WriteDataTableToCSV(ByVal DirectoryName As String, ByVal datatable As DataTable, ByVal seperator As Char, ByVal Append As Boolean)
        'Ausschreiben
        Dim columncount As Integer
        Dim rowcount As Integer

        ' DirectoryName is the full file path. Encoding.Default writes in the system ANSI code
        ' page.
        Using sw As New StreamWriter(DirectoryName, Append, System.Text.Encoding.Default)
            columncount = datatable.Columns.Count


            ' The header is written only when the file is replaced, so appending adds rows
            ' under the existing header.
            If Append = False Then

                ' The loop reuses columncount as its counter and leaves it at Columns.Count,
                ' so the row loop below still covers every column.
                For columncount = 0 To datatable.Columns.Count - 1

                    sw.Write(datatable.Columns.Item(columncount))

                    If columncount < datatable.Columns.Count - 1 Then
                        sw.Write(seperator)

                    End If
                Next

                'Write line
                sw.Write(sw.NewLine)
            End If


            For Each datarow As DataRow In datatable.Rows
                For rowcount = 0 To columncount - 1

                    If TypeOf (datarow(rowcount)) Is Date Then
                        sw.Write(Format(datarow(rowcount), "dd.MM.yy HH:mm:ss"))
                    Else
                        sw.Write(datarow(rowcount).ToString)
                    End If


                    If rowcount < columncount - 1 Then
                        sw.Write(seperator)
                    End If
                Next
                'Write line
                sw.Write(sw.NewLine)
            Next
        End Using
    End Sub

    Public Shared Function WriteXLS(ByVal Path As String, SchedualsName As ArrayList, ByVal CSVSeperator As Char, OutputFormat As String) As Boolean

        Dim xp As New VM.xPort.DS2XL

        xp.CSVDelimiter = CSVSeperator

        Dim s As String

        s = ""

        Dim CSVPath As New DirectoryInfo(Path)
        Dim file As FileInfo
        Dim sr As StreamReader

        For Each schedulename As String In SchedualsName
            xp = New VM.xPort.DS2XL
            Dim dataset As New DataSet
            Dim SQLTable As DataTable

            For Each file In CSVPath.GetFiles(schedulename)
                If System.IO.File.Exists(file.FullName) Then


                    sr = New StreamReader(file.FullName)
                    s = sr.ReadToEnd()
                    sr.Close()
                End If
                ' The table name is the second "_"-separated part of the file name:
                ' "Site_Data_1.csv" gives "Data". A name without "_" throws, and two files
                ' with the same part throw when added to one dataset.
                SQLTable = Export.ParseCSV(s, CSVSeperator, Split(file.Name, "_")(1))
                dataset.Tables.Add(SQLTable)

                Dim xps As New VM.xPort.Style("Zahl" + SQLTable.TableName, SQLTable.TableName, 0, 1, SQLTable.Rows.Count - 1, SQLTable.Columns.Count - 1)
                xps.FormatIndex = VM.xPort.Style.xpFormat.Number2


                xp.Styles.Add(xps)

            Next

            ' Formats must match exactly, with no spaces: "XLS,HTML" writes both, but "XLS,
            ' HTML" skips HTML.
            Dim output() As String = Split(OutputFormat, ",")

            Dim Formats As String

            Dim DirectoryPath As String

            For Each Formats In output
                Select Case Formats
                    Case "XLS"
                        ' Replace swaps every "csv" in the path, case-sensitively, so
                        ' "D:\csv\" gives "D:\xls\". The file name is appended directly, so
                        ' Path must end with a separator.
                        DirectoryPath = Replace(Path, "csv", "xls")
                        If Not (System.IO.Directory.Exists(DirectoryPath)) Then System.IO.Directory.CreateDirectory(DirectoryPath)
                        ' Removing "_*" turns a pattern like "Site_*.csv" into "Site.xls".
                        xp.Export(dataset, DirectoryPath + Replace(Replace(schedulename, "_*", ""), "csv", "xls"), VM.xPort.xpOutputFormat.xpFormattedXLS, True, True)
                    Case "XLSX"
                        DirectoryPath = Replace(Path, "csv", "xlsx")
                        If Not (System.IO.Directory.Exists(DirectoryPath)) Then System.IO.Directory.CreateDirectory(DirectoryPath)
                        xp.Export(dataset, DirectoryPath + Replace(Replace(schedulename, "_*", ""), "csv", "xlsx"), VM.xPort.xpOutputFormat.xpXLSX, True, True)
                    Case "HTML"
                        DirectoryPath = Replace(Path, "csv", "HTML")
                        If Not (System.IO.Directory.Exists(DirectoryPath)) Then System.IO.Directory.CreateDirectory(DirectoryPath)
                        xp.Export(dataset, DirectoryPath + Replace(Replace(schedulename, "_*", ""), "csv", "html"), VM.xPort.xpOutputFormat.xpHTMLTable, True, True)
                End Select
            Next


        Next

        Return True
    End Function


    'Der eigentliche parsende Teil
    'Regexpattern: Felder, optional durch Anführungszeichen umgeben, durch Semikolon getrennt
    'dabei werden leere Felder zwischen Semikolons als leere Werte gelesen
    'Gefundenen Rohdaten werden in ihr endgueltiges Format gewandelt
    'Es werden erst alle Datenzeilen geparst und dann der Maximalwert der Spaltenzahl fuer die Normierung der Schemata ermittelt
    Public Shared Function ParseCSV(ByVal inputString As String, ByVal CSVSeperator As Char, Name As String) As DataTable

        Dim resultTable As New DataTable
        resultTable.TableName = Name
        Dim fields As ArrayList
        Dim j As Integer
        Dim maxcolumns As Integer
        Dim rowcolumns As Integer
        Dim fieldtext As String = ""
        Dim rowbreak As String = ""
        Dim containerarray As Array


        ' An empty field after a separator, or one that opens a line, matches as an empty value,
        ' so "a;;c" gives the row a, "", c and later values keep their columns. A blank line yields
        ' no row.
        Dim r As New Regex("((?<field>[^""" + CSVSeperator + "\r\n]+)|""(?<field>([^""]|"""")+)""|(?<=" + CSVSeperator + ")|(?<=^|\n)(?=" + CSVSeperator + "))(" + CSVSeperator + "|(?<rowbreak>\r\n|\n|$))")

        fields = New ArrayList
        Dim rows As New ArrayList

        rowcolumns = 0        'Die Anzahl der gelesenen Spalten wird aktuell gehalten
        maxcolumns = 0        'Die maximale Anzahl gelesener Spalten wird festgehalten
        rowbreak = ""        'Am Datensatzanfang ist kein Umbruch zu ueberfluessigem Beschneiden
        fieldtext = ""        'es liegt aktuell kein Feldtext vor

        'Finden und Suchschleife starten
        For Each tmpMatch As Match In r.Matches(inputString)

            ' Doubled quotes inside a quoted field become one quote. A quoted field may also
            ' hold separators and line breaks.
            fieldtext = tmpMatch.Result("${field}").Replace("""""", """")

            '"haben wir wohl ein Feld identifiziert, wenn vorhanden ohne die Umgebenden Anfuehrungszeichen
            rowbreak = tmpMatch.Result("${rowbreak}")           'Zeilenumbruch, falls vorhanden

            'Der Feldtext wird gemaess CSV-Quoting ausgelesen, ein leeres Feld als leerer Wert
            fields.Add(fieldtext)
            rowcolumns += 1

            If rowbreak.Length > 0 Then
                rows.Add(fields.ToArray)                 'Die gelesene Schemata-Zeile wird der Schemata-Liste angehaengt
                fields = New ArrayList                     'Schemata werden zeitweise wegnormiert
                If rowcolumns > maxcolumns Then          'die maximale Spaltenzahl wird auf der Spaltenbreite festgehalten
                    maxcolumns = rowcolumns
                End If
                rowcolumns = 0                        'die Spaltenzaehlung wird vorsorrglich zurueckgesetzt
            End If
        Next
        'Die vorzeitige Beendigung des Suchens errechnet die Spaltenanzahl und haengt die letzte Schemata-Zeile an
        If rowbreak.Length = 0 Then
            rows.Add(fields.ToArray)
            If rowcolumns > maxcolumns Then                    'Wird die letzter Datenzeile abgespalten und angehaengt, normiert dies auch die  maximale Spaltenzahl
                maxcolumns = rowcolumns
            End If
        End If

        'Der Inhalt der Schemata-Liste wird jetzt in einen Array-Container uebertragen welcher die arrays nach der Zeilenzahl ausweist
        containerarray = rows.ToArray()

        'Aus den Daten der ersten Zeile werden die Schemata zugeordnet
        Dim tmpArray As Array
        ' The first row supplies the column names, and a repeated name throws. Columns beyond
        ' its length get default names: header "a;b" with a data row "1;2;3" gives a third,
        ' default-named column.
        tmpArray = CType(containerarray.GetValue(0), Array)

        ' maxcolumns counts all rows including the header, so no data row has more values than
        ' the table has columns. Shorter rows leave trailing cells DBNull.
        For j = 0 To maxcolumns - 1
            If j <= tmpArray.Length - 1 Then
                resultTable.Columns.Add(tmpArray(j).ToString)
            Else
                resultTable.Columns.Add()
            End If
        Next

        Dim i As Integer

        'Die restlichen Datenzeilen entstehen jetzt, wo das Schemata normiert wurde
        For i = 1 To containerarray.Length - 1
            Dim row As DataRow
            row = resultTable.NewRow
            Dim tmpArray2 As Array

            tmpArray2 = CType(containerarray.GetValue(i), Array)

            For j = 0 To tmpArray2.Length - 1
                row(j) = tmpArray2.GetValue(j)
            Next
            resultTable.Rows.Add(row)
        Next
        'Notnagel falls ein leerer Datensatz erzeugt werden sollte
        If resultTable.Columns.Count = 0 Then
            resultTable.Columns.Add("NoData")
        End If

        ' Das Ganze dann Gruschen
        Return resultTable
    End Function
End Class
