' Stand-in for the audio processor at the far end of the form's serial line: not the device, a
' plain replacement written from what Audio.vb sends and reads, for the form to talk to.
' Run: mono Device.exe PORT, where PORT is the stand-in's end of the line.
' It prints each command that it receives; each line typed on its standard input is its front
' panel: "AUD-IN 2", "MUTE 1" or "VOLUME -12" changes that setting and is sent to the form.
Module Device

    ReadOnly Settings As New Dictionary(Of String, String) From {
        {"VOLUME", "0"}, {"LOUDNESS", "0"}, {"BALANCE", "0"}, {"BASS", "0"},
        {"MIDRANGE", "0"}, {"TREBLE", "0"}, {"MUTE", "0"}, {"AUD-IN", "1"}}
    ReadOnly Port As New SerialPort

    Sub Main(ByVal args() As String)
        Port.PortName = args(0)
        Port.NewLine = vbCr
        Port.Open()
        Dim panel As New Threading.Thread(AddressOf FrontPanel) With {.IsBackground = True}
        panel.Start()
        Do
            ' Commands end in CR; the LF that follows a query is left at the next one's start.
            Dim command = Port.ReadLine().TrimStart(ControlChars.Lf)
            Console.WriteLine(command)
            If command = "#" Then
                Send("OK")
            ElseIf command.EndsWith("?") Then
                Dim name = command.Substring(1, command.Length - 2)
                SyncLock Settings
                    If Settings.ContainsKey(name) Then Send(name + " " + Settings(name))
                End SyncLock
            Else
                Store(command.Substring(1))
            End If
        Loop
    End Sub

    Sub FrontPanel()
        Dim line = Console.ReadLine()
        While line IsNot Nothing
            Store(line)
            Send(line)
            line = Console.ReadLine()
        End While
    End Sub

    ''' <summary>Stores "NAME value".</summary>
    Sub Store(ByVal setting As String)
        Dim parts = setting.Split(" "c)
        If parts.Length = 2 Then
            SyncLock Settings
                Settings(parts(0)) = parts(1)
            End SyncLock
        End If
    End Sub

    Sub Send(ByVal line As String)
        SyncLock Port
            Port.Write(line + vbLf)
        End SyncLock
    End Sub
End Module
