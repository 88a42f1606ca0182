''' <summary>
''' Enumerations and small structures shared by the forms, the data classes and the imports.
''' </summary>
Public Module enumHYPROP

    ''' <summary>
    ''' Unit in which tensions are shown; mHypropDatas.GetTensionUnitFactor converts from hPa.
    ''' </summary>
    Public Enum TensionUnits
        hPa = 1
        kPa
        cm
        bar
    End Enum

    ''' <summary>
    ''' Where a HypropData came from; saved with it in the .bhd files.
    ''' </summary>
    Public Enum OriginValue
        None
        tensioVIEWCampaign
        CSV
    End Enum

    ''' <summary>
    ''' User access level kept in My.Settings.AccessRights: 255 has all rights, below 2 no editing.
    ''' </summary>
    Public Enum Access
        PublicUser = 1
        PowerUser = 2
        UltimateUser = 3
        Admin = 255
    End Enum

    ''' <summary>
    ''' One row of the additional export grids (base points) kept in an ExportTemplate.
    ''' </summary>
    <Serializable()> _
    Public Structure Rows
        Public Cell1 As Object
        Public Cell2 As Object
    End Structure

End Module
