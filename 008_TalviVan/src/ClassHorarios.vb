' Pairs an employee code and name with the schedule assigned to that employee.
Namespace TalviVan
Public Class ClassHorarios


    ''' <summary>
    ''' Starting values for all three fields come from ToolTipTextReader3.ReadToolTipText, with a
    ''' separate argument triple per field.
    ''' </summary>
    Public Sub New()
        CodEmpleado = ToolTipTextReader3.ReadToolTipText(627031941, 498702286, 584644367)
        Nombre = ToolTipTextReader3.ReadToolTipText(1939970561, 498702274, 584644379)
        HorarioAsignado = ToolTipTextReader3.ReadToolTipText(556510892, 498702306, 584644407)
    End Sub

#Region "Propiedades"
    Public Property CodEmpleado As String


    Public Property Nombre() As String


    Public Property HorarioAsignado() As String


#End Region

End Class

End Namespace
