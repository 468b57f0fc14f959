''' <summary>
''' Showing Form1 gives only the missing-COM1 message, writes series 1's title and headings in rows
''' 14 and 15, and adds exactly one chart.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub LoadStartsSeriesOneAndReportsTheMissingPort()
        Dim Fenster As New Form1
        Dim Meldungen = MitMeldungen(AddressOf Fenster.Show)
        Using Fenster
            Assert.Equal({"COM1 nicht verfügbar"}, Meldungen)
            Assert.Equal("Messreihe 1", Zelle(Fenster, 14, 1))
            Assert.Equal("Nummer", Zelle(Fenster, 15, 1))
            Assert.Equal("Wert", Zelle(Fenster, 15, 2))
            Assert.Single(Blatt(Fenster).ChartObjects)
        End Using
    End Sub

End Class
