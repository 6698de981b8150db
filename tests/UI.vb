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

    ''' <summary>Clicks something that shows a MsgBox, closes the box and returns its text.</summary>
    Function MsgBoxOf(ByVal click As Action) As String
        Return WhileModal(click, Sub(box) box.Close())
    End Function
End Module
