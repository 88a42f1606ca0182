Namespace Global.tensioVIEW

    ''' <summary>
    ''' Reads tensioVIEW campaign files (.tvp) and holds the value records the HYPROP imports fill.
    ''' </summary>
    Public Module Import

        Public Structure TensionmeterValue
            Public DateTime As Date
            Public TensionBottom As Single
            Public TensionTop As Single
            Public Temperatur As Single
        End Structure

        Public Structure ScalesValue
            Public DateTime As Date
            Public GrossWeight As Double
        End Structure

        ''' <summary>
        ''' A .tvp file is the dsFieldCampain DataSet written as XML. Returns Nothing when the file
        ''' can't be read.
        ''' </summary>
        Public Function OpenFieldCampain(ByVal FileName As String) As DataSet
            Try
                Dim ds As New HYPROP.dsFieldCampain
                ds.ReadXml(FileName)
                Return ds
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

    End Module

End Namespace
