' Holds one company record as string properties. Each property gets a default value when an
' instance is created, by calling ResourceStringTableTwelve.DecodeText with three integer
' arguments.
Namespace TalviVan
Public Class Model_Empresas_API
    ''' <summary>
    ''' Each default is evaluated once per new instance, so any exception from DecodeText surfaces
    ''' during construction. Assigning a property later replaces its decoded default.
    ''' </summary>
    Public Property InstanceID As String = ResourceStringTableTwelve.DecodeText(1079828728, 1661439906, 484812235)
    Public Property Name As String = ResourceStringTableTwelve.DecodeText(1655161707, 1661439926, 484812243)
    Public Property Aliass As String = ResourceStringTableTwelve.DecodeText(470346236, 1661439928, 484812245)
    Public Property RFC As String = ResourceStringTableTwelve.DecodeText(1047296784, 1661439942, 484812249)
    Public Property StreetAddress As String = ResourceStringTableTwelve.DecodeText(1478915160, 1661439946, 484812243)
    Public Property Municipality As String = ResourceStringTableTwelve.DecodeText(1043046897, 1661439972, 484812237)
    Public Property ZipCode As String = ResourceStringTableTwelve.DecodeText(1658525553, 1661439968, 484812251)
    Public Property FederalEntity As String = ResourceStringTableTwelve.DecodeText(1348864555, 1661439988, 484812243)
    Public Property Suburb As String = ResourceStringTableTwelve.DecodeText(84985710, 1661439994, 484812241)
End Class
End Namespace
