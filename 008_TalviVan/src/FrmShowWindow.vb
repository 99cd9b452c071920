Namespace TalviVan
''' <summary>
''' The small "please wait" window of the long terminal and mail operations. It shows one message
''' in lblMensaje; modFunciones.HabilitarShowWindow sets its text, colours and title and shows it,
''' and InhabilitarShowWindow closes it.
''' </summary>
Public Class FrmShowWindow

    ''' <summary>
    ''' The window is shown modeless over the form that is working, so it must not take the focus
    ''' from it.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

End Class
End Namespace
