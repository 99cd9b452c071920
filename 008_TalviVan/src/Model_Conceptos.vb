Namespace TalviVan
''' <summary>
''' A payroll concept of the external payroll service, as its JSON list carries it; the property
''' names are the JSON keys.
''' </summary>
Public Class Model_Conceptos
    Public Property ID As String
    Public Property Name As String
    Public Property Type As String
    Public Property TypeName As String
    Public Property Code As String
    Public Property GrouperSATCode As String
    Public Property isKind As String
    Public Property isInformative As String
    Public Property Description As String
End Class
End Namespace
