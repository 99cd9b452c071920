Namespace TalviVan
''' <summary>
''' Values shared by several screens during the session.
''' </summary>
Public Module modGlobales

    ''' <summary>
    ''' The last script built or run, shown by the script exception window.
    ''' </summary>
    Public strUltimoScript As String = String.Empty

#Region "Terminales de la nube"
    ''' <summary>
    ''' Token of the cloud client, set by the virtual terminal screen and sent by the cloud terminal
    ''' selection.
    ''' </summary>
    Public strTokenCliente As String = String.Empty
    ''' <summary>
    ''' Kind of terminal the terminal screens work with ("Reporte_Nube" loads the cloud list).
    ''' </summary>
    Public strTipoTerminal As String = String.Empty
#End Region

End Module
End Namespace
