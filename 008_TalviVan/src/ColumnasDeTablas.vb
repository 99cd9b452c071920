Namespace TalviVan

''' <summary>
''' Columns and table name of the master schedule grid.
''' </summary>
Public Class HorariosMaestrosColumnas
    Public Const IdHorarioMaestro As String = "IdHorarioMaestro"
    Public Const TipoDeHorarioMaestro As String = "TipoDeHorarioMaestro"
    Public Const NumeroRotaciones As String = "NumeroRotaciones"
End Class

Public Class HorariosMaestrosNombres
    Public Const HorariosMaestros As String = "HorariosMaestros"
End Class

''' <summary>
''' Columns of the incident grid of the incident interface (table 3 of its data).
''' </summary>
Public Class cDGV_IncidenciasSegunEventos
    Public Const Columna_fecha As String = "fecha"
    Public Const Columna_Hora As String = "Hora"
    Public Const Columna_tipoIncidencia_Texto As String = "tipoIncidencia_Texto"
    Public Const Columna_justificacion As String = "justificacion"
End Class

''' <summary>
''' Column of the incident table that marks a row as already written.
''' </summary>
Public Class cDT_TodasLasIncidencias
    Public Const Columna_Grabado As String = "Grabado"
End Class

''' <summary>
''' Columns of the incident grid styled by AplicarEstiloEnLasIncidencias. Index names the column
''' (the grid looks it up by name); Fila also holds the kinds of row it can carry. The kinds the
''' incident query writes are hidden with its text; these are plain distinct values.
''' </summary>
Public Class ColumnasBDGV_IncidenciasPorEventos
    Public Class Fila
        Public Const Index As String = "Fila"
        Public Const Linea_Encabezado As String = "ENCABEZADO"
        Public Const Linea_Entradas_En_Blanco_y_Negro As String = "BLANCO_Y_NEGRO"
        Public Const Linea_Horas_Retardo_Incompleta As String = "RETARDO_INCOMPLETO"
        Public Const Linea_Retardo_En_Entrada_o_Salida As String = "RETARDO"
        Public Const Linea_Entradas_y_Salidas_Dia As String = "DIA"
        Public Const Linea_Entradas_y_Salidas_Nocturnas As String = "NOCTURNA"
    End Class

    Public Class NumeroEmpleado
        Public Const Index As String = "NumeroEmpleado"
    End Class

    Public Class Nombre
        Public Const Index As String = "Nombre"
    End Class

    Public Class Id_Calendario
        Public Const Index As String = "Id_Calendario"
    End Class
End Class

End Namespace
