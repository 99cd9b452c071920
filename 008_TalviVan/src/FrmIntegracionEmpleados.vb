' Windows Forms screen that keeps its working state in instance fields: two data tables, integer
' counters, a schedule array, a selected employee id, query and filter strings, a salary display
' flag and four service objects. The constructor builds the designer controls, and Dispose
' releases the designer's component container before the base form cleans up.
Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	Public Sub New()
		InitializeComponent()
	End Sub

	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' Child components are released only on an explicit Dispose, not during finalization.
		If disposing Then
			If Not (_components Is Nothing) Then
				_components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Requerido por el Diseñador de Windows Forms
	Private _components As System.ComponentModel.IContainer

#End Region

	Public blnInicioCorrectoDeLaForma As Boolean = False

	Dim _firstTable As New DataTable
	Dim _secondTable As New DataTable

	Dim _firstValue As Integer = 0
	Dim _secondValue As Integer = 0

	Dim _thirdValue As Integer = 0

	''' <summary>
	''' An upper bound of 0 gives the array one element from the start.
	''' </summary>
	Dim _schedules(0) As stHorarios
	Dim _selectedEmployeeId As Integer = -1

	Dim _huellaDigital As String = String.Empty
	Private _consultaSql As String = String.Empty
	Private _consultaEmpleados As String = String.Empty

	Private _consultaEmpleadosAuxiliar As String = String.Empty
	Private _currentFilter As String = String.Empty

	Private _muestraSalarios As Boolean = False

	''' <summary>
	''' Each service object is created along with the form, so all its methods share the same
	''' instances.
	''' </summary>
	Dim _employeeFunctions As New Funciones_Empleados
	Dim _userFunctions As New Funciones_Usuarios
	Dim _accessDetailService As New Funciones_DetAccMovil
	Dim _mobileAccessService As New Funciones_AccMovil

End Class

End Namespace
