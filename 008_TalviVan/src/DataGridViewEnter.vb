' A DataGridView in which Enter moves like the right arrow. At the end of a row, Enter wraps to
' the first cell of the next row. At the last cell of the last row, it adds an item through the
' bound BindingSource. Both keyboard hooks send Enter to ProcessRightKey.
Namespace TalviVan
Public Class DataGridViewEnter
    Inherits DataGridView

    Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
        ' Masking with Keys.KeyCode drops modifier bits, so Shift+Enter also takes this path.
        If (keyData And Keys.KeyCode) = Keys.Return Then
            Return ProcessRightKey(keyData)
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function


    Public Function ProcessRightKey(keyData As Keys) As Boolean
        If (keyData And Keys.KeyCode) = Keys.Return AndAlso Me.CurrentCell IsNot Nothing Then
            ' With 3 columns and 5 rows, cell (2,4) triggers AddNew, and focus then goes to row 5,
            ' column 0. DataSource must be a BindingSource, or CType fails.
            If (Me.CurrentCell.ColumnIndex = Me.ColumnCount - 1 AndAlso Me.CurrentCell.RowIndex = Me.RowCount - 1) Then
                CType(Me.DataSource, BindingSource).AddNew()
                Me.CurrentCell = Me.Rows(Me.RowCount - 1).Cells(0)
                Return True
            ElseIf (Me.CurrentCell.ColumnIndex = Me.ColumnCount - 1 AndAlso Me.CurrentCell.RowIndex + 1 <> Me.NewRowIndex) Then
                Me.CurrentCell = Me.Rows(Me.CurrentCell.RowIndex + 1).Cells(0)
                Return True
            End If
        End If
        Return MyBase.ProcessRightKey(keyData)
    End Function

#Region "ENTER"

    Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
        If (e.KeyCode = Keys.Enter) Then
            Return ProcessRightKey(e.KeyData)
        End If

        Return MyBase.ProcessDataGridViewKey(e)
    End Function
#End Region
End Class
End Namespace
