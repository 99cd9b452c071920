Namespace TalviVan
''' <summary>
''' Stands for the reader of the mail texts of NetMail_SMTP_MailSender (ciphered keys and
''' captions). The texts are not in the project and are not decoded: both methods return
''' String.Empty.
''' </summary>
Public Class DecifradoLocal
    Public Shared Function Decifrar1(ByVal pClave As String) As String
        Return String.Empty
    End Function

    Public Shared Function Decifrar2(ByVal pTexto As String, ByVal pBandera As Boolean) As String
        Return String.Empty
    End Function
End Class
End Namespace
