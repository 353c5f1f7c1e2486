''' <summary>
''' The data grid of the main window. Its callers use only the members of DataGridView, so it adds
''' nothing to it.
''' </summary>
Public Class CustomDataGridView
    Inherits DataGridView
End Class
