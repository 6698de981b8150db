' Drives an audio device over a serial port from a Windows form. The user picks a COM port and
' connects, and the form reads the device's loudness, volume, balance, bass, midrange, treble,
' mute and input settings into its controls. Each later control change writes one text command
' such as "#BASS 3" ending in a carriage return, while the Set button resends the whole list and
' reads everything back. A timer polls the port for lines the device sends by itself and mirrors
' them into the controls. Most handlers write without opening the port, so they rely on Connect
' having opened it; Set opens it itself.
Imports System.IO.Ports
Imports System.Text

Public Class Audio

    ''' <summary>
    ''' Last values known for the device, filled by Load_Details and kept in step by the loudness
    ''' and mute check boxes.
    ''' </summary>
    Dim CurrentAudioSettings As New AudioDetails
    ''' <summary>
    ''' Control values captured through RefreshDetails right after a Set and its read-back.
    ''' </summary>
    Dim OldAudioSettings As New AudioDetails
    ''' <summary>
    ''' True while the user moves the volume slider; DataAnalayzed skips VOLUME lines while it is
    ''' set, so the slider does not jump back under the mouse.
    ''' </summary>
    Dim IsVolumeChangedNow As Boolean = False
    ''' <summary>
    ''' True while DataAnalayzed applies a line from the device, so the input radio handler does not
    ''' send the device's own change back to it as a command.
    ''' </summary>
    Dim IsDataExistFlag As Boolean

    'Update details in device according to user's selections
    Private Sub btnSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSet.Click
        ' Always seven commands, in the order built by GetAudioCommandListForSet.
        Dim SendArr() As String = GetAudioCommandListForSet()
        Dim AnswerrArr(SendArr.Length - 1) As String
        Dim Index As Integer = 0

        Try
            ' Opened here as well as in Connect, so Set still works when the port is closed.
            If Not SerialPort1.IsOpen Then
                SerialPort1.Open()
            End If

            While Index < SendArr.Length 'for every command in the list
                If SendArr(Index) <> Nothing Then 'if command isn't null
                    Dim bytArray() As Byte = System.Text.Encoding.ASCII.GetBytes(SendArr(Index))
                    ' Each command takes about 700 ms with the two pauses, so seven commands block
                    ' the form for roughly 4.9 s before the read-back starts.
                    System.Threading.Thread.Sleep(200) 'wait 200milisec
                    SerialPort1.Write(bytArray, 0, bytArray.Length) 'send current commad to device
                    System.Threading.Thread.Sleep(500) 'wait 500milisec
                    ' Only bytes that arrived within the 500 ms pause are read; a slower reply
                    ' stays in the port buffer for whichever read comes next.
                    If (SerialPort1.BytesToRead > 0) Then 'if device send reply
                        Dim dataFromDevice(SerialPort1.BytesToRead) As Byte
                        SerialPort1.Read(dataFromDevice, 0, SerialPort1.BytesToRead) 'read data
                        AnswerrArr(Index) = System.Text.Encoding.ASCII.GetString(dataFromDevice)

                    End If
                    Index = Index + 1
                Else
                    'do nothing
                End If
            End While
            ' Reads the settings back so the controls show what the device holds, then snapshots
            ' them; a failure during the read-back also ends in the catch below.
            RefreshDetails()
            MsgBox("Audio settings successfuly changed.")


        Catch ex As Exception
            MsgBox("Can't change the audio settings,please check your device connections.")

        End Try

    End Sub


    ''' <summary>
    ''' Builds the Set commands from the current control values. For example, a volume slider at 20
    ''' gives "#VOLUME 20" followed by a carriage return. The array has seven slots, 0 to 6, filled
    ''' loudness first and mute last, and the device receives them in that order.
    ''' </summary>
    Private Function GetAudioCommandListForSet() As String()
        Dim ListOfCommands() As String
        Dim index As Integer
        Dim AudLvlCommand, BalanceCommand, BassCommand, MiddelCommand, TreblCommand, MuteCommand As String
        Dim MixCommand, LoudnessCommand As String

        Dim AudioSettings As AudioDetails = GetNewAudioDetails()

        MixCommand = "#Mix " + AudioSettings.Mix.ToString + vbCr
        LoudnessCommand = "#LOUDNESS " + AudioSettings.LoudNess.ToString + vbCr
        AudLvlCommand = "#VOLUME " + AudioSettings.AudioLvl.ToString + vbCr
        BalanceCommand = "#BALANCE " + AudioSettings.Balance.ToString + vbCr
        BassCommand = "#BASS " + AudioSettings.Bass.ToString + vbCr
        MiddelCommand = "#MIDRANGE " + AudioSettings.Mid.ToString + vbCr
        TreblCommand = "#TREBLE " + AudioSettings.Treble.ToString + vbCr

        MuteCommand = "#MUTE " + AudioSettings.Mute.ToString + vbCr


        ReDim ListOfCommands(6)
        index = 0
        ListOfCommands(index) = LoudnessCommand
        index += 1
        ListOfCommands(index) = AudLvlCommand
        index += 1
        ListOfCommands(index) = BalanceCommand
        index += 1
        ListOfCommands(index) = BassCommand
        index += 1
        ListOfCommands(index) = MiddelCommand
        index += 1
        ListOfCommands(index) = TreblCommand
        index += 1
        ListOfCommands(index) = MuteCommand
        Return ListOfCommands
    End Function

    Private Function GetNewAudioDetails() As AudioDetails
        'returns a new AudioDetails object with the current settings 

        Dim AudioSettings As New AudioDetails

        ' Check boxes become 1 or 0 because Boolean.GetHashCode returns 1 for True and 0 for
        ' False; slider values are copied as they are.
        AudioSettings.Mute = chbxMute.Checked.GetHashCode
        AudioSettings.LoudNess = chbxLoudness.Checked.GetHashCode
        AudioSettings.AudioLvl = trbVolume.Value
        AudioSettings.Balance = trbBalance.Value
        AudioSettings.Bass = trbBass.Value
        AudioSettings.Mid = trbMiddel.Value
        AudioSettings.Treble = trbTrebel.Value

        Return AudioSettings
    End Function

    ''' <summary>
    ''' Fills the port list from the names the system reports and keeps the settings group disabled
    ''' until Connect succeeds.
    ''' </summary>
    Private Sub Audio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'add avaliable COM ports in computer
        For Each s As String In My.Computer.Ports.SerialPortNames
            ComboBox1.Items.Add(s)
        Next


        lblInfo.Text = "Please select a COM port:"
        btnConnect.BackColor = Color.Silver
        GroupBox1.Enabled = False

    End Sub

    'Load details from device to main form
    Private Sub Load_Details()
        Dim AudSearchString, AudLvlSearchString, BalanceSearchString, BassSearchString, MiddelSearchString, TreblSearchString As String
        Dim MuteSearchString, LoudnessSearchString, MixSearchString As String
        Dim AudioIn As String
        Dim LoadArr() As String


        MixSearchString = "#Mix?" + vbCr
        LoudnessSearchString = "#LOUDNESS?" + vbCrLf
        AudLvlSearchString = "#VOLUME?" + vbCrLf
        BalanceSearchString = "#BALANCE?" + vbCrLf
        BassSearchString = "#BASS?" + vbCrLf
        MiddelSearchString = "#MIDRANGE?" + vbCrLf
        TreblSearchString = "#TREBLE?" + vbCrLf
        MuteSearchString = "#MUTE?" + vbCrLf
        AudSearchString = "#AUD-IN?" + vbCrLf


        ' The order of this array is the order of the queries, and each reply is matched back to
        ' its setting by comparing the query string in the Select Case below.
        Dim SearchArr() As String = {AudLvlSearchString, LoudnessSearchString, BalanceSearchString, BassSearchString, MiddelSearchString, TreblSearchString, MuteSearchString, AudSearchString}
        Dim AnswerrArr(SearchArr.Length - 1) As String
        Dim VolumeLvl, Loudness, SoloPan, Bassdata, Mid, Trebldata As Integer
        Dim RxMute As Integer
        Dim ReceiveData() As Byte = {}


        ' Each query waits 100 ms before and 500 ms after its write, so the eight queries take
        ' about 4.8 s on the form's thread.
        For Index As Integer = 0 To SearchArr.Length - 1

            Try
                Dim bytArray() As Byte = System.Text.Encoding.ASCII.GetBytes(SearchArr(Index))
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(bytArray, 0, bytArray.Length)
                System.Threading.Thread.Sleep(500)
                ' If nothing arrives within 500 ms, the answer stays Nothing and the Split below
                ' throws, which takes the failure path in the catch.
                If (SerialPort1.BytesToRead > 0) Then
                    ReDim ReceiveData(SerialPort1.BytesToRead)
                    SerialPort1.Read(ReceiveData, 0, SerialPort1.BytesToRead)

                    AnswerrArr(Index) = System.Text.Encoding.ASCII.GetString(ReceiveData)

                End If

                Select Case SearchArr(Index)
                    Case LoudnessSearchString
                        ' Replies are read as a name and a value separated by a space, and the
                        ' second token is parsed as an integer, so a reply without a space or
                        ' without a number there throws.
                        LoadArr = AnswerrArr(Index).Split(" ")
                        Loudness = Integer.Parse(LoadArr(1))
                        LoadArr = Nothing

                        ' Values other than 0 and 1 leave the box as it was. Changing the box
                        ' raises its CheckedChanged handler, which writes the same value back to
                        ' the device.
                        If Loudness = 1 Then
                            chbxLoudness.Checked = True
                        ElseIf Loudness = 0 Then
                            chbxLoudness.Checked = False
                        End If

                        CurrentAudioSettings.LoudNess = Loudness
                    Case AudLvlSearchString
                        LoadArr = AnswerrArr(Index).Split(" ")
                        VolumeLvl = Integer.Parse(LoadArr(1))
                        LoadArr = Nothing
                        ' Setting the slider's Value from code raises no Scroll event, so this
                        ' sends nothing back.
                        trbVolume.Value = VolumeLvl
                        lblVolume.Text = VolumeLvl.ToString
                        CurrentAudioSettings.AudioLvl = VolumeLvl
                    Case BalanceSearchString
                        LoadArr = AnswerrArr(Index).Split(" ")
                        SoloPan = Integer.Parse(LoadArr(1))
                        LoadArr = Nothing
                        ' Clamped to -15..15 before it reaches the slider, so a reply of 20 is
                        ' shown and stored as 15. Bass, midrange and treble below use the same
                        ' range.
                        If SoloPan > 15 Then
                            SoloPan = 15
                        End If
                        If SoloPan < -15 Then
                            SoloPan = -15
                        End If
                        trbBalance.Value = SoloPan
                        lblBalance.Text = SoloPan.ToString
                        CurrentAudioSettings.Balance = SoloPan
                    Case BassSearchString
                        LoadArr = AnswerrArr(Index).Split(" ")
                        Bassdata = Integer.Parse(LoadArr(1))
                        LoadArr = Nothing
                        If Bassdata > 15 Then
                            Bassdata = 15
                        End If
                        If Bassdata < -15 Then
                            Bassdata = -15
                        End If
                        trbBass.Value = Bassdata
                        lblBass.Text = Bassdata.ToString
                        CurrentAudioSettings.Bass = Bassdata
                    Case MiddelSearchString
                        LoadArr = AnswerrArr(Index).Split(" ")
                        Mid = Integer.Parse(LoadArr(1))
                        LoadArr = Nothing
                        If Mid > 15 Then
                            Mid = 15
                        End If
                        If Mid < -15 Then
                            Mid = -15
                        End If
                        trbMiddel.Value = Mid
                        lblMiddel.Text = Mid.ToString
                        CurrentAudioSettings.Mid = Mid
                    Case TreblSearchString
                        LoadArr = AnswerrArr(Index).Split(" ")
                        Trebldata = Integer.Parse(LoadArr(1))
                        LoadArr = Nothing
                        If Trebldata > 15 Then
                            Trebldata = 15
                        End If
                        If Trebldata < -15 Then
                            Trebldata = -15
                        End If

                        trbTrebel.Value = Trebldata
                        lblTrebel.Text = Trebldata.ToString
                        CurrentAudioSettings.Treble = Trebldata
                    Case MuteSearchString
                        LoadArr = AnswerrArr(Index).Split(" ")
                        RxMute = Integer.Parse(LoadArr(1))
                        LoadArr = Nothing
                        ' Any value except 1 turns mute off.
                        If RxMute = 1 Then
                            chbxMute.Checked = True
                        Else
                            chbxMute.Checked = False
                        End If
                        CurrentAudioSettings.Mute = RxMute
                    Case AudSearchString
                        LoadArr = AnswerrArr(Index).Split(" ")
                        ' Input 1 is chosen when the value contains the character 1, input 2
                        ' otherwise. If the checked button actually changes, the radio handler
                        ' sends that choice back, since only the timer path sets IsDataExistFlag.
                        AudioIn = LoadArr(1)
                        If AudioIn.Contains("1") Then
                            rbtnIn1.Checked = True
                        Else
                            rbtnIn2.Checked = True
                        End If
                End Select

            Catch ex As Exception
                ' After one failure the timer is disposed, the port closed and the failure passed
                ' on to the caller.
                If SerialPort1.IsOpen Then
                    Timer1.Dispose()
                    SerialPort1.Close()
                End If
                Throw
            End Try

        Next
    End Sub


    ''' <summary>
    ''' Reads the device into the controls first and only then captures the controls, so
    ''' OldAudioSettings reflects the device after any clamping.
    ''' </summary>
    Private Sub RefreshDetails()
        Load_Details()
        OldAudioSettings = GetNewAudioDetails()
    End Sub

    ' Set master volume level
    Private Sub trbVolume_MouseDrop(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbVolume.MouseUp
        ' Sends the final position when the mouse is released, which the Scroll handler skips when
        ' it is odd. The flag is cleared afterwards, so device VOLUME reports are applied again.
        Dim VolumeCMD As String
        IsVolumeChangedNow = True
        System.Threading.Thread.Sleep(30)
        VolumeCMD = "#VOLUME " + trbVolume.Value.ToString + vbCr
        Try
            SerialPort1.Write(VolumeCMD)
            lblVolume.Text = trbVolume.Value.ToString
            System.Threading.Thread.Sleep(10)
        Catch ex As Exception
            MsgBox("Device is not answering")
        End Try
        IsVolumeChangedNow = False
    End Sub

    ' Set master volume according to user's choice
    Private Sub trbVolume_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbVolume.Scroll
        Dim VolumeCMD As String
        lblVolume.Text = trbVolume.Value
        ' Stays True until the MouseUp or key handler clears it, so device VOLUME lines are ignored
        ' for the whole drag.
        IsVolumeChangedNow = True
        ' Example: dragging from 10 to 15 raises Scroll at 11 through 15, which sends 12 and 14;
        ' MouseUp then sends 15.
        VolumeCMD = "#VOLUME " + trbVolume.Value.ToString + vbCr
        ' During a drag only even positions are sent. The final position is sent on MouseUp or
        ' key up.
        If trbVolume.Value Mod 2 = 0 Then
            Try
                SerialPort1.Write(VolumeCMD)
            Catch ex As Exception
                MsgBox("Device is not answering")
            End Try
        End If
    End Sub

    'Set master volume 
    Private Sub trbVolume_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbVolume.KeyPress, trbVolume.KeyUp
        Dim VolumeCMD As String
        ' Handles both KeyPress and KeyUp, so a key that raises KeyPress writes the value twice,
        ' while arrow keys, which raise only KeyUp, write it once. The flag is cleared again
        ' before returning.
        IsVolumeChangedNow = True
        VolumeCMD = "#VOLUME " + trbVolume.Value.ToString + vbCr
        Try
            SerialPort1.Write(VolumeCMD)
            lblVolume.Text = trbVolume.Value.ToString
            System.Threading.Thread.Sleep(10)
        Catch ex As Exception
            MsgBox("Device is not answering")
        End Try
        IsVolumeChangedNow = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    Private Sub trbBalance_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbBalance.Scroll
        Dim BalanceCMD As String

        ' The label is updated before the write, so it shows the new value even when the write
        ' fails. Every scroll position is sent and followed by a 50 ms pause; bass, midrange and
        ' treble work the same way.
        lblBalance.Text = trbBalance.Value.ToString
        BalanceCMD = "#BALANCE " + trbBalance.Value.ToString + vbCr
        Try
            SerialPort1.Write(BalanceCMD)
            System.Threading.Thread.Sleep(50)
        Catch ex As Exception
            MsgBox("Device is not answering")
        End Try
    End Sub

    Private Sub trbBass_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbBass.Scroll

        Dim BassCMD As String

        lblBass.Text = trbBass.Value.ToString
        BassCMD = "#BASS " + trbBass.Value.ToString + vbCr
        Try
            SerialPort1.Write(BassCMD)
            System.Threading.Thread.Sleep(50)
        Catch ex As Exception
            MsgBox("Device is not answering")
        End Try

    End Sub

    Private Sub trbMiddel_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbMiddel.Scroll

        Dim MidCMD As String

        lblMiddel.Text = trbMiddel.Value.ToString
        MidCMD = "#MIDRANGE " + trbMiddel.Value.ToString + vbCr
        Try
            SerialPort1.Write(MidCMD)
            System.Threading.Thread.Sleep(50)
        Catch ex As Exception
            MsgBox("Device is not answering")
        End Try
    End Sub

    Private Sub trbTrebel_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbTrebel.Scroll

        Dim TrebleCMD As String

        lblTrebel.Text = trbTrebel.Value.ToString
        TrebleCMD = "#TREBLE " + trbTrebel.Value.ToString + vbCr
        Try
            SerialPort1.Write(TrebleCMD)
            System.Threading.Thread.Sleep(50)
        Catch ex As Exception
            MsgBox("Device is not answering")
        End Try
    End Sub

    Private Sub chbxLoudness_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbxLoudness.CheckedChanged
        Dim LoudnessCMD As String

        ' Keeps CurrentAudioSettings in step and uses the same 1/0 mapping as GetNewAudioDetails.
        ' This also runs when Load_Details or a device report changes the box.
        If chbxLoudness.Checked Then
            CurrentAudioSettings.LoudNess = 1
        Else
            CurrentAudioSettings.LoudNess = 0
        End If
        LoudnessCMD = "#LOUDNESS " + chbxLoudness.Checked.GetHashCode.ToString + vbCr
        Try
            SerialPort1.Write(LoudnessCMD)
            System.Threading.Thread.Sleep(50)
        Catch ex As Exception
            MsgBox("Device is not answering")
        End Try


    End Sub

    Private Sub chbxMix_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub chbxMute_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbxMute.CheckedChanged
        Dim MuteCMD As String

        ' Same pattern as loudness: stored as 1 or 0 and sent as "#MUTE 1" or "#MUTE 0".
        If chbxMute.Checked Then
            CurrentAudioSettings.Mute = 1
        Else
            CurrentAudioSettings.Mute = 0
        End If

        MuteCMD = "#MUTE " + chbxMute.Checked.GetHashCode.ToString + vbCr

        Try
            SerialPort1.Write(MuteCMD)
            System.Threading.Thread.Sleep(50)
        Catch ex As Exception
            MsgBox("Device is not answering")
        End Try
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    'Connect/Disconnect to device
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Dim ReceiveData() As Byte = {}

        ' The button text carries the connection state: "Connect" opens the port, and any other
        ' text takes the disconnect branch.
        If btnConnect.Text = "Connect" Then
            Try
                ' The whole form stays disabled while the handshake and the eight queries run.
                Me.Enabled = False
                GroupBox1.Enabled = False
                ' Whatever text the combo box holds is used as the port name; an empty or unknown
                ' name makes Open throw and ends in the catch.
                SerialPort1.PortName = ComboBox1.Text

                If Not SerialPort1.IsOpen Then
                    SerialPort1.Open()
                End If

                ' Handshake: a bare "#" line must draw a reply containing OK within 200 ms.
                SerialPort1.Write("#" + vbCrLf)

                System.Threading.Thread.Sleep(200)
                If SerialPort1.BytesToRead > 0 Then
                    ReDim ReceiveData(SerialPort1.BytesToRead)
                    SerialPort1.Read(ReceiveData, 0, SerialPort1.BytesToRead)

                End If

                ' With no reply the array stays empty, the decoded text is empty, and the check
                ' fails, so the port is closed without loading anything.
                If Not System.Text.Encoding.ASCII.GetString(ReceiveData).Contains("OK") Then
                    SerialPort1.Close()
                    MsgBox("Device is not ready,please restart the device.")
                    Me.Enabled = True
                    GroupBox1.Enabled = False
                    Return
                End If

                ' Load_Details runs before the timer starts, so the timer cannot take its replies.
                ' If it fails, it has already closed the port before the catch runs.
                Load_Details()
                Timer1.Start()
                lblInfo.Text = "Connected to " + SerialPort1.PortName
                btnConnect.Text = "Disconnect"
                btnConnect.BackColor = Color.YellowGreen
                Me.Enabled = True
                GroupBox1.Enabled = True
            Catch ex As Exception
                Me.Enabled = True
                GroupBox1.Enabled = False
                Timer1.Dispose()
                MsgBox("Device is not answering.")
            End Try

        Else
            Try
                ' The timer and port are released only when the port is open, while the button,
                ' label and group are reset either way.
                If SerialPort1.IsOpen = True Then
                    Timer1.Dispose()
                    SerialPort1.Close()
                End If

            Catch ex As Exception
                MsgBox("Device is not answering.")
            End Try
            btnConnect.Text = "Connect"
            btnConnect.BackColor = Color.Silver
            lblInfo.Text = "Please select a COM port:"
            GroupBox1.Enabled = False
        End If
    End Sub

    Private Sub GroupBox1_MarginChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.MarginChanged

    End Sub

    ' flag for determine when usre change audio input 
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The flag is set before DataAnalayzed runs, so the radio handler ignores the input
        ' changes it makes.
        If SerialPort1.BytesToRead > 0 Then
            IsDataExistFlag = True
            DataAnalayzed()
        End If
    End Sub

    'manage spontaneos events like change of audio input
    Private Sub DataAnalayzed()
        ' One line is read per tick, and further lines wait for later ticks. ReadLine blocks until
        ' the port's line ending arrives or its read timeout passes.
        System.Threading.Thread.Sleep(10)
        Dim Output As String
        Dim NewSettings() As String
        Output = SerialPort1.ReadLine()
        NewSettings = Output.Split(" ")


        ' AUD-IN is tested before AUD because every AUD-IN line also contains AUD. For example, a
        ' second token of 2 selects input 2.
        If Output.Contains("AUD-IN") Then

            If NewSettings(1).Contains("1") Then
                rbtnIn1.Checked = True
            Else
                rbtnIn2.Checked = True
            End If
        ElseIf Output.Contains("AUD") Then

            ' For the shorter AUD form, the second token is cut at the first ">", and only the
            ' part before it is checked for a 1.
            NewSettings = NewSettings(1).Split(">")
            If NewSettings(0).Contains("1") Then
                rbtnIn1.Checked = True
            Else
                rbtnIn2.Checked = True
            End If

        ElseIf Output.Contains("MUTE") Then
            ' Only an exact 0 or 1 changes the box, and a change sends the mute command back
            ' through chbxMute_CheckedChanged.
            If NewSettings(1) = "0" Then
                chbxMute.Checked = False
            ElseIf NewSettings(1) = "1" Then
                chbxMute.Checked = True
            End If
        ElseIf Output.Contains("VOLUME") Then
            Try
                ' Ignored while the user drags or keys the slider. A value that fails to parse, or
                ' that the slider rejects, is dropped by the empty catch.
                If Not IsVolumeChangedNow Then
                    trbVolume.Value = Integer.Parse(NewSettings(1))
                    lblVolume.Text = trbVolume.Value.ToString
                End If
            Catch ex As Exception
            End Try
        End If
        ' Cleared so that user clicks on the input buttons send commands again.
        IsDataExistFlag = False

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Releases the timer and port before the form closes.
        If SerialPort1.IsOpen Then
            Timer1.Dispose()
            SerialPort1.Close()
        End If

        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shown modally, so this form waits until the dialog closes.
        AboutDlg.ShowDialog()

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnIn1.CheckedChanged, rbtnIn2.CheckedChanged
        Dim CMD As String
        CMD = "#AUD-IN "
        ' Skipped while DataAnalayzed applies a device report. The handler serves both buttons, so
        ' one switch raises it for each button that changes, and each call sends the input that
        ' rbtnIn1 shows at that moment.
        If Not IsDataExistFlag Then
            Try
                If rbtnIn1.Checked Then
                    SerialPort1.Write(CMD + "1" + vbCr)
                    System.Threading.Thread.Sleep(50)
                Else
                    SerialPort1.Write(CMD + "2" + vbCr)
                    System.Threading.Thread.Sleep(50)
                End If
            Catch ex As Exception
                MsgBox("Device is not answering")
            End Try
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
