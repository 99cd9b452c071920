Namespace TalviVan
''' <summary>
''' Captions of the program's message boxes. Their own texts are not in the project; the program
''' name (the caption the other message boxes use) and a plain "Información" stand in for them.
''' </summary>
Public Module modMsgBox

    ''' <summary>
    ''' Caption of the error viewer's messages.
    ''' </summary>
    Public Const cTTActualizacion As String = "TalviVan"

    ''' <summary>
    ''' Label of general information messages: its Titulo is the caption, and it reads as that
    ''' caption where text is expected.
    ''' </summary>
    Public ReadOnly msgEtiquetaInformacionGeneral As New EtiquetaDeMensaje("Información")

End Module

''' <summary>
''' A message label: the caption a message box shows.
''' </summary>
Public Class EtiquetaDeMensaje
    Public ReadOnly Titulo As String

    Public Sub New(ByVal pTitulo As String)
        Titulo = pTitulo
    End Sub

    Public Shared Widening Operator CType(ByVal pEtiqueta As EtiquetaDeMensaje) As String
        Return If(pEtiqueta Is Nothing, Nothing, pEtiqueta.Titulo)
    End Operator

    Public Overrides Function ToString() As String
        Return Titulo
    End Function
End Class
End Namespace
