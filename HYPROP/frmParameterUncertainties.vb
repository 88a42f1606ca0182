''' <summary>
''' Shows one row per parameter, with a label column and the estimate between its 2.5% and 97.5%
''' bounds, in a grid, then sizes the form to fit. The array given to the second constructor is read
''' only when the form loads, so it must be supplied before the form is shown.
''' </summary>
Public Class frmParameterUncertainties

    Dim m_HypropData(,) As String

    Public Sub New()
        InitializeComponent()

    End Sub

    Public Sub New(ByRef ParameterUncertainties As String(,))
        InitializeComponent()
        m_HypropData = ParameterUncertainties
    End Sub

    Private Sub frmCorrelationMatrix_Load(sender As Object, e As EventArgs) Handles Me.Load

        dgvCorrelationMatrix.Rows.Clear()
        dgvCorrelationMatrix.Columns.Clear()

        Dim strColumns() As String = New String() {"", "2.5%", "Estimated", "97.5%"}
        Dim oColumn As DataGridViewColumn
        Dim oRow As DataGridViewRow
        Dim oCell As DataGridViewCell
        For i = 0 To 3
            oColumn = New DataGridViewTextBoxColumn
            oColumn.Name = i & "Name"
            oColumn.HeaderText = strColumns(i)
            oColumn.Width = IIf(i = 0, 80, 100)
            dgvCorrelationMatrix.Columns.Add(oColumn)
        Next

        ' Length counts every element of the 2D array, so dividing by the four columns gives the
        ' row count; a 5x4 array gives 20 / 4 - 1 = 4, rows 0 to 4.
        For row As Integer = 0 To (m_HypropData.Length) / 4 - 1
            oRow = New DataGridViewRow
            oRow.Height = 22
            For col = 0 To 3
                oCell = New DataGridViewTextBoxCell
                oCell.Value = m_HypropData(row, col)
                oRow.Cells.Add(oCell)
            Next
            dgvCorrelationMatrix.Rows.Add(oRow)
        Next

        ' Each of the three value columns is counted as 100 wide, plus the row header and a 10
        ' margin; five rows give a height of 110 plus header height plus 35.
        Me.Width = (dgvCorrelationMatrix.Columns.Count - 1) * 100 + dgvCorrelationMatrix.RowHeadersWidth + 10
        Me.Height = (dgvCorrelationMatrix.Rows.Count) * 22 + dgvCorrelationMatrix.ColumnHeadersHeight + 35
    End Sub

End Class
