' Employee record in which every field is a string, including schedule, organizational assignments
' and birth date. The constructor gives each field a starting value from ResourceStringHolder.
Imports Newtonsoft.Json

Namespace TalviVan
Public Class ClassEmpleados

#Region "Constructores"
    ''' <summary>
    ''' Each of the eleven properties is assigned once, in declaration order, from GetDecodedText,
    ''' and each call has its own three integer arguments. To change a field's default, change its
    ''' call here. A new property gets no starting value unless a line is added here.
    ''' </summary>
    Public Sub New()
        CodigoEmpleado = ResourceStringHolder.GetDecodedText(364183244, 1442618177, 1151698579)
        Nombre = ResourceStringHolder.GetDecodedText(689167972, 1442618189, 1151698563)
        ApellidoP = ResourceStringHolder.GetDecodedText(1048707759, 1442618159, 1151698577)
        ApellidoM = ResourceStringHolder.GetDecodedText(1489814558, 1442618121, 1151698577)
        Horario = ResourceStringHolder.GetDecodedText(2070004905, 1442618363, 1151698561)
        TipoPeriodo = ResourceStringHolder.GetDecodedText(1924498547, 1442618349, 1151698585)
        Departamento = ResourceStringHolder.GetDecodedText(2113359039, 1442618309, 1151698583)
        Puesto = ResourceStringHolder.GetDecodedText(281640288, 1442618289, 1151698563)
        Area = ResourceStringHolder.GetDecodedText(1749587294, 1442618297, 1151698567)
        CentroCosto = ResourceStringHolder.GetDecodedText(524065269, 1442618259, 1151698585)
        FechaNacimiento = ResourceStringHolder.GetDecodedText(314699854, 1442618253, 1151698577)
    End Sub

#End Region

#Region "Propiedades"
    Public Property CodigoEmpleado() As String

    Public Property Nombre() As String

    Public Property ApellidoP() As String

    Public Property ApellidoM() As String

    Public Property Horario() As String

    Public Property TipoPeriodo() As String

    Public Property Departamento() As String

    Public Property Puesto() As String

    Public Property Area() As String

    Public Property CentroCosto() As String

    ''' <summary>
    ''' Kept as text, so any date parsing or validation is left to whoever reads it.
    ''' </summary>
    Public Property FechaNacimiento() As String

#End Region

End Class
End Namespace
