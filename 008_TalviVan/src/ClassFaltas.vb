' One absence entry: a PIN, an employee code and the missed date, all as text.
Imports Newtonsoft.Json

Namespace TalviVan
Public Class ClassFaltas
    Public Property PIN As String

    Public Property CodigoEmpleado As String

    Public Property Fecha As String

End Class

End Namespace
