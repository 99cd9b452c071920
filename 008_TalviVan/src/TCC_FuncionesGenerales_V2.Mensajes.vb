Namespace TalviVan
Partial Public Class TCC_FuncionesGenerales_V2
    ''' <summary>
    ''' Start of the exception messages; the name of the method follows.
    ''' </summary>
    Public Const Msg_Excepcion As String = "Excepción "
End Class
End Namespace
