Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' My.Application.Run opens SwedenMain as the main window; the program ends when it closes.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Sweden1.SwedenMain
        End Sub

    End Class

End Namespace
