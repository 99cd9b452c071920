' Holds one incapacity record for an employee, with each string property seeded through
' ManifestTextLoader.LoadManifestText at construction.
Namespace TalviVan
Public Class Model_Incapacidades

    ''' <summary>
    ''' All five calls share their last two arguments and differ only in the first.
    ''' </summary>
    Public Property ID As String = ManifestTextLoader.LoadManifestText(1963832617, 2066002147, 102346429)
    Public Property EmployeeID As String = ManifestTextLoader.LoadManifestText(1863872047, 2066002147, 102346429)
    Public Property AuthorizedDays As String = ManifestTextLoader.LoadManifestText(176731368, 2066002147, 102346429)
    Public Property InitialDate As String = ManifestTextLoader.LoadManifestText(1022946905, 2066002147, 102346429)
    Public Property IncidentTypeID As String = ManifestTextLoader.LoadManifestText(1636582698, 2066002147, 102346429)
End Class
End Namespace
