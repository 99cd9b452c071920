' Holds the state fields of a Windows Forms form and disposes its component container before the
' base form's own cleanup.
Imports System.ComponentModel

Namespace TalviVan
Partial Public Class FrmHorarioNormalNuevo
    Inherits Form

    Private _components As IContainer
    Private _formLoaded As Boolean = False
    Private _break1Enabled As Boolean = False
    Private _break2Enabled As Boolean = False
    Private _mealBreakEnabled As Boolean = False
    Private _numPadDigitsTyped As Integer = 0
    ''' <summary>
    ''' VB array bounds give the upper index, so each of these four arrays has eight elements,
    ''' indexes 0 through 7.
    ''' </summary>
    Private _shiftSecondsByDay(7) As Integer
    Private _break1SecondsByDay(7) As Integer
    Private _mealSecondsByDay(7) As Integer
    Private _entryWeights(7) As Integer

    Public Sub New(ByVal pIdHorarioMaestro As Integer)
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only when disposing is True, not during finalization.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Being in Finally, base cleanup still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
