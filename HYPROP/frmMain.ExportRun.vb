' Runs the export that the Export button starts. It first resolves the output folder and file name
' from the templates on the form, then switches the thread culture to the configured number, time
' and date formats. It then writes the selected data in the format chosen in the export combo box.
' The data come from the first loaded object among hd, hdi and fit. Helpers such as
' Measurements_Export and Information_Export fill DataTables, which are either written one file
' per table or gathered into one DataSet for a single Ds2XL or ExportExcelProtocol call. Charts
' are saved as PNG files after the data, and the post-processing setting can then open the folder
' or the main file.
Imports System.IO
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports Ds2XL = VM.xPort.DS2XL
Imports System.Globalization
Imports System.Threading
Imports ClosedXML.Excel
Imports ClosedXML
Imports RENVADOR.tensioVIEW
Imports RENVADOR.FittingTypeHelper

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "___Export___"

    ''' <summary>
    ''' Every way out of this handler must re-enable the sender button and restore the default
    ''' cursor. Each Exit Sub after the culture switch must also set the thread culture back. A new
    ''' exit branch has to repeat all three steps, or the button stays disabled and later formatting
    ''' on the UI thread keeps the export culture.
    ''' </summary>
    Private Sub cmdExport_Click(sender As Object, e As System.EventArgs) Handles cmdExport.Click

        ' show that the export is processed
        DirectCast(sender, Button).Enabled = False
        ' The button is disabled and the wait cursor is set before any work starts. DoEvents then
        ' lets the form repaint these changes before the long export blocks the UI thread.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        ' first get the current data set. The config and base data functions 
        ' will provide the data for all loaded measurements

        'dataset is done now BUT not used at the moment
        Dim simpleDataSet As DataSet


        'dataset is done now
        Dim currentData As Object
        ' The export source is the first non-Nothing object among hd, hdi and fit, checked in that
        ' order. If all three are Nothing, currentData stays Nothing, every <Cell> placeholder
        ' resolves to empty text, and the HYDRUS branch writes nothing. Because currentData is
        ' declared As Object, members such as Notes and HYDF are resolved late, at run time, on
        ' whichever object was picked.
        If hd IsNot Nothing Then
            currentData = hd
        ElseIf hdi IsNot Nothing Then
            currentData = hdi
        ElseIf fit IsNot Nothing Then
            currentData = fit
        End If

        ' now get the data

        'custom made export functionality
        txtHistory.Text = ""

        'get the entered file name format, replace the sample name and date
        Dim postfix As String = txtExportFilenameFormat.Text
        ' Placeholders are plain text substitutions. With the format <Samplename>_run and the
        ' sample name S7, postfix becomes S7_run. <Date> becomes the current date as a six-digit
        ' year, month and day stamp. Replace compares case-sensitively by default, so a lower-case
        ' <samplename> is left as typed.
        postfix = Replace(postfix, "<Samplename>", txtSampleName.Text)
        postfix = Replace(postfix, "<Date>", Format(DateAndTime.Now, "yyMMdd"))
        ' The folder template takes the same placeholders as the file name, so the sample name or
        ' date can also name a subfolder.
        Dim folder As String = txtFolderExport.Text
        folder = Replace(folder, "<Samplename>", txtSampleName.Text)
        folder = Replace(folder, "<Date>", Format(DateAndTime.Now, "yyMMdd"))

        'get here the input field for the used and noted sample properties.
        'these properties can be used in the file name or the output folder
        'Replace the field text with the input field information.
        'loop for 10 input fields
        For i As Integer = 1 To 10
            'check if the selected data set is not null and
            'if the filename and or the output path has a field for info value input
            If currentData IsNot Nothing AndAlso currentData.Notes IsNot Nothing AndAlso LikeString(txtFolderExport.Text, "*<Cell" & i & ">*") AndAlso ((currentData.Notes.Length) / 2 >= i) Then
                ' Notes is read as a two-column array, so Length / 2 is its row count and column 1
                ' of row i - 1 holds the value. With 5 rows (Length 10), <Cell1> to <Cell5> get
                ' trimmed values and <Cell6> to <Cell10> are removed. The Like test reads the raw
                ' template text, so Notes is consulted only for placeholders the user actually
                ' typed.
                folder = Replace(folder, "<Cell" & i & ">", Trim(currentData.Notes(i - 1, 1)))
            ElseIf LikeString(txtFolderExport.Text, "*<Cell" & i & ">*") Then
                'set empty text if no data for the field exists
                folder = Replace(folder, "<Cell" & i & ">", "")
            End If
            ' The file name template follows the same rule, checked independently of the folder,
            ' so a <Cell> field may appear in either template or in both.
            If currentData IsNot Nothing AndAlso currentData.Notes IsNot Nothing AndAlso LikeString(txtExportFilenameFormat.Text, "*<Cell" & i & ">*") AndAlso ((currentData.Notes.Length) / 2 >= i) Then
                postfix = Replace(postfix, "<Cell" & i & ">", Trim(currentData.Notes(i - 1, 1)))
            ElseIf LikeString(txtExportFilenameFormat.Text, "*<Cell" & i & ">*") Then
                'set empty text if no data for the field exists
                postfix = Replace(postfix, "<Cell" & i & ">", "")
            End If
        Next

        ' check if there is a directory separator at the end of the directory string
        If VB.Right(folder, 1) <> "\" Then folder = folder.TrimEnd("/"c) & "\"

        ' if there is no directory create one
        Try
            ' CreateDirectory creates every missing level of the path and does nothing when the
            ' folder already exists, so it runs on every export. The step before it ensures a
            ' trailing backslash; for example, a folder ending in C:/out/ becomes C:/out\. A
            ' failure here ends the export before the culture is switched, which is why this exit
            ' restores only the button and cursor.
            System.IO.Directory.CreateDirectory(folder)
        Catch exc As Exception
            Dim sText As String = My.Resources.IllegalCharacterInThePath & vbCrLf & folder
            MsgBox(sText, vbOKOnly + vbCritical)
            txtHistory.Text += sText
            DirectCast(sender, Button).Enabled = True
            Me.Cursor = Cursors.Default
            Application.DoEvents()
            Exit Sub
        End Try

        'Set the list separator used in the export
        Dim sepa As Char = ListSeparator()

        ' if other culture settings are used, define and use a clone of the current culture info
        Dim newCultureInfo As CultureInfo = CType(System.Threading.Thread.CurrentThread.CurrentCulture.Clone(), CultureInfo)
        ' Two clones are made. newCultureInfo is an unchanged copy of the thread's culture, kept
        ' only so it can be set back. engCultureInfo is the copy that is changed. An empty setting
        ' keeps the current culture's own decimal separator, long time pattern or short date
        ' pattern, and a non-empty one replaces it. With DecimalSeparator set to a dot, numbers
        ' formatted under this culture use a dot even on a system that uses a comma.
        Dim engCultureInfo As CultureInfo = CType(CultureInfo.CurrentCulture.Clone(), CultureInfo)
        engCultureInfo.NumberFormat.NumberDecimalSeparator = IIf(My.Settings.DecimalSeparator = "", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, My.Settings.DecimalSeparator)
        ' In .NET date patterns, a slash stands for the culture's date separator. Dates formatted
        ' with such a pattern under this culture therefore show an asterisk where the pattern has
        ' a slash.
        engCultureInfo.DateTimeFormat.DateSeparator = "*"
        engCultureInfo.DateTimeFormat.LongTimePattern = IIf(My.Settings.TimeFormat = "", CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern, My.Settings.TimeFormat)
        engCultureInfo.DateTimeFormat.ShortDatePattern = IIf(My.Settings.DateFormat = "", CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern, My.Settings.DateFormat)

        'set the clone as current culture
        System.Threading.Thread.CurrentThread.CurrentCulture = engCultureInfo

        ' dataTables is shared. The csv(simple) branch fills it with the measurement tables, and
        ' the base point export in the spreadsheet branch fills it again for its own tables.
        Dim dataTables() As DataTable
        ' ext holds the extension of the main export file. The post-processing step joins it to
        ' folder and postfix to find the file to open. The HYDRUS branch sets it to an empty
        ' string because postfix is the complete file name there.
        Dim ext As String

        'check the export format and select the excel export option
        If cboSelectExportFormat.Text = "csv(simple)" Then
            ' For hdi data, csv(simple) shows this notice, and the branch goes on. The measurement
            ' export below runs only when hd is set, so hdi data alone produce no file here.
            If hdi IsNot Nothing Then
                MsgBox("No export for bhdi fiels to 'csv(simple)' possible. Please try another format.", vbInformation)
            End If
            simpleDataSet = New DataSet

            Dim dataExport As New Ds2XL
            ' The files of this branch are written only when the measured values box is checked,
            ' hd is set, and Measurements_Export returns True after filling dataTables.
            If ckbMeasuredValues.Checked = True AndAlso hd IsNot Nothing AndAlso Measurements_Export(currentData, dataTables, dataExport, False) Then
                If dataTables IsNot Nothing Then
                    ' The delimiter is set before any Export call, so the Tension and Weight files
                    ' use the list separator from the settings.
                    dataExport.CSVDelimiter = sepa

                    ' Only the _Config.csv name is passed to checkFileName. The Tension and Weight
                    ' files of this branch share its folder and postfix and differ only in their
                    ' suffix.
                    If checkFileName(folder & postfix & "_Config.csv") = False Then
                        Dim errMsg As String = My.Resources.IllegalCharacterInThePath & vbCrLf & folder & postfix & "_Config.csv"
                        MsgBox(errMsg, vbOKOnly + vbCritical)
                        txtHistory.Text += errMsg
                        DirectCast(sender, Button).Enabled = True
                        Me.Cursor = Cursors.Default
                        Application.DoEvents()
                        'set the original culture settings for the current thread
                        System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                        Exit Sub
                    End If
                    ' write configuration data file
                    Try
                        ' An empty configuration text skips the _Config.csv file but still lets
                        ' the measurement files be written. The StreamWriter overwrites an
                        ' existing file (append is False) and uses the system's default ANSI
                        ' encoding.
                        Dim content As String = Information_Export(currentData, sepa)
                        If content <> "" Then
                            Dim file As System.IO.StreamWriter
                            file = New System.IO.StreamWriter(folder & postfix & "_Config.csv", False, System.Text.Encoding.Default)
                            file.WriteLine(content)
                            file.Close()
                            ' txtHistory was cleared at the start. It gathers one line per written
                            ' file plus any error text, giving the user a record of this run only.
                            txtHistory.Text += folder & postfix & "_Config.csv " & My.Resources.created & vbCrLf
                        End If

                        'export as csv document
                        Dim x As Integer
                        ' The loop stops at Length - 2, so the last table of the array is not
                        ' written here, and only indexes 0 and 1 have a file name. With three
                        ' tables, x runs from 0 to 1 and writes _Tension.csv and _Weight.csv. With
                        ' four tables, index 2 is visited but matches no Case. A Nothing table
                        ' leaves out its file.
                        For x = 0 To dataTables.Length - 2
                            If dataTables(x) IsNot Nothing Then
                                Select Case x
                                    Case 0
                                        dataExport.Export(dataTables(x), folder & postfix & "_Tension.csv", VM.xPort.xpOutputFormat.xpCSV, True, True)
                                        txtHistory.Text += folder & postfix & "_Tension.csv " & My.Resources.created & vbCrLf
                                    Case 1
                                        dataExport.Export(dataTables(x), folder & postfix & "_Weight.csv", VM.xPort.xpOutputFormat.xpCSV, True, True)
                                        txtHistory.Text += folder & postfix & "_Weight.csv " & My.Resources.created & vbCrLf
                                End Select
                            End If
                        Next


                    Catch exc As IOException

                        ' The <NAME> placeholder in the resource text is replaced by folder,
                        ' postfix and _*, a pattern that covers every file of this branch. Files
                        ' written before the exception stay on disk.
                        MsgBox(exc.Message & vbCrLf & Replace(My.Resources.PleaseExitTheFile, "<NAME>", folder & postfix & "_*"), vbOKOnly + vbCritical)
                        DirectCast(sender, Button).Enabled = True
                        Me.Cursor = Cursors.Default
                        Application.DoEvents()
                        'set the original culture settings for the current thread
                        System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                        Exit Sub
                    Catch exc As Exception
                        ' Any other exception shows its own message and takes the same cleanup
                        ' path as the IOException case.
                        MsgBox(exc.Message & vbCrLf & My.Resources.PleaseCorrectTheError, vbOKOnly + vbCritical)
                        DirectCast(sender, Button).Enabled = True
                        Me.Cursor = Cursors.Default
                        Application.DoEvents()
                        'set the original culture settings for the current thread
                        System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                        Exit Sub
                    End Try
                End If
            End If
            ' The main file for post-processing is named folder, postfix and .csv, although this
            ' branch adds a suffix to each of its file names.
            ext = ".csv"
            'HydrusTable
        ElseIf cboSelectExportFormat.Text = "HYDRUS Table" Then


            'exports a Hydrus table
            If ckbMeasuredValues.Checked = True AndAlso currentData IsNot Nothing Then
                'there are no hydf values for the export
                If currentData.HYDF Is Nothing Then
                    ' Without HYDF values the HYDRUS table would have no rows, so the export stops
                    ' here with a message and the usual cleanup.
                    Dim errMsg As String = "Not data to export"
                    MsgBox(errMsg, vbOKOnly + vbCritical)
                    txtHistory.Text += errMsg
                    DirectCast(sender, Button).Enabled = True
                    Me.Cursor = Cursors.Default
                    Application.DoEvents()
                    'set the original culture settings for the current thread
                    System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                    Exit Sub
                End If

                ' write measured data 
                If checkFileName(folder & postfix) = False Then
                    Dim errMsg As String = My.Resources.IllegalCharacterInThePath & vbCrLf & folder & postfix
                    MsgBox(errMsg, vbOKOnly + vbCritical)
                    txtHistory.Text += errMsg
                    DirectCast(sender, Button).Enabled = True
                    Me.Cursor = Cursors.Default
                    Application.DoEvents()
                    'set the original culture settings for the current thread
                    System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                    Exit Sub
                End If

                Try
                    Dim content As String = "iCAP" & vbCrLf & _
                                            "1" & vbCrLf & "Ntab" & vbCrLf & _
                                            (currentData.HYDF.Length / 4) & vbCrLf & "Theta" & vbTab & "h" & vbTab & "K" & vbTab & "C" & vbCrLf
                    'content of the measured values

                    For r As Integer = 0 To (currentData.HYDF.Length / 4 - 1)

                        ' For each row, column 1 is rounded to four decimals for Theta. Column 0
                        ' is negated for h. Columns 2 and 3 become K and C in four-digit
                        ' exponential form under the invariant culture. Theta is turned into text
                        ' under the export culture, whose decimal separator may be a comma, so the
                        ' comma is replaced by a dot: 0.456789 gives 0,4568 under a comma culture
                        ' and 0.4568 after Replace. A value of 150 in column 0 is written as
                        ' -1.5000e+002.
                        content += Replace(Math.Round(currentData.HYDF(r, 1), 4), ",", ".") & vbTab & _
                                   CDbl(-1 * currentData.HYDF(r, 0)).ToString("e4", CultureInfo.InvariantCulture) & vbTab & _
                                   CDbl(currentData.HYDF(r, 2)).ToString("e4", CultureInfo.InvariantCulture) & vbTab & _
                                   CDbl(currentData.HYDF(r, 3)).ToString("e4", CultureInfo.InvariantCulture) & vbCrLf

                    Next

                    ' export results
                    Dim file = New FileStream(folder & postfix, FileMode.Create)
                    ' FileMode.Create overwrites an existing file without the confirmation that
                    ' the spreadsheet formats ask for. The StreamWriter writes UTF-8, the default
                    ' of this constructor.
                    Dim sr = New StreamWriter(file)


                    sr.WriteLine(content)

                    ' Closing the writer flushes the text and also closes the underlying
                    ' FileStream.
                    sr.Close()
                    txtHistory.Text += folder & postfix & " " & My.Resources.created & vbCrLf
                Catch exc As IOException
                    MsgBox(exc.Message & vbCrLf & Replace(My.Resources.PleaseExitTheFile, "<NAME>", folder & postfix), vbOKOnly + vbCritical)
                    DirectCast(sender, Button).Enabled = True
                    Me.Cursor = Cursors.Default
                    Application.DoEvents()
                    'set the original culture settings for the current thread
                    System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                    Exit Sub
                Catch exc As Exception
                    MsgBox(exc.Message & vbCrLf & My.Resources.PleaseCorrectTheError, vbOKOnly + vbCritical)
                    DirectCast(sender, Button).Enabled = True
                    Me.Cursor = Cursors.Default
                    Application.DoEvents()
                    'set the original culture settings for the current thread
                    System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                    Exit Sub
                End Try
            End If
            ' ext stays empty because postfix already names the file that the post-processing step
            ' may open.
            ext = ""
        Else
            'excel export for all other tables

            If gbData.Checked = True Then
                ' The spreadsheet branch collects every selected table into one DataSet and writes
                ' it in one export call. Tables are added in a fixed order: information,
                ' measurements, spline support points, evaluation, fitting data points, fitting
                ' parameters, correlation matrix, statistics, and finally base points.
                Dim currentDataSet = New DataSet
                Dim stopw As Stopwatch
                stopw = New Stopwatch
                stopw.Start()

                'first add the information, after that the further information
                ' create a new CSV export class and create the file
                Dim dataExport As New Ds2XL
                Dim infoDataTable As DataTable = Nothing

                'infosheet export first
                If chkInformation.Checked Then
                    ' Each export helper returns True when it succeeds and fills its table
                    ' argument. A False result or a Nothing table adds nothing, so an empty
                    ' section is simply left out of the DataSet.
                    If Information_Export(currentData, infoDataTable, dataExport) AndAlso infoDataTable IsNot Nothing Then
                        currentDataSet.Tables.Add(infoDataTable)
                    End If
                End If

                'measurements export
                If ckbMeasuredValues.Checked = True AndAlso hd IsNot Nothing Then
                    Dim measuredTables() As DataTable
                    ' The measurement and spline support point tables require hd. The evaluation
                    ' and fitting exports further down run for any currentData, including Nothing.
                    If Measurements_Export(currentData, measuredTables, dataExport, True) AndAlso measuredTables IsNot Nothing Then
                        For Each dataTable As DataTable In measuredTables
                            If dataTable IsNot Nothing Then
                                currentDataSet.Tables.Add(dataTable)
                            End If
                        Next
                    End If
                End If

                'Fitting measurements export
                If ckbSplineSupportPoints.Checked = True AndAlso hd IsNot Nothing Then
                    Dim splineTables() As DataTable
                    If MeasurementsSplineSupportPoints_Export(currentData, splineTables, dataExport) AndAlso splineTables IsNot Nothing Then
                        For Each dataTable As DataTable In splineTables
                            If dataTable IsNot Nothing Then
                                currentDataSet.Tables.Add(dataTable)
                            End If
                        Next
                    End If
                End If

                'Fitting data observation points export


                If ckbSplineSupportPoints.Checked = True Then
                    'Evaluated saturation data
                    Dim evaluationTables() As DataTable
                    Dim fittingPointTables() As DataTable

                    ' The evaluation, fitting point, parameter, correlation matrix and statistics
                    ' tables all depend on ckbSplineSupportPoints, the same box that controls the
                    ' spline support points above.
                    If Evaluation_Export(currentData, evaluationTables, dataExport) AndAlso evaluationTables IsNot Nothing Then
                        For Each dataTable As DataTable In evaluationTables
                            If dataTable IsNot Nothing Then
                                currentDataSet.Tables.Add(dataTable)
                            End If
                        Next
                    End If
                    If FittingDataPoints_Export(currentData, fittingPointTables, dataExport) AndAlso fittingPointTables IsNot Nothing Then
                        'dataSets can be null.
                        For Each dataTable As DataTable In fittingPointTables
                            If dataTable IsNot Nothing Then
                                currentDataSet.Tables.Add(dataTable)
                            End If
                        Next
                    End If

                    Dim dataTable1 As DataTable = Nothing
                    If FittingParameters_Export(currentData, dataTable1, dataExport) AndAlso dataTable1 IsNot Nothing Then
                        currentDataSet.Tables.Add(dataTable1)
                    End If

                    Dim dataTable2 As DataTable = Nothing
                    If FittingCorrelationMatrix_Export(currentData, dataTable2, dataExport) AndAlso dataTable2 IsNot Nothing Then
                        currentDataSet.Tables.Add(dataTable2)
                    End If

                    Dim dataTable3 As DataTable = Nothing
                    If FittingStatistics_Export(currentData, dataTable3, dataExport) AndAlso dataTable3 IsNot Nothing Then
                        currentDataSet.Tables.Add(dataTable3)
                    End If

                End If


                ' The base point export reuses the dataTables array. AndAlso short-circuits, so
                ' ExportBasePoints_Export runs only when gbBasepoints is checked.
                If gbBasepoints.Checked AndAlso ExportBasePoints_Export(currentData, dataTables, dataExport) AndAlso dataTables IsNot Nothing Then
                    For Each dataTable As DataTable In dataTables
                        If dataTable IsNot Nothing Then
                            currentDataSet.Tables.Add(dataTable)
                        End If
                    Next
                End If
                stopw.Stop()
                ' When none of the selections produced a table, no data file is written, and only
                ' the chart export below can create files.
                If currentDataSet.Tables.Count > 0 Then

                    ' The delimiter affects only the csv case. The other formats ignore it.
                    dataExport.CSVDelimiter = sepa

                    Dim exportFormat As String = cboSelectExportFormat.Text

                    ' Each format case follows the same sequence: check the name, ask before
                    ' overwriting an existing file, export, then set ext and log the file. ext is
                    ' set only after a successful export, so the later open step points at the
                    ' file just written.
                    Select Case exportFormat

                        Case "csv"
                            'controlling the file name for support characters on the current system
                            If Not checkFileName(folder & postfix & ".csv") Then
                                Dim errMsg As String = My.Resources.IllegalCharacterInThePath & vbCrLf & folder & postfix & ".csv"
                                MsgBox(errMsg, vbOKOnly + vbCritical)
                                txtHistory.Text += errMsg
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            End If


                            ' does exportfile already exist?
                            Dim info As New System.IO.FileInfo(folder & postfix & ".csv")
                            ' Only Yes continues. No, Cancel or closing the dialog returns to the
                            ' form, after restoring the button, cursor and culture.
                            If info.Exists Then
                                If MsgBox(Replace(My.Resources.ExportFileExists, "<PROJEKTNAME>", folder & postfix & ".csv"), vbCritical + vbYesNoCancel) <> vbYes Then
                                    DirectCast(sender, Button).Enabled = True
                                    Me.Cursor = Cursors.Default
                                    Application.DoEvents()
                                    'set the original culture settings for the current thread
                                    System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                    Exit Sub
                                End If
                            End If

                            Try
                                ' Ds2XL writes every table of the DataSet into this one file.
                                dataExport.Export(currentDataSet, folder & postfix & ".csv", VM.xPort.xpOutputFormat.xpCSV, True, True)
                            Catch exc As IOException
                                MsgBox(exc.Message & vbCrLf & Replace(My.Resources.PleaseExitTheFile, "<NAME>", folder & postfix), vbOKOnly + vbCritical)
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            Catch exc As Exception
                                MsgBox(exc.Message & vbCrLf & My.Resources.PleaseCorrectTheError, vbOKOnly + vbCritical)
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            End Try


                            ext = ".csv"
                            txtHistory.Text += folder & postfix & ext & " " & My.Resources.created & vbCrLf
                        Case "csv simple"

                        Case "xls"
                            If Not checkFileName(folder & postfix & ".xls") Then
                                Dim errMsg As String = My.Resources.IllegalCharacterInThePath & vbCrLf & folder & postfix & ".xls"
                                MsgBox(errMsg, vbOKOnly + vbCritical)
                                txtHistory.Text += errMsg
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            End If


                            ' does exportfile already exist?
                            Dim info As New System.IO.FileInfo(folder & postfix & ".xls")
                            If info.Exists Then
                                If MsgBox(Replace(My.Resources.ExportFileExists, "<PROJEKTNAME>", folder & postfix & ".xls"), vbCritical + vbYesNoCancel) <> vbYes Then
                                    DirectCast(sender, Button).Enabled = True
                                    Me.Cursor = Cursors.Default
                                    Application.DoEvents()
                                    'set the original culture settings for the current thread
                                    System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                    Exit Sub
                                End If
                            End If

                            Try
                                ' The xls case uses the formatted XLS output of Ds2XL rather than
                                ' plain CSV.
                                dataExport.Export(currentDataSet, folder & postfix & ".xls", VM.xPort.xpOutputFormat.xpFormattedXLS, True, True)
                            Catch exc As IOException
                                MsgBox(exc.Message & vbCrLf & Replace(My.Resources.PleaseExitTheFile, "<NAME>", folder & postfix), vbOKOnly + vbCritical)
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            Catch exc As Exception
                                MsgBox(exc.Message & vbCrLf & My.Resources.PleaseCorrectTheError, vbOKOnly + vbCritical)
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            End Try


                            ext = ".xls"
                            txtHistory.Text += folder & postfix & ext & " " & My.Resources.created & vbCrLf


                        Case "xlsx"
                            If Not checkFileName(folder & postfix & ".xlsx") Then
                                Dim errMsg As String = My.Resources.IllegalCharacterInThePath & vbCrLf & folder & postfix & ".xlsx"
                                MsgBox(errMsg, vbOKOnly + vbCritical)
                                txtHistory.Text += errMsg
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            End If


                            ' does exportfile already exist?
                            Dim info As New System.IO.FileInfo(folder & postfix & ".xlsx")
                            If info.Exists Then
                                If MsgBox(Replace(My.Resources.ExportFileExists, "<PROJEKTNAME>", folder & postfix & ".xlsx"), vbCritical + vbYesNoCancel) <> vbYes Then
                                    DirectCast(sender, Button).Enabled = True
                                    Me.Cursor = Cursors.Default
                                    Application.DoEvents()
                                    'set the original culture settings for the current thread
                                    System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                    Exit Sub
                                End If
                            End If

                            Try
                                Dim key As String = Nothing
                                ' xlsx files are written by ExportExcelProtocol instead of Ds2XL.
                                ' A HypropDataIteration source is passed with True, and every
                                ' other source is passed with key, which is Nothing here.
                                If TypeOf (currentData) Is HypropDataIteration Then
                                    ExportExcelProtocol(folder & postfix & ".xlsx", currentDataSet, currentData, True)
                                Else
                                    ExportExcelProtocol(folder & postfix & ".xlsx", currentDataSet, currentData, key)
                                End If

                            Catch exc As IOException
                                MsgBox(exc.Message & vbCrLf & Replace(My.Resources.PleaseExitTheFile, "<NAME>", folder & postfix), vbOKOnly + vbCritical)
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            Catch exc As Exception
                                MsgBox(exc.Message & vbCrLf & My.Resources.PleaseCorrectTheError, vbOKOnly + vbCritical)
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            End Try


                            ext = ".xlsx"
                            txtHistory.Text += folder & postfix & ext & " " & My.Resources.created & vbCrLf

                        Case "html"
                            If Not checkFileName(folder & postfix & ".html") Then
                                Dim errMsg As String = My.Resources.IllegalCharacterInThePath & vbCrLf & folder & postfix & ".html"
                                MsgBox(errMsg, vbOKOnly + vbCritical)
                                txtHistory.Text += errMsg
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            End If


                            ' does exportfile already exist?
                            Dim info As New System.IO.FileInfo(folder & postfix & ".html")
                            If info.Exists Then
                                If MsgBox(Replace(My.Resources.ExportFileExists, "<PROJEKTNAME>", folder & postfix & ".html"), vbCritical + vbYesNoCancel) <> vbYes Then
                                    DirectCast(sender, Button).Enabled = True
                                    Me.Cursor = Cursors.Default
                                    Application.DoEvents()
                                    'set the original culture settings for the current thread
                                    System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                    Exit Sub
                                End If
                            End If
                            Try
                                ' The html case writes the DataSet as HTML tables through the same
                                ' Ds2XL exporter.
                                dataExport.Export(currentDataSet, folder & postfix & ".html", VM.xPort.xpOutputFormat.xpHTMLTable, True, True)
                            Catch exc As IOException
                                MsgBox(exc.Message & vbCrLf & Replace(My.Resources.PleaseExitTheFile, "<NAME>", folder & postfix), vbOKOnly + vbCritical)
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            Catch exc As Exception
                                MsgBox(exc.Message & vbCrLf & My.Resources.PleaseCorrectTheError, vbOKOnly + vbCritical)
                                DirectCast(sender, Button).Enabled = True
                                Me.Cursor = Cursors.Default
                                Application.DoEvents()
                                'set the original culture settings for the current thread
                                System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                                Exit Sub
                            End Try

                            ext = ".html"
                            txtHistory.Text += folder & postfix & ext & " " & My.Resources.created & vbCrLf

                    End Select
                End If

            End If

            ' ####   export charts in the graphic tab  ####

            ' Export Charts
            If gbCharts.Checked Then

                ' ExportSizeChart holds the width and height separated by a colon. For example,
                ' 1200:800 gives exportSizeX 1200 and exportSizeY 800, which are passed to
                ' PngToFile as strings. Both values are read before the Try, so the Catch below
                ' does not handle errors in them.
                Dim exportSizeX As String = Split(My.Settings.ExportSizeChart, ":")(0)
                Dim exportSizeY As String = Split(My.Settings.ExportSizeChart, ":")(1)

                Try
                ' Retention chart
                If ckbRetention.Checked Then
                    ' The bottom title and large font are set only for the PNG and are reset right
                    ' after. The order set, export, reset must hold, or the on-screen chart keeps
                    ' the export look. When PngToFile throws, the Catch below resets every chart.
                    RetentionResultCurve2.PeString.MultiBottomTitles(0) = "www.renvador.example||" & postfix
                    RetentionResultCurve2.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Large
                    Me.RetentionResultCurve2.PeFunction.Image.PngToFile(exportSizeX, exportSizeY, folder & postfix & "_Retention.png")
                    RetentionResultCurve2.PeString.MultiBottomTitles(0) = ""
                    RetentionResultCurve2.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Medium
                    txtHistory.Text += folder & postfix & "_Retention.png " & My.Resources.created & vbCrLf
                End If

                ' Electrical conductivity
                If ckbConductivity.Checked Then
                    ' The conductivity chart follows the same set, export and reset order as the
                    ' retention chart, under its own file suffix.
                    ConductivityResultCurve2.PeString.MultiBottomTitles(0) = "www.renvador.example||" & postfix
                    ConductivityResultCurve2.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Large
                    Me.ConductivityResultCurve2.PeFunction.Image.PngToFile(exportSizeX, exportSizeY, folder & postfix & "_Conductivity.png")
                    ConductivityResultCurve2.PeString.MultiBottomTitles(0) = ""
                    ConductivityResultCurve2.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Medium
                    txtHistory.Text += folder & postfix & "_Conductivity.png " & My.Resources.created & vbCrLf
                End If

                ' Hydraulic conductivity vs. theta
                If ckbktheta.Checked Then
                    ' The hydraulic conductivity chart is handled in the same way and saved with
                    ' the _Ktheta suffix.
                    KThetaResultCurve2.PeString.MultiBottomTitles(0) = "www.renvador.example||" & postfix
                    KThetaResultCurve2.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Large
                    Me.KThetaResultCurve2.PeFunction.Image.PngToFile(exportSizeX, exportSizeY, folder & postfix & "_Ktheta.png")
                    KThetaResultCurve2.PeString.MultiBottomTitles(0) = ""
                    KThetaResultCurve2.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Medium
                    txtHistory.Text += folder & postfix & "_Ktheta.png " & My.Resources.created & vbCrLf
                End If


                ' tension curve export
                If ckbTension.Checked Then
                    ' The tension and weight PNG names share the _Tension and _Weight suffixes of
                    ' the csv(simple) files but end in .png, so the two sets of files do not
                    ' overwrite each other.
                    FormatTensionGraph.PeString.MultiBottomTitles(0) = "www.renvador.example||" & postfix
                    FormatTensionGraph.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Large
                    Me.FormatTensionGraph.PeFunction.Image.PngToFile(exportSizeX, exportSizeY, folder & postfix & "_Tension.png")
                    FormatTensionGraph.PeString.MultiBottomTitles(0) = ""
                    FormatTensionGraph.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Medium
                    txtHistory.Text += folder & postfix & "_Tension.png " & My.Resources.created & vbCrLf
                End If

                ' weight curve export
                If ckbWeight.Checked Then

                    ' The weight chart is the last chart exported. A failure in any earlier chart
                    ' skips it, because the Catch leaves the handler.
                    FormatScalesGraph.PeString.MultiBottomTitles(0) = "www.renvador.example||" & postfix
                    FormatScalesGraph.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Large
                    Me.FormatScalesGraph.PeFunction.Image.PngToFile(exportSizeX, exportSizeY, folder & postfix & "_Weight.png")
                    FormatScalesGraph.PeString.MultiBottomTitles(0) = ""
                    FormatScalesGraph.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Medium
                    txtHistory.Text += folder & postfix & "_Weight.png " & My.Resources.created & vbCrLf
                End If
                Catch exc As Exception
                    ' All five charts are reset, not only the one being exported, because the
                    ' Catch cannot tell which chart was between its set and reset steps. PNG files
                    ' written before the exception remain.
                    For Each chart As Gigasoft.ProEssentials.Pesgo In {RetentionResultCurve2, ConductivityResultCurve2, KThetaResultCurve2, FormatTensionGraph, FormatScalesGraph}
                        chart.PeString.MultiBottomTitles(0) = ""
                        chart.PeFont.FontSize = Gigasoft.ProEssentials.Enums.FontSize.Medium
                    Next
                    MsgBox(exc.Message & vbCrLf & My.Resources.PleaseCorrectTheError, vbOKOnly + vbCritical)
                    DirectCast(sender, Button).Enabled = True
                    Me.Cursor = Cursors.Default
                    Application.DoEvents()
                    'set the original culture settings for the current thread
                    System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo
                    Exit Sub
                End Try
            End If
        End If

        'set the original culture settings for the current thread
        System.Threading.Thread.CurrentThread.CurrentCulture = newCultureInfo

        ' #### automatic open the export folder in the explorer or directly the export file in the associated program ####
        If cboPostProcessing.SelectedIndex = 1 AndAlso folder <> "" Then

            ' Index 1 opens the export folder and index 2 opens the main export file; any other
            ' index does nothing. Both steps run after the original culture has been restored.
            Dim info As New System.IO.DirectoryInfo(folder)
            If info.Exists Then
                ' The folder is opened in Explorer only when it exists. Templates that resolve to
                ' an empty folder skip this step. Mono reads a backslash in the arguments as an escape,
                ' so the folder is given with the system's separator.
                System.Diagnostics.Process.Start("explorer", folder.Replace("\"c, IO.Path.DirectorySeparatorChar))
                System.Windows.Forms.Application.DoEvents()
            End If
        ElseIf cboPostProcessing.SelectedIndex = 2 AndAlso folder <> "" AndAlso postfix <> "" Then

            ' Only the file named by folder, postfix and ext can be opened. After a csv(simple)
            ' export that name is postfix.csv, which this branch does not write (it writes
            ' _Config.csv, _Tension.csv and _Weight.csv), so it is opened only if such a file
            ' already exists.
            Dim info As New System.IO.FileInfo(folder & postfix & ext)
            If info.Exists Then
                OpenWithSystem(folder & postfix & ext)
            End If
        End If
        ' Finally for all exports
        DirectCast(sender, Button).Enabled = True
        ' This is the normal end of every export. The button and cursor are restored here, as in
        ' each early exit above.
        Me.Cursor = Cursors.Default
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' The list separator of the csv exports, which the CSV import reads too.
    ''' </summary>
    Private Function ListSeparator() As Char
        ' An empty setting takes the first character of the culture's list separator; CChar keeps
        ' only that character when the separator is longer. The named settings map to tab,
        ' semicolon and space. Any other value leaves sepa at its default Char, ChrW(0).
        Dim sepa As Char
        Select Case My.Settings.ListSeparator
            Case ""
                sepa = CChar(CultureInfo.CurrentCulture.TextInfo.ListSeparator)
            Case "Tabulator"
                sepa = Chr(9)
            Case "Semicolon"
                sepa = ";"
            Case "Blank"
                sepa = CChar(" ")
        End Select
        Return sepa
    End Function

#End Region

End Class
