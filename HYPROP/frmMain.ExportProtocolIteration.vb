' Fills an embedded Excel template with the result tables held in a DataSet and saves it under the
' given file name. The template is read from the assembly's manifest resources. Each known
' DataTable is copied into the worksheet of the same name, starting at the second sheet row. A
' table is skipped when the DataSet lacks it or the template has no sheet of that name, so a
' partial DataSet still yields a workbook. Errors are shown in a message box and reported through
' the Boolean result rather than thrown.
Imports ClosedXML.Excel


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "DataExport"

    ''' <summary>
    ''' Returns True once the workbook has been written. Returns False after any exception raised
    ''' while loading the template, filling cells or saving, once its message has been shown.
    ''' </summary>
    Public Function ExportExcelProtocol(ByVal Filename As String, ByVal dsDataSet As System.Data.DataSet, ByVal hd_hdi As Object, ByVal isMulti As Boolean) As Boolean
        Try
            ' The resource stream and the workbook are both disposed when the block is left,
            ' whether by the Return or by an exception passing to the handler.
            Using TempStream As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("HYPROP.TemplatHYPROPMulti.xlsx"), TempMappe As XLWorkbook = New XLWorkbook(TempStream)
            ' Reused by every section below; TryGetWorksheet overwrites it before each use.
            Dim TempSheet As IXLWorksheet = Nothing
            Dim TempDataTable As System.Data.DataTable

            If dsDataSet.Tables.Contains("Information") Then
                TempDataTable = dsDataSet.Tables("Information")
                If TempMappe.TryGetWorksheet("Information", TempSheet) = True Then
                    'Information Tabelle einlesen
                    For IInd = 0 To TempDataTable.Rows.Count - 1
                        Dim TempDataRow As System.Data.DataRow = TempDataTable.Rows(IInd)
                        ' ClosedXML cells are 1-based, so data row 0 lands in sheet row 2 and row
                        ' 1 of the template is left unchanged.
                        TempSheet.Cell(IInd + 2, 1).Value = TempDataRow(0)
                        ' Only the exact text "n. def." is rewritten, without its space; any other
                        ' value is written as it is.
                        If TempDataRow(1).ToString.Equals("n. def.") = True Then
                            TempSheet.Cell(IInd + 2, 2).Value = "n.def."
                        Else
                            TempSheet.Cell(IInd + 2, 2).Value = TempDataRow(1)
                        End If
                    Next
                End If
            End If

            If dsDataSet.Tables.Contains("Evaluation-Retention Θ(pF)") Then
                TempDataTable = dsDataSet.Tables("Evaluation-Retention Θ(pF)")
                If TempMappe.TryGetWorksheet("Evaluation-Retention Θ(pF)", TempSheet) = True Then
                    ' Every column is copied in order. For example, table row 3, column 0 goes to
                    ' cell A5 (row 3+2, column 0+1). The sections that follow repeat this copy for
                    ' their own tables.
                    For IInd = 0 To TempDataTable.Rows.Count - 1
                        Dim TempDataRow As System.Data.DataRow = TempDataTable.Rows(IInd)
                        For InCol = 0 To TempDataTable.Columns.Count - 1
                            TempSheet.Cell(IInd + 2, InCol + 1).Value = TempDataRow(InCol)
                        Next
                    Next
                End If
            End If

            If dsDataSet.Tables.Contains("Evaluation-Conductivity K(pF)") Then
                TempDataTable = dsDataSet.Tables("Evaluation-Conductivity K(pF)")
                If TempMappe.TryGetWorksheet("Evaluation-Conductivity K(pF)", TempSheet) = True Then
                    For IInd = 0 To TempDataTable.Rows.Count - 1
                        Dim TempDataRow As System.Data.DataRow = TempDataTable.Rows(IInd)
                        For InCol = 0 To TempDataTable.Columns.Count - 1
                            TempSheet.Cell(IInd + 2, InCol + 1).Value = TempDataRow(InCol)
                        Next
                    Next
                End If
            End If

            If dsDataSet.Tables.Contains("Evaluation-Conductivity K(Θ)") Then
                TempDataTable = dsDataSet.Tables("Evaluation-Conductivity K(Θ)")
                If TempMappe.TryGetWorksheet("Evaluation-Conductivity K(Θ)", TempSheet) = True Then
                    For IInd = 0 To TempDataTable.Rows.Count - 1
                        Dim TempDataRow As System.Data.DataRow = TempDataTable.Rows(IInd)
                        For InCol = 0 To TempDataTable.Columns.Count - 1
                            TempSheet.Cell(IInd + 2, InCol + 1).Value = TempDataRow(InCol)
                        Next
                    Next
                End If
            End If

            If dsDataSet.Tables.Contains("Fitting-Statistical analysis") Then
                TempDataTable = dsDataSet.Tables("Fitting-Statistical analysis")
                If TempMappe.TryGetWorksheet("Fitting-Statistical analysis", TempSheet) = True Then
                    For IInd = 0 To TempDataTable.Rows.Count - 1
                        Dim TempDataRow As System.Data.DataRow = TempDataTable.Rows(IInd)
                        For InCol = 0 To TempDataTable.Columns.Count - 1
                            TempSheet.Cell(IInd + 2, InCol + 1).Value = TempDataRow(InCol)
                        Next
                    Next
                End If
            End If

            If dsDataSet.Tables.Contains("Base Points-Retention Θ(pF)") Then
                TempDataTable = dsDataSet.Tables("Base Points-Retention Θ(pF)")
                If TempMappe.TryGetWorksheet("Base Points-Retention Θ(pF)", TempSheet) = True Then
                    For IInd = 0 To TempDataTable.Rows.Count - 1
                        Dim TempDataRow As System.Data.DataRow = TempDataTable.Rows(IInd)
                        For InCol = 0 To TempDataTable.Columns.Count - 1
                            TempSheet.Cell(IInd + 2, InCol + 1).Value = TempDataRow(InCol)
                        Next
                    Next
                End If
            End If

            ' Saving happens only after all sections have run, so nothing is written to Filename
            ' when an earlier step throws.
            TempMappe.SaveAs(Filename)
            Return True
            End Using
        Catch ex As Exception
            ' The bare exception message is the only feedback the user gets about what failed.
            MsgBox(ex.Message)
            Return False
        End Try

    End Function

#End Region

End Class
