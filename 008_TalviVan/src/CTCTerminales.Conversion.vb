Namespace TalviVan
Partial Public Class CTCTerminales

    ''' <summary>
    ''' A terminal as the cloud library returns it (LibreriaTC's TCTerminales, which holds the same
    ''' properties) taken into this class, property by property, so it can go wherever the program
    ''' expects its own terminals. Nothing gives Nothing.
    ''' </summary>
    Public Shared Widening Operator CType(ByVal pTerminal As LibreriaTC.Models.TCCloud.TCTerminales) As CTCTerminales
        If pTerminal Is Nothing Then Return Nothing
        Dim terminal As New CTCTerminales
        For Each propiedad As Reflection.PropertyInfo In GetType(CTCTerminales).GetProperties()
            Dim origen As Reflection.PropertyInfo = GetType(LibreriaTC.Models.TCCloud.TCTerminales).GetProperty(propiedad.Name)
            If origen IsNot Nothing Then propiedad.SetValue(terminal, origen.GetValue(pTerminal, Nothing), Nothing)
        Next
        Return terminal
    End Operator

End Class
End Namespace
