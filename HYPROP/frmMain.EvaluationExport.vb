' Turns the late-bound evaluation result object into up to three DataTables for spreadsheet
' export: retention (pF vs. water content), conductivity (pF vs. log10 K) and conductivity vs.
' water content. Each table is named from the evaluation tab text and its chart's main title, and
' gets a bold header style registered on the shared exporter. Computed curve points come first,
' then any manual or WP4 points are appended to the same table.
Imports Gigasoft.ProEssentials
Imports Gigasoft.ProEssentials.Enums
Imports System.Math
Imports System.Data.OleDb
Imports ClosedXML
Imports ClosedXML.Excel
Imports VM.xPort

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Evaluation "
#Region " Evaluation Export "

    ''' <summary>
    ''' Returns False only when all three curve arrays are Nothing; otherwise it returns True, even
    ''' if rows were dropped. dt is replaced on each call.
    ''' </summary>
    Public Function Evaluation_Export(ByVal Data As Object, ByRef dt As DataTable(), ByRef xporter As DS2XL) As Boolean
        If Data.EVATH Is Nothing And Data.EVAK Is Nothing And Data.EVATHK Is Nothing Then Return False
        Dim iResultCurves As Integer = 0
        If Not Data.EVATH Is Nothing Then iResultCurves += 1
        If Not Data.EVAK Is Nothing Then iResultCurves += 1
        If Not Data.EVATHK Is Nothing Then iResultCurves += 1
        ' The upper bound equals the curve count, so dt has one more slot than there are curves.
        ' Slots 0, 1 and 2 are tied to curve type, and a slot stays Nothing when its curve is
        ' absent.
        ReDim dt(iResultCurves)
        Dim StyleHeader As Style
        Dim ArialFont As Font

        ' These are column indices into the three-column manual arrays; cGas feeds the Weight
        ' column.
        Const cPF As Integer = 0
        Const cWater As Integer = 1
        Const cGas As Integer = 2

        If Not Data.EVATH Is Nothing Then
            dt(0) = New DataTable(tabEvaluation.Text & "-" & RetentionResultCurve1.PeString.MainTitle)
            With dt(0).Columns
                .Add("pF [-]", GetType(Decimal))
                .Add("Water Content [Vol%]", GetType(Decimal))
                .Add("Weight [-]", GetType(Decimal))
            End With
            ' The style takes the table's name, so each table's header is styled independently in
            ' the exporter.
            StyleHeader = New Style("HeaderStyle_" + dt(0).TableName, dt(0).TableName, -1, 0, -1, dt(0).Columns.Count - 1)
            ArialFont = New Font("Calibri", 11, FontStyle.Bold)
            StyleHeader.Font = ArialFont
            xporter.Styles.Add(StyleHeader)
            ' The curve arrays have two columns, so Length / 2 is the row count.
            For i As Integer = 0 To ((Data.EVATH.Length / 2) - 1)
                Try
                    ' Column 0 holds negative values; negating and taking log10 gives pF, e.g.
                    ' -100 → 2. The fraction times 100 gives Vol%, e.g. 0.35 → 35. Weight is left
                    ' empty.
                    dt(0).Rows.Add(New Object() {Round(Math.Log10(-CType(Data.EVATH(i, 0), Object)), 3), Round((CType(Data.EVATH(i, 1), Object) * 100), 2)})
                Catch ex As Exception
                End Try
            Next

            If Not Data.EVATH_MAN Is Nothing Then
                ' Manual points are already in pF and Vol%, so they are only rounded to 2 places.
                For i As Integer = 0 To ((Data.EVATH_MAN.Length / 3) - 1)
                    Try
                        dt(0).Rows.Add(New Object() {Round(Data.EVATH_MAN(i, cPF), 2), Round(Data.EVATH_MAN(i, cWater), 2), Round(Data.EVATH_MAN(i, cGas), 2)})
                    Catch ex As Exception
                    End Try
                Next
            End If
            If Not Data.EVATH_WP4 Is Nothing Then
                ' WP4 rows have seven columns. Column 0 supplies pF, column 6 water content and
                ' column 4 weight.
                For i As Integer = 0 To ((Data.EVATH_WP4.Length / 7) - 1)
                    Try
                        dt(0).Rows.Add(New Object() {Round(Data.EVATH_WP4(i, cPF), 2), Round(Data.EVATH_WP4(i, 6), 2), Round(Data.EVATH_WP4(i, 4), 2)})
                    Catch ex As Exception
                    End Try
                Next
            End If
        End If
        
        If Not Data.EVAK Is Nothing Then ' save Conductivity (log 10 K)
            dt(1) = New DataTable(tabEvaluation.Text & "-" & ConductivityResultCurve1.PeString.MainTitle)
            With dt(1).Columns
                .Add("pF [-]", GetType(Decimal))
                .Add("log 10 K [cm/d]", GetType(Decimal))
                .Add("Weight [-]", GetType(Decimal))
            End With
            StyleHeader = New Style("HeaderStyle_" + dt(1).TableName, dt(1).TableName, -1, 0, -1, dt(1).Columns.Count - 1)
            ArialFont = New Font("Calibri", 11, FontStyle.Bold)
            StyleHeader.Font = ArialFont
            xporter.Styles.Add(StyleHeader)
            ' A zero conductivity gives -Infinity from Log10, which cannot be stored as Decimal.
            ' The Catch then silently drops that row.
            For i As Integer = 0 To ((Data.EVAK.Length / 2) - 1)
                Try
                    'weitere nullen sind in Kurven 03.08.2011
                    dt(1).Rows.Add(New Object() {Round(Math.Log10(-CType(Data.EVAK(i, 0), Object)), 3), Round(Math.Log10(CType(Data.EVAK(i, 1), Object)), 2)})
                Catch ex As Exception
                End Try
            Next

            If Not Data.EVAK_MAN Is Nothing Then
                For i As Integer = 0 To ((Data.EVAK_MAN.Length / 3) - 1)
                    Try
                        dt(1).Rows.Add(New Object() {Round(Data.EVAK_MAN(i, cPF), 2), Round(Data.EVAK_MAN(i, cWater), 2), Round(Data.EVAK_MAN(i, 2), 2)})
                    Catch ex As Exception
                    End Try
                Next
            End If
        End If

        If Not Data.EVATHK Is Nothing Then 'Save Conductivity (dependend on water content)
            dt(2) = New DataTable(tabEvaluation.Text & "-" & KThetaResultCurve1.PeString.MainTitle)
            With dt(2).Columns
                .Add("Water Content [Vol%]", GetType(Decimal))
                .Add("log 10 K [cm/d]", GetType(Decimal))
            End With
            StyleHeader = New Style("HeaderStyle_" + dt(2).TableName, dt(2).TableName, -1, 0, -1, dt(2).Columns.Count - 1)
            ArialFont = New Font("Calibri", 11, FontStyle.Bold)
            StyleHeader.Font = ArialFont
            xporter.Styles.Add(StyleHeader)
            For i As Integer = 0 To ((Data.EVATHK.Length / 2) - 1)
                Try
                    ' Unlike the retention table, water content here is not multiplied by 100.
                    dt(2).Rows.Add(New Object() {Round(Data.EVATHK(i, 0), 2), Round(Math.Log10(CType(Data.EVATHK(i, 1), Object)), 2)})
                Catch ex As Exception
                End Try
            Next
        End If

        Return True
    End Function

#End Region
#End Region

End Class
