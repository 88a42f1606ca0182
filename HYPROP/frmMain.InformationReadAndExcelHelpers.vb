' Copies the sample information from the form's controls into a HypropData object, turns that data
' back into a separator-delimited text block, and builds single-cell export styles. It also holds
' ClosedXML helpers that write values, DataTables or lists of arrays into a workbook template. The
' template is addressed either by a cell name or by a placeholder text that is searched for in all
' used cells. Information_Read must fill Data before Information_Export formats it. All ClosedXML
' helpers swallow their exceptions, so a failed write leaves the workbook unchanged at that spot.
Option Strict On
Imports ClosedXML.Excel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Information"

    ''' <summary>
    ''' Returns False as soon as any CDbl or CSng conversion of a text box fails, which covers an
    ''' empty or non-numeric entry under the current culture. Fields assigned before the failing
    ''' line keep their new values.
    ''' </summary>
    Public Function Information_Read(ByVal Data As HypropData) As Boolean


        Try
            Data.SampleName = txtSampleName.Text
            Data.TypeSampleRing = CByte(cboTypOfSampleRing.SelectedIndex)
            Data.V = CDbl(lblVeffective.Text)
            Data.A = CDbl(txtA.Text)
            Data.Zcol = CDbl(txtZcol.Text)
            ' Stores Z1 and Z2 as differences from Zcol; for example, Zcol 5.0 and a Z1 entry of
            ' 1.25 give Z1 = 3.75.
            Data.Z1 = CDbl(txtZcol.Text) - CDbl(txtZ1.Text)
            Data.Z2 = CDbl(txtZcol.Text) - CDbl(txtZ2.Text)
            Data.MK_Weight = CSng(txtMK_Weight.Text)
            ' Only this weight may be left blank; it then becomes NaN, and Information_Export
            ' writes it as the culture's NaN symbol.
            If txtSoilsamplering_Weight.Text = "" Then
                Data.Soilsamplering_Weight = Single.NaN
            Else
                Data.Soilsamplering_Weight = CSng(txtSoilsamplering_Weight.Text)
            End If
            Data.BubbelPointTop = CSng(txtBubbelPointTop.Text)
            Data.BubbelPointBottom = CSng(txtBubbelPointBottom.Text)
            Data.DensitySoildSubstance = CSng(txtDensitySoildSubstance.Text)
            Data.sigma_h = CSng(txtsigma_h.Text)
            Data.sigma_w = CSng(txtsigma_w.Text)

            Data.VolumeCorrection = CSng(txtVolumeCorrection.Text)
            Data.Weight.WeightCorrection = CSng(txtWeightCorrection.Text)

            Data.Tension.OffsetBottomCorrection = CSng(txtBottomTensiometerCorrection.Text)
            Data.Tension.OffsetTopCorrection = CSng(txtTopTensiometerCorrection.Text)

            Data.Note = rtxtNote.Text
            If dgvNotes.Rows.Count > 0 Then
                ' The upper bound Count - 2 leaves out the grid's last row; for example, 4 rows
                ' give Notes(0 To 2, 0 To 1) and three copied rows. With a single row the array
                ' gets no rows and the loop does not run.
                ReDim Data.Notes(dgvNotes.Rows.Count - 2, 1)
                For row As Integer = 0 To dgvNotes.Rows.Count - 2
                    ' Empty cells become "" so that no Notes entry stays Nothing.
                    Data.Notes(row, 0) = IIf(dgvNotes.Rows(row).Cells(colDescription.Name).Value Is Nothing, "", dgvNotes.Rows(row).Cells(colDescription.Name).Value)
                    Data.Notes(row, 1) = IIf(dgvNotes.Rows(row).Cells(colValue.Name).Value Is Nothing, "", dgvNotes.Rows(row).Cells(colValue.Name).Value)
                Next
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


    Public Sub Information_SetUserRights(ByVal User As Access)

        Select Case User
            Case Access.Admin, Access.UltimateUser, Access.PowerUser
            Case Access.PublicUser
        End Select

    End Sub


#End Region

#Region "Export"



    ''' <summary>
    ''' Builds a one-cell style by passing the same row and column as start and end, named from the
    ''' table name, row and column run together; for example, "Data", 2, 5 gives "Data25".
    ''' </summary>
    Public Function GeneratedExportStyle(ByVal TableName As String, ByVal row As Integer, ByVal column As Integer, Optional FormatType As Object = Nothing) As VM.xPort.Style

        Dim Style As New VM.xPort.Style(TableName & row & column, TableName, row, column, row, column)

        ' Only the runtime type of FormatType is checked. Nothing yields bold Calibri 11, and any
        ' type other than DateTime or Double leaves the style at its defaults.
        If FormatType Is Nothing Then
            Dim Font As New System.Drawing.Font("Calibri", 11, FontStyle.Bold)
            Style.Font = Font

        ElseIf FormatType.GetType Is GetType(DateTime) Then
            Style.FormatIndex = VM.xPort.Style.xpFormat.User
            Style.Format = "dd.mm.yyyy hh:mm:ss"
        ElseIf FormatType.GetType Is GetType(Double) Then
            Style.FormatIndex = VM.xPort.Style.xpFormat.User
            Style.Format = "0.00"

        End If

        Return Style
    End Function


    ''' <summary>
    ''' Each line is a label caption, the separator and the value, and no newline follows the last
    ''' line. The number of decimals is fixed per field, so V is rounded to a whole number.
    ''' </summary>
    Public Function Information_Export(ByVal Data As HypropData, ByVal CharacterSeparated As Char) As String
        Dim ExportString As String

        ExportString = lblSampleName.Text & CharacterSeparated & Data.SampleName & vbNewLine
        ExportString += lblV.Text & CharacterSeparated & Data.V.ToString("0") & vbNewLine
        ExportString += lblZcol.Text & CharacterSeparated & Data.Zcol.ToString("0.00") & vbNewLine
        ExportString += lblZ1.Text & CharacterSeparated & Data.Z1.ToString("0.00") & vbNewLine
        ExportString += lblZ2.Text & CharacterSeparated & Data.Z2.ToString("0.00") & vbNewLine
        ExportString += lblMK_Weight.Text & CharacterSeparated & Data.MK_Weight.ToString("0.0") & vbNewLine
        ExportString += lblSoilsamplering_Weight.Text & CharacterSeparated & Data.Soilsamplering_Weight.ToString("0.0") & vbNewLine
        ExportString += lblBubbelPointTop.Text & CharacterSeparated & Data.BubbelPointTop.ToString("0.0") & vbNewLine
        ExportString += lblBubbelPointBottom.Text & CharacterSeparated & Data.BubbelPointBottom.ToString("0.0") & vbNewLine
        ExportString += lblDensitySoildSubstance.Text & CharacterSeparated & Data.DensitySoildSubstance.ToString("0.00") & vbNewLine
        ExportString += lblsigma_h.Text & CharacterSeparated & Data.sigma_h.ToString("0.00") & vbNewLine
        ExportString += lblsigma_w.Text & CharacterSeparated & Data.sigma_w.ToString("0.00") & vbNewLine
        ExportString += lblBusnumber.Text & CharacterSeparated & Data.Busnumber & vbNewLine
        ExportString += lblSubaddress.Text & CharacterSeparated & Data.Subaddress & vbNewLine
        ExportString += lblSerialNumber.Text & CharacterSeparated & Data.MKSerialNumber & vbNewLine
        ExportString += lblMKName.Text & CharacterSeparated & Data.MKName

        Return ExportString
    End Function

#End Region

#Region "ClosedXML"

    ''' <summary>
    ''' Looks up the cell by workbook name. An unknown name, or a Nothing value that fails at
    ''' ToString, ends in the empty Catch without writing anything.
    ''' </summary>
    Private Sub FillCellWithValue(ByVal wb As XLWorkbook, ByVal strCellName As String, ByVal objCellValue As Object)

        Try
            Dim xlCell As IXLCell = wb.Cell(strCellName)
            ' Removes the space from "n. def." before it is written.
            If objCellValue.ToString.Equals("n. def.") Then
                xlCell.Value = "n.def."
            Else
                xlCell.Value = objCellValue
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Scans sheets, used rows and used cells in order and fills only the first cell whose trimmed
    ''' text equals strWildcard, so any later copies of the placeholder stay as they are.
    ''' </summary>
    Private Sub FindCellWithWildcard(ByVal wb As XLWorkbook, ByVal strWildcard As String, ByVal objCellValue As Object)

        Try
            For Each xlSheet As IXLWorksheet In wb.Worksheets
                For Each xlRow As IXLRow In xlSheet.RowsUsed()
                    For Each xlCell As IXLCell In xlRow.CellsUsed()
                        If Trim(CStr(xlCell.Value)) = strWildcard Then
                            ' A Nothing value clears the placeholder to an empty string rather
                            ' than leaving its text.
                            If objCellValue Is Nothing Then
                                xlCell.Value = ""
                                Exit Sub
                            End If
                            If objCellValue.ToString.Equals("n. def.") Then
                                xlCell.Value = "n.def."
                            Else
                                xlCell.Value = objCellValue
                            End If
                            Exit Sub
                        End If
                    Next
                Next
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Anchors an Excel table of DT at the first matching placeholder cell, so the table's header
    ''' row overwrites the placeholder. The whole table is then set to a transparent fill and black
    ''' font.
    ''' </summary>
    Private Sub FindRangeAndFillWithDT(ByVal wb As XLWorkbook, ByVal strRangeWildcard As String, ByVal DT As System.Data.DataTable)

        Try
            For Each xlSheet As IXLWorksheet In wb.Worksheets
                For Each xlRow As IXLRow In xlSheet.RowsUsed()
                    For Each xlCell As IXLCell In xlRow.CellsUsed()
                        If Trim(CStr(xlCell.Value)) = strRangeWildcard Then
                            With xlCell.InsertTable(DT).Style
                                .Fill.BackgroundColor = XLColor.Transparent
                                .Font.FontColor = XLColor.Black
                            End With
                            Exit Sub
                        End If
                    Next
                Next
            Next
        Catch ex As Exception
        End Try

    End Sub


    Private Sub FillRangeWithValues(ByVal wb As XLWorkbook, ByVal strRangeName As String, ByVal objRangeValues() As Object)

    End Sub

    ''' <summary>
    ''' Does the same as FindRangeAndFillWithDT, but at a named cell instead of a searched
    ''' placeholder.
    ''' </summary>
    Private Sub FillRangeWithDT(ByVal wb As XLWorkbook, ByVal strRangeName As String, ByVal DT As System.Data.DataTable)

        Try
            With wb.Cell(strRangeName).InsertTable(DT).Style
                .Fill.BackgroundColor = XLColor.Transparent
                .Font.FontColor = XLColor.Black
            End With
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Writes the arrays into the sheet starting at the first matching placeholder cell; the
    ''' placeholder itself is overwritten by the first value.
    ''' </summary>
    Private Sub FindRangeAndFillWithListOfObj(ByVal wb As XLWorkbook, ByVal strRangeWildcard As String, ByVal listOfObject As List(Of Array))

        Try

            For Each xlSheet As IXLWorksheet In wb.Worksheets
                For Each xlRow As IXLRow In xlSheet.RowsUsed()
                    For Each xlCell As IXLCell In xlRow.CellsUsed()
                        If Trim(CStr(xlCell.Value)) = strRangeWildcard Then
                            xlCell.InsertData(listOfObject)
                            Exit Sub
                        End If
                    Next
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Does the same as FindRangeAndFillWithListOfObj at a named cell. A failed lookup or insert is
    ''' ignored.
    ''' </summary>
    Private Sub FillRangeWithListOfObj(ByVal wb As XLWorkbook, ByVal strRangeName As String, ByVal listOfObject As List(Of Array))

        Try
            wb.Cell(strRangeName).InsertData(listOfObject)
        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
