''' <summary>The window as it opens, File > Exit and Help > About.</summary>
Public Class WindowTests

    <Fact>
    Public Sub StartListsPortsAndWaitsForOne()
        Dim form = OpenAudio()
        Try
            ' The window's caption is expected as "905 Audio Control", with surrounding spaces
            ' ignored, while About shows the assembly title "AudioControl".
            Assert.Equal("905 Audio Control", form.Text.Trim())
            Assert.Equal("Please select a COM port:", form.lblInfo.Text)
            Assert.Equal(Color.Silver, form.btnConnect.BackColor)
            Assert.False(form.GroupBox1.Enabled)
            ' The list must hold exactly the system's port names, in the same order.
            Assert.Equal(System.IO.Ports.SerialPort.GetPortNames(), form.ComboBox1.Items.Cast(Of String)())
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersionAndOkClosesIt()
        Dim form = OpenAudio()
        Try
            Dim about As AboutDlg = Nothing
            ' The answer clicks OK, which must close the dialog so the modal call returns;
            ' AboutDlg has no message field, so its caption is what comes back.
            Dim shown = WhileModal(Sub() form.AboutToolStripMenuItem.PerformClick(),
                                   Sub(box)
                                       about = DirectCast(box, AboutDlg)
                                       about.btnOK.PerformClick()
                                   End Sub)
            Assert.Equal("About AudioControl", shown)
            Assert.Equal("AudioControl", about.lblTitle.Text)
            Assert.Equal("Version 1.0.0.0", about.lblVersion.Text)
            Assert.False(about.Visible)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Dim form = OpenAudio()
        form.ExitToolStripMenuItem.PerformClick()
        ' Exit disposes the window, so this test needs no Finally to close it.
        Assert.True(form.IsDisposed)
    End Sub
End Class
