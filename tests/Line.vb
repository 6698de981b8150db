''' <summary>
''' The serial line for a test: a pseudo-terminal pair made with socat in a folder of its own,
''' which becomes the current folder, so that the form opens its end as "COM3". The stand-in
''' device (stubs/) runs on the other end unless the test wants that end silent.
''' </summary>
Friend Class Line
    Implements IDisposable

    ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Friend ReadOnly Socat As Process
    ''' <summary>The stand-in, whose output is read into Commands.</summary>
    Friend ReadOnly Device As Process
    ''' <summary>Each command that reached the stand-in, in order.</summary>
    ReadOnly Commands As New Collections.Concurrent.BlockingCollection(Of String)

    Sub New(Optional ByVal withDevice As Boolean = True)
        IO.Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Socat = Start("socat", "pty,raw,echo=0,link=COM3 pty,raw,echo=0,link=device")
        Pump(Function() IO.File.Exists("COM3") AndAlso IO.File.Exists("device"))
        If withDevice Then
            Device = Start("mono", """" + IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Device.exe") + """ device")
            AddHandler Device.OutputDataReceived, Sub(sender, e) If e.Data IsNot Nothing Then Commands.Add(e.Data)
            Device.BeginOutputReadLine()
            ' Ready once the stand-in holds its end open.
            Pump(AddressOf InUse)
        End If
    End Sub

    Private Function InUse() As Boolean
        Dim fuser = Start("fuser", "-s device")
        fuser.WaitForExit()
        Return fuser.ExitCode = 0
    End Function

    Private Shared Function Start(ByVal file As String, ByVal arguments As String) As Process
        Dim info As New ProcessStartInfo(file, arguments) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        Return Process.Start(info)
    End Function

    ''' <summary>Types a line on the stand-in's front panel.</summary>
    Sub Panel(ByVal text As String)
        Device.StandardInput.WriteLine(text)
    End Sub

    ''' <summary>
    ''' Makes a line with the stand-in, types panel on its front panel, opens the Audio form and
    ''' connects it to COM3 as a user does, then runs test with the commands that connecting sent,
    ''' the last being the input that the form sends back. Closes the form and the line after.
    ''' </summary>
    Shared Sub Connected(ByVal test As Action(Of Line, Audio, List(Of String)), ByVal ParamArray panel() As String)
        Using line As New Line()
            For Each setting In panel
                line.Panel(setting)
            Next
            Dim form = OpenAudio()
            Try
                form.ComboBox1.Text = "COM3"
                form.btnConnect.PerformClick()
                test(line, form, line.Received("#AUD-IN "))
            Finally
                form.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The commands that reached the stand-in since the last call, up to and including the first
    ''' that begins with last; the form's messages are handled meanwhile.
    ''' </summary>
    Function Received(ByVal last As String) As List(Of String)
        Dim taken As New List(Of String)
        Dim command As String = Nothing
        Pump(Function()
                 While Commands.TryTake(command)
                     taken.Add(command)
                     If command.StartsWith(last) Then Return True
                 End While
                 Return False
             End Function)
        Return taken
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        For Each p In {Device, Socat}
            If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
        Next
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
