Namespace TalviVan
''' <summary>
''' A department of the external payroll service, as its JSON list carries it.
''' </summary>
Public Class Model_Departamentos
    Public Property Name As String
    Public Property ID As String
End Class
End Namespace
