<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the program's forms as the program does and answers the modal boxes they open.
''' </summary>
Friend Module UI

    ''' <summary>The Audio form as the program's start creates it: My.Forms' default instance.</summary>
    Function OpenAudio() As Audio
        Dim form As Audio = Global.AudioControl.My.MyProject.Forms.Audio
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Runs click, which opens a modal box; a timer started before it hands that box to answer,
    ''' which must close it. Returns the box's message (a MsgBox's text) or its title.
    ''' </summary>
    Function WhileModal(ByVal click As Action, ByVal answer As Action(Of Form)) As String
        Dim seen As String = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f.Modal Then
                        timer.Stop()
                        Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        seen = If(text Is Nothing, f.Text, CStr(text.GetValue(f)))
                        answer(f)
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return seen
    End Function

    ''' <summary>Handles the forms' messages until done is true, for five seconds at most.</summary>
    Function Pump(ByVal done As Func(Of Boolean)) As Boolean
        Dim until = DateTime.Now.AddSeconds(5)
        While Not done()
            If DateTime.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return True
    End Function

    ''' <summary>Raises one of a control's protected events, as its On method does.</summary>
    Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>Clicks something that shows a MsgBox, closes the box and returns its text.</summary>
    Function MsgBoxOf(ByVal click As Action) As String
        Return WhileModal(click, Sub(box) box.Close())
    End Function
End Module
