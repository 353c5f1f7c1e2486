''' <summary>
''' The data grid of the main window. Its callers use the members of DataGridView, and read
''' CurrentCell when the grid is left.
''' </summary>
Public Class CustomDataGridView
    Inherits DataGridView

    ''' <summary>
    ''' Entering the grid makes its first cell current when none is, as the grid does on Windows, so
    ''' that CurrentCell is set when the grid is left again.
    ''' </summary>
    Protected Overrides Sub OnEnter(e As EventArgs)
        If CurrentCell Is Nothing AndAlso Rows.Count > 0 Then CurrentCell = Rows(0).Cells(0)
        MyBase.OnEnter(e)
    End Sub
End Class
