Namespace TalviVan
Partial Public Class FrmNotificacionesMaestro

    ''' <summary>
    ''' Texts of this form's message boxes by number: 6 and 13 are captions, 19 asks before a
    ''' template is deleted and 35 warns that the filter leaves no employees. Other numbers give
    ''' an empty text.
    ''' </summary>
    Private Function ListaDeMensajes(ByVal pNumero As Integer) As String
        Select Case pNumero
            Case 6
                Return "Eliminar notificación"
            Case 13
                Return "Aviso"
            Case 19
                Return "¿Desea eliminar la notificación seleccionada?"
            Case 35
                Return "No hay empleados que cumplan con el filtro de la notificación."
            Case Else
                Return String.Empty
        End Select
    End Function

End Class
End Namespace
