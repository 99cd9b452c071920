Imports System.ComponentModel

Namespace TalviVan
Partial Public Class FrmHorarioNormalNuevo
    Inherits Form

    Private _components As IContainer
    Private _validationFlagOne As Boolean = False
    Private _validationFlagTwo As Boolean = False
    Private _validationFlagThree As Boolean = False
    Private _validationFlagFour As Boolean = False
    Private _selectedIndex As Integer = 0
    ''' <summary>
    ''' Upper bound 7 gives eight elements, indexes 0 to 7.
    ''' </summary>
    Private _entryCounts(7) As Integer
    Private _entryLimits(7) As Integer
    Private _entryOffsets(7) As Integer
    Private _entryWeights(7) As Integer

    Public Sub New(ByVal pIdHorarioMaestro As Integer)
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' In Finally so base cleanup runs even if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
