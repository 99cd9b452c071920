' Declares part of a Windows Forms form, holding the designer-managed control fields and the state
' the form's other code reads: employee, master and detail identifiers, a mode string, and
' datasets, views and tables. The constructor builds the controls, and Dispose releases the
' component container before the base form.
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtHorasLaboralesDelDia As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtSumaHorasLaborales As TextBox
    Friend WithEvents cmbDiaSalidaComida As ComboBox
    Friend WithEvents cmbDiaEntradaComida As ComboBox
    Friend WithEvents dtpEntradaTurno As DateTimePicker
    Friend WithEvents Text7 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbTipoTurno As ComboBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbTipoPeriodo As ComboBox
    Friend WithEvents lblTXTID As Label
    Friend WithEvents lblID As Label

    ''' <summary>
    ''' Created with each form instance, because field initializers run before the constructor body.
    ''' </summary>
    Private _adjustmentForm As New FrmHorariosAjustes
    ''' <summary>
    ''' These public identifiers all start at -1, and callers can assign them directly.
    ''' </summary>
    Public intIdEmpleadoRegistradoDesdeEventos As Integer = -1
    Public intIdHorarioMaestro As Integer = -1
    Private _idHorarioMaestroAnterior As Integer = -1
    Public intIdHorarioDetalle As Integer = -1
    Public intCurrentRow As Integer = -1
    Public strModo As String = String.Empty
    Private CatalogTables As DataSet
    Private _detailsDataSet As DataSet
    Private _horarioView As DataView
    Private _detailView As DataView
    Private _configurableView As DataView
    Private _scheduleTable As New DataTable
    Private _detailTable As New DataTable
    ''' <summary>
    ''' Decoded once per instance and never reassigned.
    ''' </summary>
    Private ReadOnly _allowedKeyChars As String = ResourceStringDecoder52.Decode(2040580866, 458399921, 1887239541)

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
