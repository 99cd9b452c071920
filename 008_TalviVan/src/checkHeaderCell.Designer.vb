Imports System.Web
Imports System.Data.SqlClient
Imports Newtonsoft.Json

Namespace TalviVan
Public Class checkHeaderCell
    Inherits DataGridViewColumnHeaderCell
    Dim checkBoxLocation As Point
    Dim checkBoxSize As Size
    Private _isChecked As Boolean

    Public Property isChecked As Boolean
        Get
            Return _isChecked
        End Get
        Set(value As Boolean)
            _isChecked = value
            Me.DataGridView.EndEdit()
            For i As Integer = 0 To Me.DataGridView.Rows.Count - 1
                If Me.DataGridView.Rows(i).IsNewRow = False Then
                    Me.DataGridView.Rows(i).Cells(Me.OwningColumn.Index).Value = value
                    Me.DataGridView.Rows(i).Cells(0).Value = value
                    Me.DataGridView.Rows(i).Cells(1).Value = value
                    Me.DataGridView.Rows(i).Cells(2).Value = value
                    Me.DataGridView.Rows(i).Cells(3).Value = value
                End If
            Next
        End Set
    End Property

    Protected Overrides Sub Paint(ByVal cellGraphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal dataGridViewElementState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
        Dim str As String = New String(" "c, 6)
        MyBase.Paint(cellGraphics, clipBounds, cellBounds, rowIndex, dataGridViewElementState, str & value.ToString().Trim(), str & formattedValue.ToString().Trim(), errorText, cellStyle, advancedBorderStyle, paintParts)
        CheckBoxRenderer.DrawCheckBox(cellGraphics, New Point(cellBounds.X + 6, 5), If(isChecked, System.Windows.Forms.VisualStyles.CheckBoxState.CheckedNormal, System.Windows.Forms.VisualStyles.CheckBoxState.UncheckedNormal))
        checkBoxLocation = New Point(6, 5 - cellBounds.Y)
        checkBoxSize = CheckBoxRenderer.GetGlyphSize(cellGraphics, System.Windows.Forms.VisualStyles.CheckBoxState.UncheckedNormal)
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
        If New Rectangle(checkBoxLocation, checkBoxSize).Contains(e.Location) Then
            isChecked = Not isChecked
        End If
        MyBase.OnMouseClick(e)
    End Sub
End Class

End Namespace
