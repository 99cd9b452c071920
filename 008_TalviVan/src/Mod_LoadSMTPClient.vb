Namespace TalviVan
''' <summary>
''' The SMTP account of the program, as saved in the mail settings of ini_Ad.
''' </summary>
Public Module Mod_LoadSMTPClient

    ''' <summary>
    ''' A new ClassSMTPClient with the stored server, port, sender name, address and password
    ''' (mailConf_004, 005, 003, 002 and 001).
    ''' </summary>
    Public Function Get_SMTPClient() As ClassSMTPClient
        Return New ClassSMTPClient With {
            .SMTP_Server = ini_Ad.mailConf_004,
            .SMTP_Port = ini_Ad.mailConf_005,
            .Nombre = ini_Ad.mailConf_003,
            .Correo = ini_Ad.mailConf_002,
            .Contrasena = ini_Ad.mailConf_001}
    End Function

End Module
End Namespace
