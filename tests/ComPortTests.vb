''' <summary>
''' Drives Form1's serial-port menu. Starten gives a shown form whose start message about COM1 is
''' already closed, and MitMeldungen returns the texts of the message boxes a click shows. COM1 and
''' COM2 are missing here, so the tests check the port's settings, IsOpen and those texts rather
''' than any data.
''' </summary>
Public Class ComPortTests

    <Fact>
    Public Sub ChoosingAMissingPortSaysSoAndMarksOnlyThatItem()
        Using Fenster = Starten()
            ' The port name changes to COM2 even though the port cannot open.
            Assert.Equal({"COM2 nicht verfügbar"}, MitMeldungen(AddressOf Fenster.COM2ToolStripMenuItem.PerformClick))
            Assert.Equal("COM2", Fenster.SerialPort1.PortName)
            ' The chosen port is marked by showing its image with its text, so only COM2 may have
            ' that style.
            Dim Bilder = {Fenster.COM1ToolStripMenuItem, Fenster.COM2ToolStripMenuItem, Fenster.COM3ToolStripMenuItem, Fenster.COM4ToolStripMenuItem, Fenster.COM8ToolStripMenuItem}.
                Where(Function(Eintrag) Eintrag.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText)
            Assert.Equal({"COM2"}, Bilder.Select(Function(Eintrag) Eintrag.Text))
        End Using
    End Sub

    <Fact>
    Public Sub BaudRateReopensThePortButNotWhileTestValuesRun()
        Using Fenster = Starten()
            ' COM1 is not there, so reopening it says so.
            Assert.Equal({"COM1 nicht verfügbar"}, MitMeldungen(AddressOf Fenster.ToolStripMenuItem2.PerformClick))
            Assert.Equal(9600, Fenster.SerialPort1.BaudRate)
            ' While test values run, the next baud rate click sets 19200 without reopening the
            ' port, so no message appears.
            Fenster.Pause.PerformClick()
            Assert.Empty(MitMeldungen(AddressOf Fenster.ToolStripMenuItem3.PerformClick))
            Assert.Equal(19200, Fenster.SerialPort1.BaudRate)
            Assert.False(Fenster.SerialPort1.IsOpen)
        End Using
    End Sub

    <Fact>
    Public Sub InfoNamesThePortAndItsBaudRate()
        Using Fenster = Starten()
            Dim Text = MitMeldungen(AddressOf Fenster.InfoToolStripMenuItem1.PerformClick).Single
            ' After start the port is COM1 at 115200, each on its own line of the Info text.
            Assert.Contains(vbCrLf & "COM1" & vbCrLf & "BaudRate: 115200" & vbCrLf, Text)
        End Using
    End Sub

    <Fact>
    Public Sub BeendenClosesTheFormAndThePort()
        ' There is no Using here because Beenden itself disposes the form.
        Dim Fenster = Starten()
        Fenster.BeendenToolStripMenuItem.PerformClick()
        Assert.True(Fenster.IsDisposed)
        Assert.False(Fenster.SerialPort1.IsOpen)
    End Sub

    <Fact>
    Public Sub InitComResetsThePortWithoutOpeningIt()
        Using Fenster = Starten()
            ' These values differ from the defaults, so the assertion shows that initCom reset
            ' them.
            Fenster.SerialPort1.BaudRate = 9600
            Fenster.SerialPort1.DataBits = 7
            Try
                Fenster.initCom()
            Catch ex As NotImplementedException
                ' Mono's SerialPort has no DiscardNull; the settings before it are checked.
            End Try
            Assert.Equal({115200, 8}, {Fenster.SerialPort1.BaudRate, Fenster.SerialPort1.DataBits})
            Assert.False(Fenster.SerialPort1.IsOpen)
        End Using
    End Sub

End Class
