' Partial Windows Forms form that declares its toolstrip controls and data-view fields, builds
' itself through InitializeComponent in the constructor, and releases its component container
' before running the base form's disposal.
Imports System.Data.SqlClient
Imports System.ComponentModel

Namespace TalviVan
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmHorariosMaestro
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents tsmiEliminar As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents tsmiProyeccion As ToolStripMenuItem
    Friend WithEvents NormalNuevoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsbCopiar As ToolStripButton

    Dim _horariosView As DataView
    Dim _turnosView As DataView
    Dim _dataSet As DataSet
    ''' <summary>
    ''' Being an Integer, this starts at 0 until something assigns it.
    ''' </summary>
    Dim _scheduleIdToFocus As Integer
    Dim _normalScheduleView As DataView
    Dim _rotatingScheduleData As DataView
    Dim _hourlyScheduleData As DataView
    Dim _abiertoView As DataView
    Dim _copiedScheduleName As String

    ''' <summary>
    ''' The only work the constructor does is InitializeComponent, so all control setup depends on
    ''' that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is disposed only when disposing is True and it actually exists.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
