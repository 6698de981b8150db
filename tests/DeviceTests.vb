''' <summary>
''' Connect, the sliders, boxes and buttons, Set and the device's own changes, through the form
''' and the stand-in device on a pseudo-terminal pair.
''' </summary>
Public Class DeviceTests

    <Fact>
    Public Sub ConnectShowsWhatTheDeviceHolds()
        Line.Connected(
            Sub(line, form, connecting)
                ' Commands holding a space are settings the form sends, such as the closing
                ' "#AUD-IN 2"; the rest are the "#" handshake and the queries, whose order is
                ' pinned here.
                Dim queries = connecting.Where(Function(c) Not c.Contains(" "))
                Assert.Equal({"#", "#VOLUME?", "#LOUDNESS?", "#BALANCE?", "#BASS?", "#MIDRANGE?", "#TREBLE?", "#MUTE?", "#AUD-IN?"}, queries)
                Assert.Equal({-12, 15, 5, -3, 7}, {form.trbVolume.Value, form.trbBalance.Value, form.trbBass.Value, form.trbMiddel.Value, form.trbTrebel.Value})
                Assert.Equal({"-12", "15", "5", "-3", "7"}, {form.lblVolume.Text, form.lblBalance.Text, form.lblBass.Text, form.lblMiddel.Text, form.lblTrebel.Text})
                ' LOUDNESS 1 and MUTE 1 must tick their boxes, and AUD-IN 2 must select the second
                ' input button.
                Assert.True(form.chbxLoudness.Checked AndAlso form.chbxMute.Checked AndAlso form.rbtnIn2.Checked)
                Assert.True(form.Timer1.Enabled)
                Assert.Equal("Connected to COM3", form.lblInfo.Text)
                Assert.Equal("Disconnect", form.btnConnect.Text)
                Assert.Equal(Color.YellowGreen, form.btnConnect.BackColor)
                Assert.True(form.GroupBox1.Enabled)
            End Sub, "VOLUME -12", "LOUDNESS 1", "BALANCE 20", "BASS 5", "MIDRANGE -3", "TREBLE 7", "MUTE 1", "AUD-IN 2")
    End Sub

    <Fact>
    Public Sub ConnectWithoutPortOrDeviceSaysSo()
        Dim form = OpenAudio()
        Try
            form.ComboBox1.Text = ""
            Assert.Equal("Device is not answering.", MsgBoxOf(Sub() form.btnConnect.PerformClick()))
            ' The pty pair exists but nothing is on its far end, so the "#" handshake gets no "OK"
            ' and the form gives a different message from the empty-port case.
            Using line As New Line(withDevice:=False)
                form.ComboBox1.Text = "COM3"
                Assert.Equal("Device is not ready,please restart the device.", MsgBoxOf(Sub() form.btnConnect.PerformClick()))
                Assert.False(form.SerialPort1.IsOpen)
            End Using
            ' The device answers "OK", then stops answering while the form reads its settings.
            Using line As New Line()
                AddHandler line.Device.OutputDataReceived, Sub(sender, e) If e.Data = "#VOLUME?" Then line.Device.Kill()
                Assert.Equal("Device is not answering.", MsgBoxOf(Sub() form.btnConnect.PerformClick()))
                Assert.False(form.SerialPort1.IsOpen)
            End Using
            Assert.Equal("Please select a COM port:", form.lblInfo.Text)
            Assert.Equal("Connect", form.btnConnect.Text)
            Assert.False(form.GroupBox1.Enabled)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DisconnectClosesThePort()
        Line.Connected(
            Sub(line, form, connecting)
                form.btnConnect.PerformClick()
                Assert.False(form.SerialPort1.IsOpen)
                Assert.Equal("Please select a COM port:", form.lblInfo.Text)
                Assert.Equal("Connect", form.btnConnect.Text)
                Assert.Equal(Color.Silver, form.btnConnect.BackColor)
                Assert.False(form.GroupBox1.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub VolumeSendsEvenValuesWhileDraggingAndTheLastOnRelease()
        Line.Connected(
            Sub(line, form, connecting)
                ' -10 is even, so the scroll alone sends it; -9 is odd and is sent only by the
                ' mouse-up that follows.
                form.trbVolume.Value = -10
                Raise(form.trbVolume, "OnScroll", EventArgs.Empty)
                Assert.Equal("-10", form.lblVolume.Text)
                form.trbVolume.Value = -9
                Raise(form.trbVolume, "OnScroll", EventArgs.Empty)
                Raise(form.trbVolume, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                ' Received returns everything since its last call, so this also proves the scroll
                ' to -9 sent nothing of its own.
                Assert.Equal({"#VOLUME -10", "#VOLUME -9"}, line.Received("#VOLUME -9"))
                Assert.Equal("-9", form.lblVolume.Text)
                form.trbVolume.Value = -7
                ' A key press sends the current value at once, odd or not.
                Raise(form.trbVolume, "OnKeyPress", New KeyPressEventArgs("7"c))
                Assert.Equal({"#VOLUME -7"}, line.Received("#VOLUME -7"))
                Assert.Equal("-7", form.lblVolume.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub BalanceAndToneSlidersSendTheirValues()
        Line.Connected(
            Sub(line, form, connecting)
                For Each slider In {(form.trbBalance, form.lblBalance, "#BALANCE 4"), (form.trbBass, form.lblBass, "#BASS -5"),
                                    (form.trbMiddel, form.lblMiddel, "#MIDRANGE 6"), (form.trbTrebel, form.lblTrebel, "#TREBLE -7")}
                    ' The value is the command's second word: "#BASS -5" gives -5. Bass and treble
                    ' are odd, so these sliders, unlike volume, must send odd values on scroll.
                    Dim value = CInt(slider.Item3.Split(" "c)(1))
                    slider.Item1.Value = value
                    Raise(slider.Item1, "OnScroll", EventArgs.Empty)
                    Assert.Equal({slider.Item3}, line.Received(slider.Item3))
                    Assert.Equal(value.ToString, slider.Item2.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub LoudnessAndMuteSendOneOrZero()
        Line.Connected(
            Sub(line, form, connecting)
                ' Setting Checked from code raises the change handlers, each sending 1 or 0 in the
                ' order the boxes change.
                form.chbxLoudness.Checked = True
                form.chbxMute.Checked = True
                form.chbxLoudness.Checked = False
                form.chbxMute.Checked = False
                Assert.Equal({"#LOUDNESS 1", "#MUTE 1", "#LOUDNESS 0", "#MUTE 0"}, line.Received("#MUTE 0"))
            End Sub)
    End Sub

    <Fact>
    Public Sub InputButtonsSendTheInput()
        Line.Connected(
            Sub(line, form, connecting)
                ' The device is on input 1: the form shows it, and what it sends back keeps it there.
                Assert.True(form.rbtnIn1.Checked)
                ' Connected stops at the first "#AUD-IN " command, so the last connecting command
                ' is the input the form sends back.
                Assert.Equal("#AUD-IN 1", connecting.Last())
                form.rbtnIn2.Checked = True
                Assert.Equal("#AUD-IN 2", line.Received("#AUD-IN 2").Last())
                form.rbtnIn1.Checked = True
                Assert.Equal("#AUD-IN 1", line.Received("#AUD-IN 1").Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub SetSendsTheBatchAndReadsTheDeviceBack()
        Line.Connected(
            Sub(line, form, connecting)
                ' Set from code, these raise no Scroll: only Set sends them, and the labels change
                ' only when the form reads them back from the device.
                form.trbVolume.Value = -20
                form.trbBalance.Value = 3
                form.trbBass.Value = 4
                form.trbMiddel.Value = -5
                form.trbTrebel.Value = 6
                ' Set must report success only after sending the batch and reading the device
                ' back.
                Assert.Equal("Audio settings successfuly changed.", MsgBoxOf(Sub() form.btnSet.PerformClick()))
                ' The batch order is fixed: loudness first, then the five slider values, mute
                ' last.
                Assert.Equal({"#LOUDNESS 0", "#VOLUME -20", "#BALANCE 3", "#BASS 4", "#MIDRANGE -5", "#TREBLE 6", "#MUTE 0"}, line.Received("#MUTE 0"))
                Assert.Equal("#AUD-IN?", line.Received("#AUD-IN?").Last())
                ' The labels change only through the read-back that ends with the input query.
                Assert.Equal({"-20", "3", "4", "-5", "6"}, {form.lblVolume.Text, form.lblBalance.Text, form.lblBass.Text, form.lblMiddel.Text, form.lblTrebel.Text})

                ' The device stops answering: the read-back fails, the form closes the port and says so.
                Dim failed = "Can't change the audio settings,please check your device connections."
                line.Device.Kill()
                Assert.Equal(failed, MsgBoxOf(Sub() form.btnSet.PerformClick()))
                Assert.False(form.SerialPort1.IsOpen)
                ' With the cable pulled as well, Set cannot open the port again.
                line.Socat.Kill()
                ' With socat gone there is no pty behind COM3, so reopening the port fails and Set
                ' gives the same message.
                Assert.Equal(failed, MsgBoxOf(Sub() form.btnSet.PerformClick()))
            End Sub)
    End Sub

    <Fact>
    Public Sub FormFollowsTheDevicesOwnChanges()
        Line.Connected(
            Sub(line, form, connecting)
                line.Panel("AUD-IN 2")
                Assert.True(Pump(Function() form.rbtnIn2.Checked))
                ' The form is expected to select input 1 on this line, although it is not an
                ' AUD-IN setting.
                line.Panel("AUD 1>2")
                Assert.True(Pump(Function() form.rbtnIn1.Checked))
                line.Panel("MUTE 1")
                Assert.True(Pump(Function() form.chbxMute.Checked))
                line.Panel("VOLUME -12")
                Assert.True(Pump(Function() form.lblVolume.Text = "-12"))
                Assert.Equal(-12, form.trbVolume.Value)
                ' The input changes are not sent back; the mute box's handler sends its change.
                Assert.Equal({"#MUTE 1"}, line.Received("#MUTE 1"))

                ' While the user drags the volume slider, the device's VOLUME lines are ignored.
                form.trbVolume.Value = -30
                ' Scrolling to -30 without a mouse-up leaves a drag in progress; -30 is even, so
                ' it is also sent.
                Raise(form.trbVolume, "OnScroll", EventArgs.Empty)
                line.Panel("VOLUME 5")
                line.Panel("MUTE 0")
                Assert.True(Pump(Function() Not form.chbxMute.Checked))
                Assert.Equal(-30, form.trbVolume.Value)
            End Sub)
    End Sub
End Class
