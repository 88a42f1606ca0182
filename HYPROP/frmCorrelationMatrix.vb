''' <summary>
''' Shows the correlations between fitted parameters from the object given to the constructor, read
''' through late binding. On load, the model chosen from IN_FUNKTYP supplies its retention
''' parameters and then its conductivity parameters, and a column is added only for each one whose
''' IFFIT entry at ID - 1 equals 1. Each row i of OUTKORR becomes a grid row headed by column i's
''' name, with values rounded to three decimals, so 0.98765 shows as "0.988". Row headers index the
''' columns, so OUTKORR needs as many rows as there are fitted parameters. The form is then sized to
''' 80 pixels per column and 22 per row, plus headers and margins.
''' </summary>
Public Class frmCorrelationMatrix

    Dim m_HypropData As Object

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByRef CorrelationMatrix As Object)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_HypropData = CorrelationMatrix

    End Sub

    Private Sub frmCorrelationMatrix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ModelSelector As New ModelSelector
        Dim DefaultSelectedModel As ModelSelector.Model = ModelSelector.SelectModel(m_HypropData.IN_FUNKTYP)

        Me.dgvCorrelationMatrix.Rows.Clear()
        Me.dgvCorrelationMatrix.Columns.Clear()

        For i As Integer = 0 To DefaultSelectedModel.RetentionModelParameter.Length - 1
            If m_HypropData.IFFIT(DefaultSelectedModel.RetentionModelParameter(i).ID - 1) = 1 Then
                Dim CorrelationMatrixColumn As New DataGridViewTextBoxColumn

                CorrelationMatrixColumn.Name = DefaultSelectedModel.RetentionModelParameter(i).ParameterName.ToString
                CorrelationMatrixColumn.HeaderText = DefaultSelectedModel.RetentionModelParameter(i).ParameterName.ToString
                CorrelationMatrixColumn.Width = 80

                Me.dgvCorrelationMatrix.Columns.Add(CorrelationMatrixColumn)
            End If
        Next i

        For i As Integer = 0 To DefaultSelectedModel.ConductivityModelParameter.Length - 1
            If m_HypropData.IFFIT(DefaultSelectedModel.ConductivityModelParameter(i).ID - 1) = 1 Then
                Dim CorrelationMatrixColumn As New DataGridViewTextBoxColumn

                CorrelationMatrixColumn.Name = DefaultSelectedModel.ConductivityModelParameter(i).ParameterName.ToString
                CorrelationMatrixColumn.HeaderText = DefaultSelectedModel.ConductivityModelParameter(i).ParameterName.ToString
                CorrelationMatrixColumn.Width = 80

                Me.dgvCorrelationMatrix.Columns.Add(CorrelationMatrixColumn)
            End If
        Next i

        For i As Integer = 0 To UBound(m_HypropData.OUTKORR, 1)
            Dim CorrelationMatrixCells As New DataGridViewRow

            CorrelationMatrixCells.HeaderCell.Value = Me.dgvCorrelationMatrix.Columns(i).HeaderText
            CorrelationMatrixCells.Height = 22

            For j As Integer = 0 To UBound(m_HypropData.OUTKORR, 1)
                Dim CorrelationMatrixCell As New DataGridViewTextBoxCell
                CorrelationMatrixCell.Value = Format(System.Math.Round(m_HypropData.OUTKORR(i, j), 3), "#0.000")
                CorrelationMatrixCells.Cells.Add(CorrelationMatrixCell)
            Next

            Me.dgvCorrelationMatrix.Rows.Add(CorrelationMatrixCells)
        Next i

        Me.Width = Me.dgvCorrelationMatrix.Columns.Count * 80 + Me.dgvCorrelationMatrix.RowHeadersWidth + 10
        Me.Height = Me.dgvCorrelationMatrix.Rows.Count * 22 + Me.dgvCorrelationMatrix.ColumnHeadersHeight + 35

    End Sub

End Class
