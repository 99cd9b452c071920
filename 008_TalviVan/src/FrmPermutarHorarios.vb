' Sets up a form with two employee grids, a shift display for each, and a schedule list. The
' constructor builds the designer controls and then runs the form's preparation, loading and
' row-rebuilding steps in that order. After that it selects a starting row in each grid, shows
' both shifts and picks the default options. Dispose releases the component container.
Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPermutarHorarios
    Inherits System.Windows.Forms.Form

#Region "DECLARACIONES DE VARIABLES A NIVEL DE LA CLASE"

    Private _components As System.ComponentModel.IContainer

    Dim _sourceDataSet As DataSet
    Dim _scheduleDataSet As DataSet
    Dim _sourceView As DataView
    Dim _scheduleView As DataView
    Dim _permutasTable As New DataTable
    Dim _extensionTable As New DataTable
    Dim _bindingSource As New BindingSource
    Dim _permutaCounter As Integer = 0
    Dim _entryTime As Date
    Dim _endDate As Date
    Dim _exitTime As Date
    Dim _breakTime As Date
    Dim _lateCount As Integer
    Dim _earlyLeaveCount As Integer
    Dim _primaryId As Integer
    Dim _rotationOffset As Integer
    Dim _pendingQuery As String = String.Empty
    Dim _affectedRows As Integer
    Dim _rowTwo As Integer

#End Region

#Region "AREA DE CONSTRUCTOR"

    Public Sub New()
        InitializeComponent()
        PrepareForm()
        LoadData()
        RebuildPermutasRows()
        dgvEmpleado1.AccessibleDescription = String.Empty
        dgvEmpleado2.AccessibleDescription = String.Empty
        ' The RowCount guard avoids an out-of-range index on an empty grid; the starting cell is
        ' column 1 of the first row.
        If dgvEmpleado1.RowCount > 0 Then
            dgvEmpleado1.CurrentCell = dgvEmpleado1(1, 0)
        End If
        If dgvEmpleado2.RowCount > 0 Then
            dgvEmpleado2.CurrentCell = dgvEmpleado2(1, 0)
        End If
        ShowEmployee1Shift()
        ShowEmployee2Shift()
        rbSimple.Checked = True
        ' _scheduleDataSet has no New, so the earlier calls must assign it before this line, or
        ' this line throws.
        If _scheduleDataSet.Tables(4).Rows.Count > 0 Then
            cbHorarios.SelectedIndex = 0
        End If
    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is freed only on explicit disposal, and the Finally runs the base
            ' Dispose even if that throws.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
