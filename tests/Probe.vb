Public Class Probe
    Shared Sub Dump(c As Control, ind As String)
        Console.WriteLine(ind & c.GetType().FullName & " name=" & c.Name & " text=" & c.Text & If(TypeOf c Is Button, " dr=" & CType(c, Button).DialogResult.ToString, ""))
        For Each k As Control In c.Controls
            Dump(k, ind & "  ")
        Next
    End Sub
    <Fact>
    Public Sub Loads()
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               For Each f As Form In Application.OpenForms
                                   Dump(f, "")
                               Next
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.Modal Then f.DialogResult = DialogResult.Cancel
                               Next
                           End Sub
        t.Start()
                Dim t2 As New Timer With {.Interval = 300}
        AddHandler t2.Tick, Sub()
                               t2.Stop()
                               For Each f As Form In Application.OpenForms
                                   Dump(f, "")
                               Next
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.Modal Then f.DialogResult = DialogResult.Cancel
                               Next
                           End Sub
        t2.Start()
        Dim o As New OpenFileDialog
        o.ShowDialog()
    End Sub
End Class
