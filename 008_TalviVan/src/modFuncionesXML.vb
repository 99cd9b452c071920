' Converts a DataSet to XML, either returning the raw string or sending it to SQL Server to read
' date values back as a table.
Imports VariablesDeIniciacion
Namespace TalviVan
Module modFuncionesXML
    Public Function xml_DevolverStringXML(ByVal pDataSet As DataSet) As String
        Return pDataSet.GetXml
    End Function

    Public Function xml_DevolverDataTableEnXML(ByVal pDataSet As DataSet) As DataTable
        ' The XML is embedded as a string literal, so single quotes are doubled. Each
        ' NominascompsRelojChec node under NominasDescargadas becomes one datetime row in column
        ' valor. Node text that is not a datetime makes the query fail.
        Return Obtener_dsDeSQL("SET NOCOUNT ON;
                                        DECLARE @xml XML = '" & pDataSet.GetXml.Replace("'", "''") & "'
                                        SELECT tabla.columna.value('.', 'datetime') AS valor
                                        FROM @xml.nodes('/NewDataSet/NominasDescargadas/NominascompsRelojChec') AS tabla(columna);",
                                         , , ,
                                         modVariables.ini_Ad.NombreDelSistemaChecador,
                                         modVariables.ini_Ad.BaseDatosInstanciaTalviVan,
                                         True).Tables(0)
    End Function

    Public Function xml_EliminarCaracteresInvalidos(ByVal pString As String) As String
        Return pString
    End Function

End Module
End Namespace
