Imports HYPROP

''' <summary>
''' Checks that ParseCSV keeps empty semicolon-separated fields as columns, so values after an empty
''' field stay under their own headers.
''' </summary>
Public Class ExportTests

    <Fact>
    Public Sub ScheduleCsvWithEmptyFieldsKeepsTheLaterValuesInTheirColumns()
        Dim Table As DataTable = Export.ParseCSV("Time;Tension;Weight" & vbCrLf & "10:00;;880.5" & vbCrLf & "11:00;120;" & vbCrLf, ";"c, "Data")

        Assert.Equal(3, Table.Columns.Count)
        Assert.Equal("880.5", Table.Rows(0)("Weight"))
        Assert.Equal("11:00", Table.Rows(1)("Time"))
        Assert.Equal("120", Table.Rows(1)("Tension"))
    End Sub

End Class
