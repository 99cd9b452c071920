Namespace TalviVan
''' <summary>
''' Values shared by the readers of the external payroll service (FunNorrivo_*).
''' </summary>
Module FunNorrivo_Constantes

    ''' <summary>
    ''' What Funciones_Norrivo.Validar_JsonToClass returns for a reply that is a list of the
    ''' expected model.
    ''' </summary>
    Public Const ValidacionSuccess As String = "OK_Array"

    ''' <summary>
    ''' Text and caption of the message for an empty reply. Their texts are hidden in the sibling
    ''' readers; empty is the plainest value.
    ''' </summary>
    Public Const Alert_NoResponse As String = ""
    Public Const Error_Response As String = ""

    ''' <summary>
    ''' Execution modes passed to Ejecutar_AfectacionDevuelveString, which compares them with its
    ''' hidden mode names; empty is the plainest value.
    ''' </summary>
    Public Const Name_GetEmpresas As String = ""
    Public Const Name_GetListIncapacidades As String = ""

End Module

''' <summary>
''' Names used in the messages of the external payroll service.
''' </summary>
Public Class APINorrivo
    Public Class Utilidades
        ''' <summary>
        ''' The program's title, used as the caption of the service's messages.
        ''' </summary>
        Public Shared ReadOnly Property ProgramName As String
            Get
                Return My.Application.Info.Title
            End Get
        End Property
    End Class
End Class
End Namespace
