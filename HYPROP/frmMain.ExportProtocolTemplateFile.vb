' Fills a bundled Excel workbook template with a measurement protocol and saves the result as
' Filename. Most sections copy one DataTable of dsDataSet into the worksheet of the same name,
' writing data rows from sheet row 2 onward. Three sections instead read two-dimensional arrays
' from the late-bound hd_hdi object and round each value to two decimals. A section is skipped
' when its table or array is absent or the template lacks its sheet. Any uncaught error shows a
' message box and returns False, so callers rely on the Boolean rather than on exceptions.
Partial Public Class frmMain
    Inherits Form


    ''' <summary>
    ''' Last modified: 06.07.2018
    ''' </summary>
    ''' <param name="Filename"></param>
    ''' <param name="dsDataSet"></param>
    ''' <param name="hd_hdi"></param>
    ''' <returns></returns>
    Public Function ExportExcelProtocol(ByVal Filename As String, ByVal dsDataSet As DataSet, ByVal hd_hdi As Object) As Boolean

        ' Everything, including loading the template from the application directory, sits in this
        ' Try. A missing or locked template file or an unwritable target path ends in the Catch
        ' below instead of propagating to the caller.
        Try

            'Template laden
            Dim wb As New ClosedXML.Excel.XLWorkbook(My.Application.Info.DirectoryPath & "\TemplatHyprop.xlsx")

            ' Reused by every table section; each section reassigns it before use, so no section
            ' reads a previous section's table.
            Dim dtSheetData As DataTable
            Dim row As DataRow
            ' Shared ByRef target of every TryGetWorksheet call below. Each section writes to ws
            ' only inside the branch where that call returned True.
            Dim ws As ClosedXML.Excel.IXLWorksheet = Nothing


#Region "Stammdaten"

            ' Stamm data sheet: only the first two columns of each row are exported, as a
            ' name/value pair in sheet columns A and B.
            If dsDataSet.Tables.Contains("Information") Then
                dtSheetData = dsDataSet.Tables("Information")

                ' When the template has no sheet with this name, the section is skipped without an
                ' error. The same holds for every sheet lookup below.
                If wb.TryGetWorksheet("Information", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        ws.Cell(i + 2, 1).Value = row.Item(0)
                        ' Only the exact text "n. def." is rewritten to "n.def.". Every other
                        ' value, including DBNull, is passed through unchanged.
                        If row.Item(1).ToString.Equals("n. def.") Then
                            ws.Cell(i + 2, 2).Value = "n.def."
                        Else
                            ws.Cell(i + 2, 2).Value = row.Item(1)
                        End If
                    Next

                End If

            End If

#End Region

#Region "Messwerte"

            ' Generic copy pattern used by most sections. Data row i and column c land in cell (i
            ' + 2, c + 1), so table row 0 lands in sheet row 2 and row 1 is left as the template
            ' provides it. Example: a table with 3 rows and 4 columns fills A2:D4.
            If dsDataSet.Tables.Contains("Measurements") Then
                dtSheetData = dsDataSet.Tables("Measurements")

                If wb.TryGetWorksheet("Measurements", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If
#End Region

#Region "Messwerte Spannung"

            If dsDataSet.Tables.Contains("Measurements-Tension") Then
                dtSheetData = dsDataSet.Tables("Measurements-Tension")

                If wb.TryGetWorksheet("Measurements-Tension", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If
#End Region

#Region "Messwerte Gewicht"

            If dsDataSet.Tables.Contains("Measurements-Weight") Then
                dtSheetData = dsDataSet.Tables("Measurements-Weight")

                If wb.TryGetWorksheet("Measurements-Weight", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If
#End Region

#Region "Circa 50-Stützstellen"

            If dsDataSet.Tables.Contains("Spline Points") Then
                dtSheetData = dsDataSet.Tables("Spline Points")

                If wb.TryGetWorksheet("Spline Points", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If

#End Region
            'LOGICNP-298
#Region "Evaluation-Retention manual"

            ' hd_hdi is typed Object, so EVATH_MAN and the other members below are resolved by
            ' late binding at run time. A missing member raises an error that reaches the outer
            ' Catch and aborts the whole export.
            If hd_hdi.EVATH_MAN IsNot Nothing Then

                If wb.TryGetWorksheet("Evaluation-Retention manual", ws) Then

                    ' The row count is derived from the total element count of a three-column
                    ' array. For example, 10 rows give Length 30, and 30 / 3 - 1 = 9, so i runs
                    ' 0..9 and sheet rows 2..11 are filled.
                    For i As Integer = 0 To ((hd_hdi.EVATH_MAN.Length / 3) - 1)
                        ' Rows whose first cell is the text "n. def." are left blank in the sheet,
                        ' but their sheet row still advances, so later rows keep their positions.
                        If Not hd_hdi.EVATH_MAN(i, 0).ToString.Equals("n. def.") Then
                            ' The inner Try limits a conversion or rounding failure to the current
                            ' row. Cells written before the failure stay in the sheet, and the
                            ' loop continues with the next row.
                            Try
                                ' Math.Round with two digits uses the default midpoint rounding of
                                ' the framework, so sheet values can differ in the third decimal
                                ' from the stored array values.
                                ws.Cell(i + 2, 1).Value = Math.Round(hd_hdi.EVATH_MAN(i, 0), 2)
                                ws.Cell(i + 2, 2).Value = Math.Round(hd_hdi.EVATH_MAN(i, 1), 2)
                                ws.Cell(i + 2, 3).Value = Math.Round(hd_hdi.EVATH_MAN(i, 2), 2)
                            Catch ex As Exception
                            End Try
                        End If
                    Next

                End If

            End If


#End Region
            'LOGICNP-298
#Region "Evaluation-WP4 manual"

            ' Same array export as above, but with seven columns per row. Here the "n. def." test
            ' sits inside the Try, so an error raised by the test itself also skips only that row.
            If hd_hdi.EVATH_WP4 IsNot Nothing Then

                If wb.TryGetWorksheet("Evaluation-WP4 manual", ws) Then

                    ' Row count is Length / 7. For example, 5 rows × 7 columns = 35 elements,
                    ' giving i = 0..4 and sheet rows 2..6.
                    For i As Integer = 0 To ((hd_hdi.EVATH_WP4.Length / 7) - 1)
                        Try
                            If Not hd_hdi.EVATH_WP4(i, 0).ToString.Equals("n. def.") Then

                                ws.Cell(i + 2, 1).Value = Math.Round(hd_hdi.EVATH_WP4(i, 0), 2)
                                ws.Cell(i + 2, 2).Value = Math.Round(hd_hdi.EVATH_WP4(i, 1), 2)
                                ws.Cell(i + 2, 3).Value = Math.Round(hd_hdi.EVATH_WP4(i, 2), 2)
                                ws.Cell(i + 2, 4).Value = Math.Round(hd_hdi.EVATH_WP4(i, 3), 2)
                                ws.Cell(i + 2, 5).Value = Math.Round(hd_hdi.EVATH_WP4(i, 4), 2)
                                ws.Cell(i + 2, 6).Value = Math.Round(hd_hdi.EVATH_WP4(i, 5), 2)
                                ws.Cell(i + 2, 7).Value = Math.Round(hd_hdi.EVATH_WP4(i, 6), 2)

                            End If

                        Catch ex As Exception
                        End Try
                    Next

                End If

            End If

#End Region
            'LOGICNP-298
#Region "Evaluation-Conductivity manual"

            ' Three-column array export handled the same way as the seven-column one above, with
            ' the "n. def." test inside the per-row Try.
            If hd_hdi.EVAK_MAN IsNot Nothing Then

                If wb.TryGetWorksheet("Evaluation-Conductivity manual", ws) Then

                    For i As Integer = 0 To ((hd_hdi.EVAK_MAN.Length / 3) - 1)
                        Try
                            If Not hd_hdi.EVAK_MAN(i, 0).ToString.Equals("n. def.") Then
                                ws.Cell(i + 2, 1).Value = Math.Round(hd_hdi.EVAK_MAN(i, 0), 2)
                                ws.Cell(i + 2, 2).Value = Math.Round(hd_hdi.EVAK_MAN(i, 1), 2)
                                ws.Cell(i + 2, 3).Value = Math.Round(hd_hdi.EVAK_MAN(i, 2), 2)
                            End If
                        Catch ex As Exception
                        End Try
                    Next

                End If

            End If

#End Region

#Region "Evaluation-Retention Θ(pF)"

            ' From here on the sections are again plain DataTable copies using the (i + 2, c + 1)
            ' mapping. The sheet name matches the table name character for character, including
            ' the Θ symbol.
            If dsDataSet.Tables.Contains("Evaluation-Retention Θ(pF)") Then
                dtSheetData = dsDataSet.Tables("Evaluation-Retention Θ(pF)")

                If wb.TryGetWorksheet("Evaluation-Retention Θ(pF)", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If
#End Region

#Region "Evaluation-Conductivity K(pF)"

            If dsDataSet.Tables.Contains("Evaluation-Conductivity K(pF)") Then
                dtSheetData = dsDataSet.Tables("Evaluation-Conductivity K(pF)")

                If wb.TryGetWorksheet("Evaluation-Conductivity K(pF)", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If

#End Region

#Region "Evaluation-Conductivity K(Θ)"

            If dsDataSet.Tables.Contains("Evaluation-Conductivity K(Θ)") Then
                dtSheetData = dsDataSet.Tables("Evaluation-Conductivity K(Θ)")

                If wb.TryGetWorksheet("Evaluation-Conductivity K(Θ)", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If

#End Region

#Region "Fitting-Retention Θ(pF)"

            If dsDataSet.Tables.Contains("Fitting-Retention Θ(pF)") Then
                dtSheetData = dsDataSet.Tables("Fitting-Retention Θ(pF)")

                If wb.TryGetWorksheet("Fitting-Retention Θ(pF)", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If

#End Region

#Region "Fitting-Conductivity K(pF)"

            If dsDataSet.Tables.Contains("Fitting-Conductivity K(pF)") Then
                dtSheetData = dsDataSet.Tables("Fitting-Conductivity K(pF)")

                If wb.TryGetWorksheet("Fitting-Conductivity K(pF)", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If

#End Region

#Region "Fitting-Conductivity K(Θ)"

            If dsDataSet.Tables.Contains("Fitting-Conductivity K(Θ)") Then
                dtSheetData = dsDataSet.Tables("Fitting-Conductivity K(Θ)")

                If wb.TryGetWorksheet("Fitting-Conductivity K(Θ)", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If

#End Region

#Region "Fitting-Parameter value"

            ' Like the generic copy, except for one cell-level substitution described next.
            If dsDataSet.Tables.Contains("Fitting-Parameter value") Then
                dtSheetData = dsDataSet.Tables("Fitting-Parameter value")


                If wb.TryGetWorksheet("Fitting-Parameter value", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ' A cell whose text is exactly "+unendlich" is written as the string
                            ' "Infinity", not as a number. All other values are copied as stored.
                            If row.Item(c).ToString.Equals("+unendlich") Then
                                ws.Cell(i + 2, c + 1).Value = "Infinity"
                            Else
                                ws.Cell(i + 2, c + 1).Value = row.Item(c)
                            End If
                        Next
                    Next

                End If

            End If

#End Region

#Region "Fittingkorrelationsmatrix"

            If dsDataSet.Tables.Contains("FittingCorrelationMatrix") Then
                dtSheetData = dsDataSet.Tables("FittingCorrelationMatrix")

                ' Unlike the other sections, this one writes its own headers: the DataTable column
                ' names go into row 1, so the matrix labels follow the table and do not come from
                ' the template.
                If wb.TryGetWorksheet("FittingCorrelationMatrix", ws) Then
                    'Spaltenköpfe
                    For c As Integer = 0 To dtSheetData.Columns.Count - 1

                        ws.Cell(1, c + 1).Value = dtSheetData.Columns(c).ColumnName
                    Next

                    ' Data rows start at sheet row 2, directly under the headers written above.
                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If

#End Region

#Region "Fitting-Statistical analysis"

            If dsDataSet.Tables.Contains("Fitting-Statistical analysis") Then
                dtSheetData = dsDataSet.Tables("Fitting-Statistical analysis")

                If wb.TryGetWorksheet("Fitting-Statistical analysis", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If

#End Region

#Region "Base Points-Retention Θ(pF)"

            ' Last table section, using the generic copy again.
            If dsDataSet.Tables.Contains("Base Points-Retention Θ(pF)") Then
                dtSheetData = dsDataSet.Tables("Base Points-Retention Θ(pF)")

                If wb.TryGetWorksheet("Base Points-Retention Θ(pF)", ws) Then

                    For i As Integer = 0 To dtSheetData.Rows.Count - 1
                        row = dtSheetData.Rows(i)
                        For c As Integer = 0 To dtSheetData.Columns.Count - 1
                            ws.Cell(i + 2, c + 1).Value = row.Item(c)
                        Next
                    Next

                End If

            End If
#End Region

            ' Written only after all sections succeed. Any earlier uncaught error skips this save,
            ' so no partly filled file is produced from a failing run.
            wb.SaveAs(Filename)

            ' True means the workbook was saved. Sections skipped because a table, array or sheet
            ' was missing do not change this result.
            Return True

        Catch ex As Exception
            ' Errors reach the user only as this message box. The caller receives just False,
            ' without the exception.
            MsgBox(ex.Message)
            Return False
        End Try

    End Function


End Class
