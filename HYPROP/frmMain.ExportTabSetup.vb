' Builds the DataTables that export the fitting correlation matrix and the fit statistics, and
' sets up, resets and persists the export tab's controls. Both export functions add a bold header
' style for their table to the shared xporter and hand the new table back through the ByRef dt.
' Data is typed Object, so members such as OUTKORR and STATARR are bound late, at run time.
' Export_New loads the saved template first and sets defaults only if that fails, while
' Export_Reset clears the saved template name. The context-menu handlers edit whichever grid
' opened the menu.
Imports System.IO
Imports VM.xPort

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Export FittingFunctionCorrelationMatrix to DataTable
    ''' </summary>
    ''' <param name="Data">Reference to Data</param>
    ''' <returns>True if a correlation matrix was exported</returns>
    Public Function FittingCorrelationMatrix_Export(ByVal Data As Object, _
                                           ByRef dt As System.Data.DataTable, _
                                           ByRef xporter As DS2XL) As Boolean

        ' Exc Objekttype
        ' Typ noch nicht bekannt
        If Not Data.OUTKORR Is Nothing Then

            ' The table name joins the tab caption with the button caption, minus "Parameter" and
            ' all spaces; e.g. "Fitting" and "Parameter Correlation Matrix" give
            ' "FittingCorrelationMatrix".
            dt = New System.Data.DataTable(Me.tabFitting.Text & Replace(Replace(Me.cmdCorrelationMatrix.Text, "Parameter", ""), " ", ""))

            Dim selector As ModelSelector = New ModelSelector
            ' The model chosen from IN_FUNKTYP supplies the parameter names that become the
            ' matrix's column headers.
            Dim ActiveModel As ModelSelector.Model = selector.SelectModel(Data.IN_FUNKTYP)


            '+++++++++++++++++++++++++++++++++++++++++++++
            'Messwerte: Spaltengenerierung
            ' Spaltendefinitionen die immer existieren
            With dt.Columns
                ' Column 0 holds the row label, so the parameter columns start at index 1, and the
                ' count is 1 plus the retention plus the conductivity parameters.
                .Add(" ", GetType(System.String)) 'Nummerierung
                ' Mit Monikarnamen
                For k_loop As Integer = 0 To ActiveModel.RetentionModelParameter.Length - 1
                    .Add(ActiveModel.RetentionModelParameter(k_loop).ParameterName.ToString, GetType(System.Double))
                Next
                ' Mit Monikarnamen
                For k_loop As Integer = 0 To ActiveModel.ConductivityModelParameter.Length - 1
                    .Add(ActiveModel.ConductivityModelParameter(k_loop).ParameterName.ToString, GetType(System.Double))
                Next

            End With
            '+++++++++++++++++++++++++++++++++++++++++++++


            Dim style As VM.xPort.Style = New VM.xPort.Style("HeaderStyle_" & dt.TableName, dt.TableName, -1, 0, -1, dt.Columns.Count - 1)
            ' Create a simple font
            Dim FontBold As Font = New Font("Calibri", 11, FontStyle.Bold)
            ' Add format information to Style
            style.Font = FontBold
            ' Add style to export
            xporter.Styles.Add(style)

            Dim Row As DataRow

            '+++++++++++++++++++++++++++++++++++++++++++++
            ' Die einzelnen Messwerte
            For m_loop As Integer = 0 To UBound(Data.OUTKORR, 1)

                '+++++++++++++++++++++++++++++++++++++++++++++
                Row = dt.NewRow()
                ' Row m is labelled with the header of column m+1, so OUTKORR's first dimension
                ' must not exceed the number of parameter columns.
                Row(0) = dt.Columns(m_loop + 1).ColumnName

                '+++++++++++++++++++++++++++++++++++++++++++++
                For k_loop As Integer = 0 To UBound(Data.OUTKORR, 1)
                    ' The inner loop also uses dimension 1, so OUTKORR is read as square. Each
                    ' value is rounded to three places and formatted, e.g. 0.98765 becomes
                    ' "0.988", before it is stored in a Double column.
                    Row(k_loop + 1) = Format(Math.Round(Data.OUTKORR(m_loop, k_loop), 3), "#0.000")
                Next
                dt.Rows.Add(Row)
                '+++++++++++++++++++++++++++++++++++++++++++++

            Next

            '+++++++++++++++++++++++++++++++++++++++++++++

            Return True

        End If

        ' With no OUTKORR, dt is left as the caller passed it and nothing is added to xporter.
        Return False

    End Function

    ''' <summary>
    ''' Export FittingFunctionStatistics to DataTable
    ''' </summary>
    ''' <param name="Data">Reference to Data</param>
    ''' <returns>True</returns>
    Public Function FittingStatistics_Export(ByVal Data As Object, _
                                            ByRef dt As System.Data.DataTable, _
                                            ByRef xporter As DS2XL) As Boolean

        ' Named from the fitting tab caption and the statistics group box caption, joined by "-".
        dt = New System.Data.DataTable(Me.tabFitting.Text & "-" & Me.gbStatisticalAnalysis.Text)

        With dt.Columns
            ' Both columns are strings, so the numbers below are stored already formatted.
            .Add(My.Resources.Resources.Name, GetType(System.String))
            .Add(My.Resources.Resources.Value, GetType(System.String))
        End With

        Dim style As VM.xPort.Style = New VM.xPort.Style("HeaderStyle_" & dt.TableName, dt.TableName, -1, 0, -1, dt.Columns.Count - 1)
        ' Create a simple font
        Dim FontBold As Font = New Font("Calibri", 11, FontStyle.Bold)
        ' Add format information to Style
        style.Font = FontBold
        ' Add style to export
        xporter.Styles.Add(style)

        ' STATARR entries 0 and 1 are rounded to four places, e.g. 0.123456 gives "0.1235", and
        ' entry 12 is rounded to a whole number, e.g. 37.6 gives "38".
        If Not Data.STATARR Is Nothing Then
            dt.Rows.Add(Me.lblStatisticalAnalysis1.Text, Format(Math.Round(Data.STATARR(0), 4), "0.0000"))
            dt.Rows.Add(Me.lblStatisticalAnalysis2.Text, Format(Math.Round(Data.STATARR(1), 4), "0.0000"))
            dt.Rows.Add(Me.lblStatisticalAnalysis3.Text, Format(Math.Round(Data.STATARR(12), 0), "0"))
        Else
            ' Without statistics the same three labelled rows are written with "-", so the table
            ' always has three rows.
            dt.Rows.Add(Me.lblStatisticalAnalysis1.Text, "-")
            dt.Rows.Add(Me.lblStatisticalAnalysis2.Text, "-")
            dt.Rows.Add(Me.lblStatisticalAnalysis3.Text, "-")
        End If

        ' The result is always True, unlike the correlation export.
        Return True
    End Function

    Public Sub Export_New()
        ' If a saved template loads successfully, it supplies all settings and none of the
        ' defaults below are applied.
        If Not My.Settings.ExportTemplateName = "" Then
            If Me.LoadExportTemplate(My.Settings.ExportTemplateName) Then
                Return
            End If
        End If
        Me.cboExportTemplateSelection.Text = "..."
        Me.txtHistory.Text = ""
        ' With no saved folder, the default is a HYPROP folder under the user's Documents. If
        ' Documents is not found, the field is left empty.
        If My.Settings.FolderExport = "" Then
            Try
                Me.txtFolderExport.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\HYPROP\"
            Catch ex As DirectoryNotFoundException
                Me.txtFolderExport.Text = ""
            End Try
        Else
            Try
                ' A saved folder is used only if it still exists. Any other exception leaves the
                ' field's current text unchanged.
                If Directory.Exists(My.Settings.FolderExport) Then
                    Me.txtFolderExport.Text = My.Settings.FolderExport
                Else
                    Me.txtFolderExport.Text = ""
                End If
            Catch ex1 As Exception

            End Try
        End If

        ' An existing filename format is kept and only an empty one is defaulted. Note that the
        ' format handler below can overwrite it again.
        Me.txtExportFilenameFormat.Text = IIf(Me.txtExportFilenameFormat.Text = "", "<Date><Samplename>", Me.txtExportFilenameFormat.Text)

        Me.ckbMeasuredValues.Checked = True
        Me.ckbSplineSupportPoints.Checked = True
        Me.ckbRetention.Checked = True
        Me.ckbConductivity.Checked = True
        Me.ckbTension.Checked = True
        Me.ckbTension.Visible = True
        Me.ckbWeight.Checked = True
        Me.ckbWeight.Visible = True
        Me.gridViewExportAddRetention.Rows.Clear()
        Me.gridViewExportAddConductivity.Rows.Clear()
        Me.gridViewExportAddThetaK.Rows.Clear()

        Me.cboPostProcessing.SelectedIndex = 0

        Me.cboSelectExportFormat.Items.Clear()
        ' This list includes "csv(simple)", which the list in Export_Reset does not.
        Me.cboSelectExportFormat.Items.AddRange(New Object() {"csv", "csv(simple)", "xls", "xlsx", "HYDRUS Table"})

        ' These seed the retention grid with three default rows, each with an empty second cell.
        Me.gridViewExportAddRetention.Rows.Add(New Object() {"1.8", ""})
        Me.gridViewExportAddRetention.Rows.Add(New Object() {"2.5", ""})
        Me.gridViewExportAddRetention.Rows.Add(New Object() {"4.2", ""})

        Dim _Index As Integer = -1
        Dim i As Integer
        For i = 0 To Me.cboSelectExportFormat.Items.Count - 1
            ' None of the items contain Like's wildcard characters, so each test is in effect an
            ' exact match. The last matching index wins.
            If My.Settings.ExportFormat Like Me.cboSelectExportFormat.Items(i).ToString Then
                _Index = i
            End If
        Next i

        ' Setting SelectedIndex raises cboSelectExportFormat_SelectedIndexChanged, which rewrites
        ' the filename format and saves the format again. If there is no match, the selection is
        ' left untouched.
        If _Index <> -1 Then
            Me.cboSelectExportFormat.SelectedIndex = _Index
        End If

    End Sub

    ''' <summary>
    ''' Applies fixed defaults without consulting any saved settings, and hides and unchecks the
    ''' tension and weight options.
    ''' </summary>
    Public Sub Export_Reset()

        Me.cboExportTemplateSelection.Text = "..."
        Me.txtHistory.Text = ""
        Try
            Me.txtFolderExport.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\HYPROP\"
        Catch ex As DirectoryNotFoundException
            Me.txtFolderExport.Text = ""
        End Try

        Me.txtExportFilenameFormat.Text = "<Date><Samplename>"

        Me.ckbSplineSupportPoints.Checked = True
        Me.ckbRetention.Checked = True
        Me.ckbConductivity.Checked = True
        '-------------------------------------------------------------------------------
        'Neue Optionen
        Me.ckbTension.Checked = False
        Me.ckbTension.Visible = False
        Me.ckbWeight.Checked = False
        Me.ckbWeight.Visible = False
        Me.gridViewExportAddRetention.Rows.Clear()
        Me.gridViewExportAddConductivity.Rows.Clear()
        Me.gridViewExportAddThetaK.Rows.Clear()
        '-------------------------------------------------------------------------------
        Me.cboPostProcessing.SelectedIndex = 0
        '-------------------------------------------------------------------------------
        Me.cboSelectExportFormat.Items.Clear()
        Me.cboSelectExportFormat.Items.AddRange(New Object() {"csv", "xls", "xlsx", "HYDRUS Table"})

        Me.cboSelectExportFormat.Text = "xlsx"

        ' Clearing the saved template name makes the next Export_New skip template loading and
        ' apply its defaults.
        My.Settings.ExportTemplateName = ""
        My.Settings.Save()

    End Sub

    Public Sub Export_Refresh(ByVal Data As HypropData)

    End Sub

    Public Sub Export_Refresh(ByVal Data As HypropDataIteration)

    End Sub

    ''' <summary>
    ''' The menu's SourceControl identifies the grid it was opened on, so this handler works for any
    ''' grid that shares the menu. The uncommitted new row is skipped.
    ''' </summary>
    Private Sub tsmiDeleteRowBasePoints_Click(sender As System.Object, e As System.EventArgs) Handles tsmiDeleteRowBasePoints.Click
        Dim menuItem = TryCast(sender, ToolStripMenuItem)
        Dim contextMenu = TryCast(menuItem.Owner, ContextMenuStrip)
        Dim sourceControl = TryCast(contextMenu.SourceControl, DataGridView)
        If Not sourceControl.CurrentRow.IsNewRow Then
            sourceControl.Rows.Remove(sourceControl.CurrentRow)
        End If
    End Sub

    Private Sub tsmiAddRowBasePoints_Click(sender As System.Object, e As System.EventArgs) Handles tsmiAddRowBasePoints.Click
        Dim menuItem = TryCast(sender, ToolStripMenuItem)
        Dim contextMenu = TryCast(menuItem.Owner, ContextMenuStrip)
        Dim sourceControl = TryCast(contextMenu.SourceControl, DataGridView)
        ' Inserts a blank row above the current row, so the grid must have a current row.
        sourceControl.Rows.Insert(sourceControl.CurrentRow.Index, New DataGridViewRow)
    End Sub

    Private Sub tsmiDeleteContentRowBasePoints_Click(sender As System.Object, e As System.EventArgs) Handles tsmiDeleteContentRowBasePoints.Click
        Dim menuItem = TryCast(sender, ToolStripMenuItem)
        Dim contextMenu = TryCast(menuItem.Owner, ContextMenuStrip)
        Dim sourceControl = TryCast(contextMenu.SourceControl, DataGridView)
        ' Removes every row of the grid that opened the menu, including the default rows seeded by
        ' Export_New.
        sourceControl.Rows.Clear()
    End Sub

    Private Sub cboSelectExportFormat_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboSelectExportFormat.SelectedIndexChanged
        ' Both "csv(simple)" and "HYDRUS Table" disable the content options. HYDRUS Table also
        ' uses the fixed file name "MATER.IN" instead of the date/sample pattern.
        If sender.text = "csv(simple)" Then
            Me.txtExportFilenameFormat.Text = "<Date>_<Samplename>"
            Me.gbContent.Enabled = False
        ElseIf sender.text = "HYDRUS Table" Then
            Me.txtExportFilenameFormat.Text = "MATER.IN"
            Me.gbContent.Enabled = False
        Else
            Me.txtExportFilenameFormat.Text = "<Date>_<Samplename>"
            Me.gbContent.Enabled = True
        End If

        ' The choice is saved immediately, and Export_New reads it back to restore the selection.
        My.Settings.ExportFormat = sender.text
        My.Settings.Save()
    End Sub

    Private Function checkFileName(ByVal file As String) As Boolean
        Try
            ' True only for a path that is already absolute and normalized, e.g. "a.txt" resolves
            ' against the current directory and gives False; invalid or empty paths throw and give
            ' False. Backslashes count as separators, as they do on Windows.
            file = file.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
            Return (System.IO.Path.GetFullPath(file) = file)
        Catch
        End Try
        Return False
    End Function

End Class
