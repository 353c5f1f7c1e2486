''' <summary>
''' Drives the program the way a person would: the main window as the program starts it, and an
''' answer for each modal window that a job opens.
''' </summary>
Friend Module Person

    ''' <summary>The main window, the same instance that My.Application opens at the start.</summary>
    Function Main() As SwedenMain
        Dim f = Sweden1.My.MyProject.Forms.SwedenMain
        If Not f.Visible Then f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Runs the job; each modal window that opens meanwhile gets the next answer, in order, and
    ''' every answer must be used. A window that no answer is left for is closed and fails the test.
    ''' </summary>
    Sub Answering(job As Action, ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim unasked As New List(Of String)
        Dim last As Form = Nothing, seen As Form = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                If last IsNot Nothing AndAlso Not last.Visible Then last = Nothing
                Dim top = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(w) w.Modal AndAlso w.Visible)
                ' A window is answered once it has stayed on top for a whole tick, not while the
                ' window above it is still closing.
                Dim settled = top Is seen
                seen = top
                If top Is Nothing OrElse top Is last OrElse Not settled Then Return
                last = top
                If pending.Count = 0 Then
                    unasked.Add(top.Text)
                    top.Close()
                Else
                    ' Answered after the tick returns, so that a window the answer opens is answered too.
                    Dim answer = pending.Dequeue()
                    top.BeginInvoke(Sub() answer(top))
                End If
            End Sub
        t.Start()
        Try
            job()
        Finally
            t.Dispose()
        End Try
        Assert.Empty(pending)
        Assert.Empty(unasked)
    End Sub

    ''' <summary>The titles of the windows that Press answered, the latest last.</summary>
    Friend ReadOnly Pressed As New List(Of String)

    ''' <summary>Presses the button with this text.</summary>
    Function Press(text As String) As Action(Of Form)
        Return Sub(w)
                   Pressed.Add(w.Text)
                   Find(Of Button)(w, Function(b) b.Text = text).PerformClick()
               End Sub
    End Function

    ''' <summary>Raises a control's event as a key press, a click on it or leaving it does.</summary>
    Sub Raise(c As Control, onEvent As String, e As EventArgs)
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ''' <summary>Types the file name into a file dialog and presses its Open or Save button.</summary>
    Function Choose(fileName As String) As Action(Of Form)
        Return Sub(w)
                   Find(Of ComboBox)(w, Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = fileName
                   Find(Of Button)(w, Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    Function Find(Of T As Control)(parent As Control, fits As Func(Of T, Boolean)) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso fits(CType(c, T)) Then Return CType(c, T)
            Dim inner = Find(c, fits)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>A new folder for the files of one test.</summary>
    Function Folder() As String
        Dim d = Path.Combine(Path.GetTempPath(), "sweden1-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Writes a sheet in SaveFile's layout: the header, then rows of Wsw, Na, D, soil, memo.</summary>
    Function SheetFile(dir As String, name As String, ParamArray rows() As String) As String
        Dim p = Path.Combine(dir, name)
        File.WriteAllText(p, """SWD001""" & vbLf & """調査A""" & vbLf & """A01""" & vbLf &
                          """2026/12/01"",""晴れ"",""山田""" & vbLf & """手動"",""半自動""" & vbLf &
                          "1,1,1,0," & rows.Length & ",9" & vbLf & "1,0,0" & vbLf &
                          """re"",""se"",""r"",""ve""" & vbLf & """特記""" & vbLf &
                          String.Join(vbLf, rows) & vbLf & """U/N00000000000001""" & vbLf)
        Return p
    End Function

End Module
