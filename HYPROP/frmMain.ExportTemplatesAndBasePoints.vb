' Turns three base-point grids into DataTables for a spreadsheet exporter, and keeps named export
' templates as .config files under Documents\HYPROP\ExportTemplate. Saving a template copies the
' form's folder, filename format, check boxes, post-processing choice and the first column of each
' grid into an ExportTemplate. It then writes the file, resets the form through Export_New and
' rebuilds the template combo box; loading a template copies those values back. The grids' editing
' text boxes get a KeyPress filter, so only characters suited to each grid can be typed.
' My.Settings remembers the last template name and export folder between runs.
Imports System.Globalization
Imports System.IO
Imports System.Media

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "ExportBasePoints"
    ''' <summary>
    ''' Adds one table for each grid that holds entries besides its trailing new-entry row, in the
    ''' order retention, conductivity, ThetaK. Each table has two Decimal columns named after the
    ''' grid headers and gets a bold Calibri header style on xporter. The function returns True on
    ''' every path.
    ''' </summary>
    Public Function ExportBasePoints_Export(ByVal Data As Object, ByRef dt As System.Data.DataTable(), ByRef xporter As VM.xPort.DS2XL) As Boolean

        ' Runs the update button's handler before any grid is read.
        cmdUpdateBasePoints_Click(Me, New System.EventArgs)

        ' A count of 1 means only the empty new-entry row is present, so that grid adds no table.
        If gridViewExportAddRetention.Rows.Count > 1 Then

            ' Starts a fresh one-slot array, replacing whatever the caller passed in dt. When this
            ' block is skipped, the later blocks grow the caller's array instead.
            ReDim dt(0)

            dt(0) = New System.Data.DataTable(My.Resources.BasePoints & "-" & RetentionResultCurve2.PeString.MainTitle)
            With dt(0)
                With .Columns
                    .Add(gridViewExportAddRetention.Columns(0).HeaderText, GetType(Decimal))
                    .Add(gridViewExportAddRetention.Columns(1).HeaderText, GetType(Decimal))
                End With
            End With
            ''Add Style for Table Header
            Dim headerstyle As VM.xPort.Style = New VM.xPort.Style("HeaderStyle_" & dt(0).TableName, dt(0).TableName, -1, 0, -1, dt(0).Columns.Count - 1)
            ' The style takes the table's name, which ties the bold header to this table on the
            ' exporter.
            Dim headerFont As Font
            headerFont = New System.Drawing.Font("Calibri", 11, FontStyle.Bold)
            headerstyle.Font = headerFont
            xporter.Styles.Add(headerstyle)

            For Each row As DataGridViewRow In gridViewExportAddRetention.Rows
                ' Skips rows whose first cell is empty, which includes the new-entry row.
                If row.Cells(0).Value <> "" Then
                    ' Both "." and "," become the current culture's decimal separator, so "1.5"
                    ' and "1,5" both read as 1.5 in any locale. Text holding both characters, such
                    ' as 1,234.5, ends up with two separators and CSng cannot convert it.
                    Dim value1 As Single = CSng(Replace(Replace(row.Cells(0).Value, ".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                    Dim value2 As Single = CSng(Replace(Replace(row.Cells(1).Value, ".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))

                    ' Widening a Single to Double brings out float noise, so 0.1 becomes
                    ' 0.100000001490116; rounding to 2 places stores 0.1.
                    dt(0).Rows.Add(Math.Round(CDbl(value1), 2), Math.Round(CDbl(value2), 2))
                End If
            Next

        End If

        If gridViewExportAddConductivity.Rows.Count > 1 Then
            ' Grows the array by one and keeps existing tables. For example, a Length of 1 becomes
            ' 2 and the new table goes in dt(1).
            ReDim Preserve dt(dt.Length)

            dt(dt.Length - 1) = New System.Data.DataTable(My.Resources.BasePoints & "-" & ConductivityResultCurve2.PeString.MainTitle)
            With dt(dt.Length - 1)
                With .Columns
                    .Add(gridViewExportAddConductivity.Columns(0).HeaderText, GetType(Decimal))
                    .Add(gridViewExportAddConductivity.Columns(1).HeaderText, GetType(Decimal))
                End With
            End With
            ''Add Style for Table Header
            Dim headerstyle As VM.xPort.Style = New VM.xPort.Style("HeaderStyle_" & dt(dt.Length - 1).TableName, dt(dt.Length - 1).TableName, -1, 0, -1, dt(dt.Length - 1).Columns.Count - 1)
            Dim headerFont As Font
            headerFont = New System.Drawing.Font("Calibri", 11, FontStyle.Bold)
            headerstyle.Font = headerFont
            xporter.Styles.Add(headerstyle)

            For Each row As DataGridViewRow In gridViewExportAddConductivity.Rows
                If row.Cells(0).Value <> "" Then
                    Dim value1 As Single = CSng(Replace(Replace(row.Cells(0).Value, ".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                    Dim value2 As Single = CSng(Replace(Replace(row.Cells(1).Value, ".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))

                    dt(dt.Length - 1).Rows.Add(Math.Round(CDbl(value1), 2), Math.Round(CDbl(value2), 2))
                End If
            Next


        End If

        ' Same steps as above, with the ThetaK grid and the K-Theta curve's title.
        If gridViewExportAddThetaK.Rows.Count > 1 Then
            ReDim Preserve dt(dt.Length)

            dt(dt.Length - 1) = New System.Data.DataTable(My.Resources.BasePoints & "-" & KThetaResultCurve1.PeString.MainTitle)
            With dt(dt.Length - 1)
                With .Columns
                    .Add(gridViewExportAddThetaK.Columns(0).HeaderText, GetType(Decimal))
                    .Add(gridViewExportAddThetaK.Columns(1).HeaderText, GetType(Decimal))
                End With
            End With
            ''Add Style for Table Header
            Dim headerstyle As VM.xPort.Style = New VM.xPort.Style("HeaderStyle_" & dt(dt.Length - 1).TableName, dt(dt.Length - 1).TableName, -1, 0, -1, dt(dt.Length - 1).Columns.Count - 1)
            Dim headerFont As Font
            headerFont = New System.Drawing.Font("Calibri", 11, FontStyle.Bold)
            headerstyle.Font = headerFont
            xporter.Styles.Add(headerstyle)

            For Each row As DataGridViewRow In gridViewExportAddThetaK.Rows
                If row.Cells(0).Value <> "" Then
                    Dim value1 As Single = CSng(Replace(Replace(row.Cells(0).Value, ".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                    Dim value2 As Single = CSng(Replace(Replace(row.Cells(1).Value, ".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), ",", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))

                    dt(dt.Length - 1).Rows.Add(Math.Round(CDbl(value1), 2), Math.Round(CDbl(value2), 2))
                End If
            Next

        End If

        Return True
    End Function

#End Region
#Region "ExportTemplate"
    ''' <summary>
    ''' Lets the user pick the export folder and saves it right away, so the choice outlasts a
    ''' restart even without a template.
    ''' </summary>
    Private Sub cmdBrowseExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseExport.Click
        Dim objFileCopyDialog As New System.Windows.Forms.FolderBrowserDialog

        objFileCopyDialog.Description = My.Resources.Pleaseselectpath
        objFileCopyDialog.SelectedPath = txtFolderExport.Text 'default value
        If objFileCopyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The stored path always ends with a backslash.
            txtFolderExport.Text = objFileCopyDialog.SelectedPath & "\"

            My.Settings.FolderExport = txtFolderExport.Text
            My.Settings.Save()
        End If


    End Sub
    ''' <summary>
    ''' Adds a name for each *.config file to the combo box without clearing it first, so callers
    ''' clear the items before calling this.
    ''' </summary>
    Private Sub LoadExportTemplates()
        Dim di As DirectoryInfo
        Try
            di = New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\HYPROP\ExportTemplate\")
        Catch ex As DirectoryNotFoundException
            di = Nothing
        End Try

        ' A missing folder simply leaves the list unchanged.
        If di IsNot Nothing AndAlso di.Exists Then
            For Each Fi As FileInfo In di.GetFiles("*.config")
                ' Replace removes every occurrence of the extension, so "Soil.config" is listed as
                ' "Soil".
                cboExportTemplateSelection.Items.Add(Replace(Fi.Name, Fi.Extension, ""))
            Next
        End If


    End Sub

    ''' <summary>
    ''' Returns False and leaves the form as it is when no file matches Name. Otherwise it copies
    ''' every stored setting onto the controls.
    ''' </summary>
    Private Function LoadExportTemplate(ByVal Name As String) As Boolean
        If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\HYPROP\ExportTemplate\" & Name & ".config") Then
            Dim ExportSettings As New ExportTemplate
            ' The fresh instance made above is replaced by the one that Load returns.
            ExportSettings = ExportTemplate.Load(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\HYPROP\ExportTemplate\" & Name & ".config")

            With ExportSettings

                txtFolderExport.Text = .txtFolderExport

                txtExportFilenameFormat.Text = .txtExportFilenameFormat

                ckbMeasuredValues.Checked = .ckbMeasuredValues
                ' The spline support point check box is stored in the template field named
                ' ckbResults.
                ckbSplineSupportPoints.Checked = .ckbResults
                ckbRetention.Checked = .ckbRetention
                ckbConductivity.Checked = .ckbConductivity
                ckbTension.Checked = .ckbTension
                ckbWeight.Checked = .ckbWeight

                cboPostProcessing.SelectedIndex = .cbocboPostProcessingSelectedIndex

                ' A grid is cleared and refilled only when the template holds an array for it;
                ' otherwise its current rows stay. Only the first column comes back, because the
                ' second is always saved as 0.
                If .gridViewExportAddRetention IsNot Nothing Then
                    gridViewExportAddRetention.Rows.Clear()
                    For rowNumber As Integer = 0 To .gridViewExportAddRetention.Length - 1
                        ' After Clear only the new-entry row is left, so each added row lands at
                        ' index rowNumber.
                        gridViewExportAddRetention.Rows.Add()
                        gridViewExportAddRetention.Rows(rowNumber).Cells(0).Value = .gridViewExportAddRetention(rowNumber).Cell1

                    Next
                End If

                If .gridViewExportAddConductivity IsNot Nothing Then
                    gridViewExportAddConductivity.Rows.Clear()
                    For rowNumber As Integer = 0 To .gridViewExportAddConductivity.Length - 1
                        gridViewExportAddConductivity.Rows.Add()
                        gridViewExportAddConductivity.Rows(rowNumber).Cells(0).Value = .gridViewExportAddConductivity(rowNumber).Cell1

                    Next
                End If

                If .gridViewExportAddThetaK IsNot Nothing Then
                    gridViewExportAddThetaK.Rows.Clear()
                    For rowNumber As Integer = 0 To .gridViewExportAddThetaK.Length - 1
                        gridViewExportAddThetaK.Rows.Add()
                        gridViewExportAddThetaK.Rows(rowNumber).Cells(0).Value = .gridViewExportAddThetaK(rowNumber).Cell1
                    Next
                End If

                txtHistory.Text = "" 'do not overload user with too much information!

                ' Shows the name stored inside the file, while the setting below keeps the file
                ' name that was passed in.
                cboExportTemplateSelection.Text = .Name

                My.Settings.ExportTemplateName = Name
                My.Settings.Save()

            End With
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds an ExportTemplate from the current form and saves it. On success it stores the name
    ''' as the startup template, resets the form and reloads the list.
    ''' </summary>
    Private Sub SaveExportTemplates(ByVal Name As String)

        Dim ExportSettings As New ExportTemplate
        With ExportSettings
            .Name = Name

            .txtFolderExport = txtFolderExport.Text

            .txtExportFilenameFormat = txtExportFilenameFormat.Text

            .ckbMeasuredValues = ckbMeasuredValues.Checked
            .ckbResults = ckbSplineSupportPoints.Checked
            .ckbRetention = ckbRetention.Checked
            .ckbConductivity = ckbConductivity.Checked
            .ckbTension = ckbTension.Checked
            .ckbWeight = ckbWeight.Checked

            .cbocboPostProcessingSelectedIndex = cboPostProcessing.SelectedIndex

            ' The upper bound Rows.Count - 2 leaves out the trailing new-entry row. Four rows give
            ' indices 0 to 2, and a grid holding only the new-entry row gives an empty array, so
            ' the loop does not run.
            ReDim .gridViewExportAddRetention(gridViewExportAddRetention.Rows.Count - 2)
            For rowNumber As Integer = 0 To gridViewExportAddRetention.Rows.Count - 2
                ' Empty cells are saved here too, unlike the export, which skips them.
                .gridViewExportAddRetention(rowNumber).Cell1 = gridViewExportAddRetention.Rows(rowNumber).Cells(0).Value
                .gridViewExportAddRetention(rowNumber).Cell2 = 0
            Next

            ReDim .gridViewExportAddConductivity(gridViewExportAddConductivity.Rows.Count - 2)
            For rowNumber As Integer = 0 To gridViewExportAddConductivity.Rows.Count - 2
                .gridViewExportAddConductivity(rowNumber).Cell1 = gridViewExportAddConductivity.Rows(rowNumber).Cells(0).Value
                .gridViewExportAddConductivity(rowNumber).Cell2 = 0
            Next

            ReDim .gridViewExportAddThetaK(gridViewExportAddThetaK.Rows.Count - 2)
            For rowNumber As Integer = 0 To gridViewExportAddThetaK.Rows.Count - 2
                .gridViewExportAddThetaK(rowNumber).Cell1 = gridViewExportAddThetaK.Rows(rowNumber).Cells(0).Value
                .gridViewExportAddThetaK(rowNumber).Cell2 = 0
            Next

        End With

        ' When Save returns False, the form and the list stay as they are.
        If ExportSettings.Save() Then

            My.Settings.ExportTemplateName = Name 'must store the Template name to reload it next time the program is started up
            My.Settings.Save()

            Export_New()
            cboExportTemplateSelection.Items.Clear()
            LoadExportTemplates()

        End If

    End Sub

    Private Sub cboExportTemplateSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExportTemplateSelection.SelectedIndexChanged

        ' Loads whatever text the combo box shows; a name without a file does nothing.
        LoadExportTemplate(cboExportTemplateSelection.Text)

    End Sub

    Private Sub tooExportTemplateNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tooExportTemplateNew.Click

        Export_New()

    End Sub

    Private Sub tooExportTemplateSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tooExportTemplateSave.Click
        Dim Name As String
        Name = cboExportTemplateSelection.Text
        ' "..." stands for a template with no name yet, so the user is asked for one. InputBox
        ' returns "" on cancel, and that aborts the save with a message.
        If cboExportTemplateSelection.Text = "..." Then
            Name = InputBox(My.Resources.PleaseChooseaNameForTheTemplate)
            If Name <> "" Then
                cboExportTemplateSelection.Text = Name
            Else
                MsgBox(My.Resources.TemplateWasNotSaved, MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        ' The combo text equals Name at this point, both after a prompt and when the name was
        ' already set.
        SaveExportTemplates(cboExportTemplateSelection.Text)

    End Sub

    Private Sub tooExportTemplateDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tooExportTemplateDelete.Click

        ' The "..." placeholder has no file, so nothing is deleted for it.
        If cboExportTemplateSelection.Text <> "..." Then
            If MsgBox(Replace(My.Resources.AreYouSureToDeleteTheTemplate, "<Name>", cboExportTemplateSelection.Text), MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                ' Any error while deleting is ignored, but the form is still reset and the list
                ' rebuilt.
                Try
                    Dim fi As New IO.FileInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\HYPROP\ExportTemplate\" & cboExportTemplateSelection.Text & ".config")
                    fi.Delete()
                Catch ex As Exception

                End Try
                Export_New()
                cboExportTemplateSelection.Items.Clear()
                LoadExportTemplates()
            End If
        End If

    End Sub
#End Region

#Region "Measured  And Base Points extras"

    ''' <summary>
    ''' Blocks the Return key and any key the validator rejects by marking the event as handled.
    ''' </summary>
    Private Sub BasePoint_Validating_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        'ValidateKeyPress
        If (Asc(e.KeyChar) = System.Windows.Forms.Keys.Return) Or _
           (BasePoint_ValidateKeyPress(sender, e.KeyChar) = False) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The grid reuses its editing text box for many cells, so the handler is removed before it is
    ''' added again; otherwise one keystroke would run it several times. The text box is given the
    ''' grid's name so the validator can tell which grid it serves.
    ''' </summary>
    Private Sub gridViewExport_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles gridViewExportAddThetaK.EditingControlShowing, gridViewExportAddConductivity.EditingControlShowing, gridViewExportAddRetention.EditingControlShowing
        Dim box As TextBox = e.Control
        box.Name = sender.name
        RemoveHandler box.KeyPress, AddressOf BasePoint_Validating_KeyPress
        AddHandler box.KeyPress, AddressOf BasePoint_Validating_KeyPress
    End Sub

    Public Function BasePoint_ValidateKeyPress(ByVal text As Object, ByVal KeyChar As Char) As Boolean
        ' Backspace is always allowed, whichever grid is edited.
        If KeyChar = ChrW(8) Then
            Return True
        End If

        ' Retention and conductivity accept digits and the culture's decimal separator. ThetaK
        ' also accepts "-", so negative values can be typed there.
        Select Case text.Name
            Case gridViewExportAddRetention.Name
                If IsNumeric(KeyChar) = True Or KeyChar = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then
                    Return True
                End If
            Case gridViewExportAddConductivity.Name
                If IsNumeric(KeyChar) = True Or KeyChar = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then
                    Return True
                End If
            Case gridViewExportAddThetaK.Name
                If IsNumeric(KeyChar) = True Or KeyChar = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Or KeyChar = "-" Then
                    Return True
                End If
        End Select
        ' Any other key plays the asterisk sound and is rejected.
        SystemSounds.Asterisk.Play()
        Return False
    End Function
#End Region
End Class
