' Declares the state of the FrmPermisos form: public flags and strings that other code can read or
' set, private data holders (a DataSet, tables, a view, a date and filter text), and a Dispose
' override that releases the designer's component container.
Option Explicit On

Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPermisos
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even if releasing the components
        ' throws.
        Try
            ' Components are released only on explicit disposal, not during finalization, and only
            ' when a container exists.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer
#End Region

    Public blnPermisosAnteriores As Boolean
    Public blnPermisosPosteriores As Boolean

    Public strIncidenciaSinGoceDeSueldo As String
    Public strIncidenciaConGoceDeSueldo As String

    Private _visorDeConsultas As FrmVisorDeConsultas

    ' declaramos los objetos que usaran las variables
    Private dstPermisos As DataSet
    Private _dataTable As DataTable
    Private _filteredTable As DataTable
    Private _dataView As DataView
    Private _fechaUltimoCorte As Date

    Private _firstString As String
    Private _filtroEmpleados As String

End Class
End Namespace
