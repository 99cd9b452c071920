' Holds one company record as string properties, each given a starting value at construction by a
' ButtonTextLookup.GetText call with three integer arguments, so none starts as Nothing.
Namespace TalviVan
Public Class Model_Empresas_TC
    ''' <summary>
    ''' Initializers run in declaration order whenever an instance is created, so each new object
    ''' makes eleven lookup calls before callers can overwrite any value.
    ''' </summary>
    Public Property idEmpresa As String = ButtonTextLookup.GetText(174011372, 2085787886, 1271352051)
    Public Property InstanceID As String = ButtonTextLookup.GetText(932870091, 2085787866, 1271352037)
    Public Property Name As String = ButtonTextLookup.GetText(2039302416, 2085787854, 1271352061)
    ''' <summary>
    ''' Aliass keeps its doubled s, and anything that maps by property name depends on that exact
    ''' spelling.
    ''' </summary>
    Public Property Aliass As String = ButtonTextLookup.GetText(201406693, 2085787844, 1271352059)
    Public Property RFC As String = ButtonTextLookup.GetText(1736256759, 2085787838, 1271352055)
    Public Property StreetAddress As String = ButtonTextLookup.GetText(224755523, 2085787826, 1271352061)
    Public Property Municipality As String = ButtonTextLookup.GetText(81266291, 2085787808, 1271352035)
    Public Property ZipCode As String = ButtonTextLookup.GetText(162246603, 2085787804, 1271352053)
    Public Property FederalEntity As String = ButtonTextLookup.GetText(1031379818, 2085787792, 1271352061)
    Public Property Suburb As String = ButtonTextLookup.GetText(311039297, 2085787778, 1271352063)
    Public Property idBaseDatosTalviVan As String = ButtonTextLookup.GetText(31361613, 2085787776, 1271352051)
End Class
End Namespace
