' Holds a position's name and ID, each defaulted at construction through a
' LogTextReader.GetDecodedText call with three integer arguments.
Namespace TalviVan
Public Class Model_Puestos
    Public Property Name As String = LogTextReader.GetDecodedText(1939459719, 1846091853, 1457572841)
    Public Property ID As String = LogTextReader.GetDecodedText(1716033187, 1846091849, 1457572833)
End Class
End Namespace
