' Wraps asynchronous calls on a TCC_FuncionesGenerales_V2 instance for DetAccMovilDto records into
' blocking methods. Each public method runs its awaited call through Task.Run and waits, so
' callers get a plain result. The read methods take a success flag from the call, then pick up the
' fetched data that the helper exposes (l_DetAccMovil or DetAccMovil) and keep it in this object's
' fields. The write methods return the helper's result directly. toDatatable turns a list of
' records into a DataTable with one column per public property.
Imports TalviVan
Imports System.Threading.Tasks
Imports System.Reflection
Imports System.ComponentModel

Namespace TalviVan
Public Class Funciones_DetAccMovil
    ''' <summary>
    ''' A single helper is shared by every method, and the read methods rely on it holding the data
    ''' from the last fetch in its properties.
    ''' </summary>
    Private funcion As New TCC_FuncionesGenerales_V2

    Private model As DetAccMovilDto
    Private models As IList(Of DetAccMovilDto)
    Private modelo As DetAccMovilDto

    ''' <summary>
    ''' With no declared return type, this returns the first record of the fetched list (Nothing if
    ''' the list is empty) when empleadoId is positive, the whole list when empleadoId is zero or
    ''' negative, and Nothing when the fetch reports failure.
    ''' </summary>
    Public Function ObtenerDetAccMovil_TalviVan(jwtoken As String, accMovilId As Integer, Optional empleadoId As Integer = 0)
        Dim ok = False

        ' Wait blocks until the fetch finishes, and an exception from it surfaces here wrapped in
        ' an AggregateException.
        Task.Run(Async Function()
                     If empleadoId = 0 Then
                         ok = Await funcion.ObtenerDetAccMovil(jwtoken, accMovilId, 0)
                     Else
                         ok = Await funcion.ObtenerDetAccMovil(jwtoken, accMovilId, empleadoId)
                     End If

                 End Function).Wait()

        If ok Then
            ' Data is read from the helper only after the fetch reports success.
            models = funcion.l_DetAccMovil
            If empleadoId > 0 Then
                model = models.FirstOrDefault
                Return model
            Else
                Return models
            End If

        Else
            Return Nothing
        End If
    End Function
    Public Function RegistrarDetAccMovil(jwtoken As String, modeloDetAccMovil As DetAccMovilDto) As DetAccMovilDto
        ' The awaited result replaces this new instance, so the caller gets whatever
        ' PostDetAccMovil returns.
        Dim modelDetAccMovil As New DetAccMovilDto
        Task.Run(Async Function()
                     modelDetAccMovil = Await funcion.PostDetAccMovil(jwtoken, modeloDetAccMovil)
                 End Function).Wait()
        Return modelDetAccMovil
    End Function
    Public Function EliminarDetAccMovil(jwtoken As String, idDetAccMovil As Integer) As Boolean
        Dim res = False
        Task.Run(Async Function()
                     res = Await funcion.DeleteDetAccesoMovil(jwtoken, idDetAccMovil)
                 End Function).Wait()
        Return res
    End Function
    Public Function ModificarDetAccMovil(jwtoken As String, idDetAccMovil As Integer, modeloDetAccMovil As DetAccMovilDto) As Boolean
        Dim res = False
        Task.Run(Async Function()
                     res = Await funcion.PutDetAccMovil(jwtoken, idDetAccMovil, modeloDetAccMovil)
                 End Function).Wait()
        Return res
    End Function

    Public Function ObtenerDetAccMovilEmpleado_TalviVan(jwtoken As String, accMovilId As Integer)
        Dim ok = False

        Task.Run(Async Function()
                     ok = Await funcion.ObtenerDetAccMovilEmpleado(jwtoken, accMovilId)

                 End Function).Wait()
        If ok Then
            ' The single record comes from the helper's DetAccMovil property, filled by the
            ' successful call above.
            modelo = funcion.DetAccMovil
            Return modelo
        Else
            Return Nothing
        End If
    End Function

    Public Function toDatatable(list As List(Of DetAccMovilDto)) As DataTable
        Dim dt As New DataTable(GetType(DetAccMovilDto).Name)
        Dim Props As PropertyInfo() = GetType(DetAccMovilDto).GetProperties(BindingFlags.[Public] Or BindingFlags.Instance)
        For Each prop As PropertyInfo In Props
            'Defining type of data column gives proper data table
            Dim type = prop.PropertyType

            ' DataColumn cannot take a Nullable(Of T) type, so a property such as Integer? becomes
            ' an Integer column.
            If type.IsGenericType AndAlso type.GetGenericTypeDefinition().Equals(GetType(Nullable(Of ))) Then
                type = New NullableConverter(type).UnderlyingType
            End If
            'Setting column names as property names
            dt.Columns.Add(prop.Name, type)
        Next
        For Each item As DetAccMovilDto In list
            ' Values are filled in Props order, which matches the order the columns were added; an
            ' empty list yields a table with columns but no rows.
            Dim values As Object() = New Object(Props.Length - 1) {}
            For i As Integer = 0 To Props.Length - 1
                'inserting property values to datatable rows
                values(i) = Props(i).GetValue(item, Nothing)
            Next
            dt.Rows.Add(values)
        Next
        Return dt
    End Function

End Class
End Namespace
