' One attendance entry: a PIN, an employee code, a date and a time, all stored as text.
Imports Newtonsoft.Json

Namespace TalviVan
Public Class ClassAsistencias
    Public Property PIN As String

    Public Property CodigoEmpleado As String

    Public Property Fecha As String

    Public Property Hora As String

End Class


End Namespace
