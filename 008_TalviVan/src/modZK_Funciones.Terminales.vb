Namespace TalviVan
''' <summary>
''' The terminal wrapper objects that the terminal forms pick by model or driver: ZK_BYN is the
''' default one, ZK_TFT and ZK_IFA the other two.
''' </summary>
Partial Module modZK_Funciones

    Public ZK_BYN As New Global.ZKBYN.ZKBYN
    Public ZK_TFT As New Global.ZKTFT.csTFT
    Public ZK_IFA As New Global.ZKIFA.csIFA

End Module
End Namespace
