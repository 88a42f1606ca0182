Imports HYPROP

''' <summary>
''' Tests project persistence with two round trips through temporary files. One saves a sample with
''' SaveBinary, loads it with LoadBinary and compares name, timestamp and tension entry. The other
''' writes a template holding a Version and expects ExportTemplate.Load to refuse it.
''' </summary>
Public Class ProjectFileTests

    <Fact>
    Public Sub SampleSavedWithSaveBinaryReadsBackEqual()
        Dim hd As New HypropData
        hd.SampleName = "Ring 7"
        ' Length is set before indexing, so entry zero exists for both the timestamp and the
        ' value.
        hd.Tension.Length = 1
        hd.Tension.DateTime(0) = #1/2/2024 10:00:00 AM#
        hd.Tension(0) = 123.5F
        Dim File As String = Path.Combine(Path.GetTempPath(), "roundtrip.bhdx")

        Assert.True(HypropData.SaveBinary(File, hd))
        Dim Back As HypropData = HypropData.LoadBinary(File)

        Assert.Equal("Ring 7", Back.SampleName)
        Assert.Equal(#1/2/2024 10:00:00 AM#, Back.Tension.DateTime(0))
        Assert.Equal(hd.Tension._TensionBottom(0), Back.Tension._TensionBottom(0))
        Assert.True(Back.IsSaved)
    End Sub

    <Fact>
    Public Sub TemplateHoldingATypeOutsideTheProgramIsRefused()
        Dim Template As New ExportTemplate With {.Name = "Foreign", .gridViewExportAddRetention = {New Rows With {.Cell1 = New Version(1, 8)}}}
        Dim File As String = Path.Combine(Path.GetTempPath(), "foreign.config")
        Using Stream As New FileStream(File, FileMode.Create)
            Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(Stream, Template)
        End Using

        ' Load must throw rather than return the template.
        Assert.Throws(Of Runtime.Serialization.SerializationException)(Function() ExportTemplate.Load(File))
    End Sub

End Class
