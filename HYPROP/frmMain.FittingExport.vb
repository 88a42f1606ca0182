' Collects the fitting results of the main form for a parameter-uncertainty dialog and for export
' tables. The uncertainty handler takes the first of hd, hdi or fit that is set. It reads
' PARUNCERT, LOWBON and UPBON for every row of the retention and conductivity grids and hands a
' four-column string array to frmParameterUncertainties. The two export functions fill DataTables
' from the curve array HYDF or from the grid cells, and add a bold Calibri 11 header style per
' table to the given DS2XL exporter. Both return False when there is nothing usable to export.
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports System.Globalization

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one output row per grid row: the name, the 2.5% bound, the estimate and the 97.5%
    ''' bound. Bounds are only filled for rows whose first cell is checked, but a bound hit by the
    ''' estimate always fills that side.
    ''' </summary>
    Private Sub cmdPARUNCERT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPARUNCERT.Click
        Dim hdb As HypropDataBase
        ' Priority is hd, then hdi, then fit. If none is set, hdb stays Nothing and the error
        ' message is shown instead.
        If Not hd Is Nothing Then
            hdb = hd
        ElseIf Not hdi Is Nothing Then
            hdb = hdi
        ElseIf Not fit Is Nothing Then
            hdb = fit
        End If

        If Not hdb Is Nothing AndAlso Not hdb.PARUNCERT Is Nothing Then
            Dim formParUncert As frmParameterUncertainties
            ' Sized for the retention and conductivity rows together, because count runs on
            ' through both loops. Unchecked rows keep Nothing in columns 1 and 3 unless a bound
            ' case sets them.
            Dim paruncertstring(dgvRetention.Rows.Count + dgvConductivity.Rows.Count - 1, 3) As String
            Dim params(dgvRetention.Rows.Count + dgvConductivity.Rows.Count - 1) As String
            Dim count As Integer = 0
            Dim Header As String = "" & vbTab & "2.5%" & vbTab & "Estimated" & vbTab & "97.5%" & vbNewLine
            Dim param As Integer
            For i = 0 To dgvRetention.Rows.Count - 1
                paruncertstring(count, 0) = dgvRetention.Rows(i).Cells(1).Value
                ' The Tag holds a 1-based parameter index, while PARUNCERT, LOWBON and UPBON are
                ' indexed from 0.
                param = dgvRetention.Rows(i).Cells(2).Tag - 1
                If dgvRetention.Rows(i).Cells(0).Value = True Then
                    ' pF_dry is shown in log10 form, so its values pass through Math.Log10. For
                    ' example, a stored 1000000 is shown as 6.00000E+00. Other parameters are
                    ' formatted as stored, with a leading space for positives so signs line up.
                    If paruncertstring(count, 0) Like "pF_dry" Then
                        paruncertstring(count, 1) = Math.Log10(hdb.PARUNCERT(param, 0)).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture)
                    Else
                        paruncertstring(count, 1) = hdb.PARUNCERT(param, 0).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture)
                    End If
                    If paruncertstring(count, 0) Like "pF_dry" Then
                        paruncertstring(count, 3) = Math.Log10(hdb.PARUNCERT(param, 2)).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture)
                    Else
                        paruncertstring(count, 3) = hdb.PARUNCERT(param, 2).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture)
                    End If
                End If
                ' The estimate (PARUNCERT column 1) is filled for every row, fitted or not.
                If paruncertstring(count, 0) Like "pF_dry" Then
                    paruncertstring(count, 2) = Math.Log10(hdb.PARUNCERT(param, 1)).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture)
                Else
                    paruncertstring(count, 2) = hdb.PARUNCERT(param, 1).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture)
                End If
                ' When the estimate sits at or below its lower limit, the lower column is replaced
                ' by that limit plus "*" and the estimate gets "*" as well. An estimate that meets
                ' both checks ends with two asterisks.
                If hdb.PARUNCERT(param, 1) <= hdb.LOWBON(param) Then
                    paruncertstring(count, 1) = If(paruncertstring(count, 0) Like "pF_dry", Math.Log10(hdb.LOWBON(param)), hdb.LOWBON(param)).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture) & "*"
                    paruncertstring(count, 2) = paruncertstring(count, 2) & "*"
                End If
                If hdb.PARUNCERT(param, 1) >= hdb.UPBON(param) Then
                    paruncertstring(count, 3) = If(paruncertstring(count, 0) Like "pF_dry", Math.Log10(hdb.UPBON(param)), hdb.UPBON(param)).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture) & "*"
                    paruncertstring(count, 2) = paruncertstring(count, 2) & "*"
                End If
                count = count + 1
            Next
            ' Same scheme for conductivity parameters, with no log10 case.
            For i = 0 To dgvConductivity.Rows.Count - 1
                paruncertstring(count, 0) = dgvConductivity.Rows(i).Cells(1).Value
                param = dgvConductivity.Rows(i).Cells(2).Tag - 1
                If dgvConductivity.Rows(i).Cells(0).Value = True Then
                    paruncertstring(count, 1) = hdb.PARUNCERT(param, 0).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture)
                    paruncertstring(count, 3) = hdb.PARUNCERT(param, 2).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture)
                End If
                paruncertstring(count, 2) = hdb.PARUNCERT(param, 1).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture)
                If hdb.PARUNCERT(param, 1) <= hdb.LOWBON(param) Then
                    paruncertstring(count, 1) = hdb.LOWBON(param).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture) & "*"
                    paruncertstring(count, 2) = paruncertstring(count, 2) & "*"
                End If
                If hdb.PARUNCERT(param, 1) >= hdb.UPBON(param) Then
                    paruncertstring(count, 3) = hdb.UPBON(param).ToString(" 0.00000E+00;-0.00000E+00;", CultureInfo.CurrentCulture) & "*"
                    paruncertstring(count, 2) = paruncertstring(count, 2) & "*"
                End If
                count = count + 1
            Next
            ' The dialog is modal, and the form is disposed right after it closes.
            formParUncert = New frmParameterUncertainties(paruncertstring)
            formParUncert.ShowDialog()
            formParUncert.Dispose()
        Else
            MsgBox(My.Resources.NoDataAvailable, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical)
        End If
    End Sub
    ''' <summary>
    ''' Returns False and leaves dt untouched when HYDF is Nothing. Otherwise it replaces dt with
    ''' three tables: retention (pF vs Vol%), conductivity (pF vs log10 K) and K-theta (Vol% vs
    ''' log10 K). Data is late-bound, so HYDF and its columns are resolved at run time.
    ''' </summary>
    Public Function FittingDataPoints_Export(ByVal Data As Object, ByRef dt() As DataTable, ByRef xporter As VM.xPort.DS2XL) As Boolean
        If Not Data.HYDF Is Nothing Then
            ReDim dt(2)
            Dim csFont As Font
            dt(0) = New DataTable(tabFitting.Text & "-" & RetentionResultCurve2.PeString.MainTitle)
            With dt(0).Columns
                .Add("pF [-]", GetType(Single))
                .Add("Water Content [Vol%]", GetType(Single))
            End With
            Dim style As VM.xPort.Style
            ' Each table gets its own style, named from the table name, and the style is added to
            ' xporter.Styles. Calling this twice with the same table names adds the styles again.
            style = New VM.xPort.Style("HeaderStyle_" & dt(0).TableName, dt(0).TableName, -1, 0, -1, dt(0).Columns.Count - 1)
            csFont = New Font("Calibri", 11, FontStyle.Bold)
            style.Font = csFont
            xporter.Styles.Add(style)
            ' HYDF has four columns, so Length / 4 is the row count. For example, 400 elements
            ' give rows 0 to 99. Column 0 becomes pF through log10: 100 gives 2.000. Column 1 is a
            ' fraction: 0.35 gives 35.00 Vol%.
            For i As Integer = 0 To (Data.HYDF.Length / 4) - 1
                dt(0).Rows.Add(Math.Round(Math.Log10(Data.HYDF(i, 0)), 3), Math.Round(Data.HYDF(i, 1) * 100, 2))
            Next

            dt(1) = New DataTable(tabFitting.Text & "-" & ConductivityResultCurve2.PeString.MainTitle)
            With dt(1).Columns
                .Add("pF [-]", GetType(Single))
                .Add("log 10 K [cm/d]", GetType(Single))
            End With
            style = New VM.xPort.Style("HeaderStyle_" & dt(1).TableName, dt(1).TableName, -1, 0, -1, dt(1).Columns.Count - 1)
            csFont = New Font("Calibri", 11, FontStyle.Bold)
            style.Font = csFont
            xporter.Styles.Add(style)
            For i As Integer = 0 To (Data.HYDF.Length / 4) - 1
                ' Rows whose column 2 value gives a log10 of -Infinity (a zero value) or NaN (a
                ' negative value) are left out. This keeps non-finite numbers out of the Single
                ' columns.
                Dim a As Boolean = Math.Log10(Data.HYDF(i, 2)) = Double.NegativeInfinity
                Dim b As Boolean = Double.IsNaN(Math.Log10(Data.HYDF(i, 2)))
                If Not (a Or b) Then
                    dt(1).Rows.Add(Math.Log10(Data.HYDF(i, 0)), Math.Round(Math.Log10(Data.HYDF(i, 2)), 2))
                End If
            Next
            dt(2) = New DataTable(tabFitting.Text & "-" & KThetaResultCurve1.PeString.MainTitle)
            With dt(2).Columns
                .Add("Water Content [Vol%]", GetType(Single))
                .Add("log 10 K [cm/d]", GetType(Single))
            End With

            style = New VM.xPort.Style("HeaderStyle_" & dt(2).TableName, dt(2).TableName, -1, 0, -1, dt(2).Columns.Count - 1)
            csFont = New Font("Calibri", 11, FontStyle.Bold)
            style.Font = csFont
            xporter.Styles.Add(style)
            ' The same filter as the conductivity table, so both K tables hold the same points,
            ' paired here with water content instead of pF.
            For i As Integer = 0 To (Data.HYDF.Length / 4) - 1
                Dim a As Boolean = Math.Log10(Data.HYDF(i, 2)) = Double.NegativeInfinity
                Dim b As Boolean = Double.IsNaN(Math.Log10(Data.HYDF(i, 2)))
                If Not (a Or b) Then
                    dt(2).Rows.Add(Math.Round(Data.HYDF(i, 1) * 100, 2), Math.Round(Math.Log10(Data.HYDF(i, 2)), 2))
                End If
            Next
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds one table from both grids. Column 0 ("Is fitted") takes the checkbox cell, and
    ''' columns 1 to 7 take the grid cells as strings. Conductivity rows are stored under the
    ''' retention grid's header texts.
    ''' </summary>
    Public Function FittingParameters_Export(ByVal Data As Object, ByRef dt As DataTable, ByRef xporter As VM.xPort.DS2XL) As Boolean
        Dim csFont As Font
        Dim style As VM.xPort.Style

        dt = New DataTable(tabFitting.Text & "-" & My.Resources.Parametervalue)
        With dt.Columns
            .Add("Is fitted", GetType(Integer))
            .Add(dgvRetention.Columns(1).HeaderText, GetType(String))
            .Add(dgvRetention.Columns(2).HeaderText, GetType(String))
            .Add(dgvRetention.Columns(3).HeaderText, GetType(String))
            .Add(dgvRetention.Columns(4).HeaderText, GetType(String))
            .Add(dgvRetention.Columns(5).HeaderText, GetType(String))
            .Add(dgvRetention.Columns(6).HeaderText, GetType(String))
            .Add(dgvRetention.Columns(7).HeaderText, GetType(String))
        End With
        ' The header style is added before any row check, so it stays in xporter even when the
        ' function later returns False.
        style = New VM.xPort.Style("HeaderStyle_" & dt.TableName, dt.TableName, -1, 0, -1, dt.Columns.Count - 1)
        csFont = New Font("Calibri", 11, FontStyle.Bold)
        style.Font = csFont
        xporter.Styles.Add(style)

        Dim Selector As ModelSelector = New ModelSelector
        Dim Model As ModelSelector.Model = Selector.SelectModel(Data.IN_FUNKTYP)
        For Each dgvvrrow As DataGridViewRow In dgvRetention.Rows
            'Do Not export invalid parameters
            If dgvvrrow.Cells(2).Value Is "" Then
                ' Returning here leaves dt holding the rows already added, and the conductivity
                ' rows are never added.
                Return False
            Else
                dt.Rows.Add(dgvvrrow.Cells(0).Value, dgvvrrow.Cells(1).Value, dgvvrrow.Cells(2).Value, dgvvrrow.Cells(3).Value, dgvvrrow.Cells(4).Value, dgvvrrow.Cells(5).Value, dgvvrrow.Cells(6).Value, dgvvrrow.Cells(7).Value)
            End If
        Next
        For Each dgvvrrow As DataGridViewRow In dgvConductivity.Rows
            'Do Not export invalid parameters
            If dgvvrrow.Cells(2).Value Is "" Then
                ' The same stop for the conductivity grid. All retention rows are already in dt at
                ' this point.
                Return False
            Else
                dt.Rows.Add(dgvvrrow.Cells(0).Value, dgvvrrow.Cells(1).Value, dgvvrrow.Cells(2).Value, dgvvrrow.Cells(3).Value, dgvvrrow.Cells(4).Value, dgvvrrow.Cells(5).Value, dgvvrrow.Cells(6).Value, dgvvrrow.Cells(7).Value)
            End If
        Next
        ' Reached only when no row had an empty value cell.
        Return True
    End Function
End Class
