''' <summary>
''' Enters values as a user would, through TextBox1 and Uebernehmen, or through timer ticks and
''' received bytes, and then reads back Form1's worksheet and charts. Each series has a block of
''' columns four wide, with its title in row 14, its headings in row 15 and its values from row 16,
''' and each series has a chart of its own.
''' </summary>
Public Class MesswertTests

    Private Shared Sub Eingeben(ByVal Fenster As Form1, ByVal ParamArray Werte() As String)
        For Each Wert In Werte
            Fenster.TextBox1.Text = Wert
            Fenster.Uebernehmen.PerformClick()
        Next
    End Sub

    Private Shared Function Diagramm(ByVal Fenster As Form1, ByVal Messreihe As Integer) As Excel.Chart
        Return Blatt(Fenster).ChartObjects(Messreihe - 1).Chart
    End Function

    ''' <summary>First row, first column, last row and last column of the chart's source range.</summary>
    Private Shared Function Quelle(ByVal Graph As Excel.Chart) As Integer()
        Return {Graph.Source.Row, Graph.Source.Column, Graph.Source.LastRow, Graph.Source.LastColumn}
    End Function

    <Fact>
    Public Sub TwoValuesGoIntoSeriesOneAndSetUpItsChart()
        Using Fenster = Starten()
            Eingeben(Fenster, "12")
            ' One value gives no chart data: the source stays unset until the second value
            ' arrives.
            Assert.Null(Diagramm(Fenster, 1).Source)
            Eingeben(Fenster, "34")
            ' The number column holds a UInteger count, and the value column holds the typed text
            ' as a string.
            Assert.Equal({CUInt(1), "12", CUInt(2), "34"}, {Zelle(Fenster, 16, 1), Zelle(Fenster, 16, 2), Zelle(Fenster, 17, 1), Zelle(Fenster, 17, 2)})
            Dim Graph = Diagramm(Fenster, 1)
            ' In the default view the source is the value column only, rows 16 to 17.
            Assert.Equal({16, 2, 17, 2}, Quelle(Graph))
            Assert.True(Graph.HasTitle)
            Assert.Equal("Messreihe 1", Graph.ChartTitle.Text)
            Assert.Equal(100, Graph.Axes(Excel.XlAxisType.xlCategory).MaximumScale)
        End Using
    End Sub

    <Fact>
    Public Sub NewSeriesTakesTheNextColumnsAndChartUntilSeries21()
        Using Fenster = Starten()
            Fenster.NeueReihe.PerformClick()
            ' Series 2 starts four columns on, at column 5. Its chart sits at Top 450, and Excel
            ' jumps to row 74.
            Assert.Equal({"Messreihe 2", "Nummer", "Wert"}, {Zelle(Fenster, 14, 5), Zelle(Fenster, 15, 5), Zelle(Fenster, 15, 6)})
            Assert.Equal(450, Blatt(Fenster).ChartObjects(1).Top)
            Assert.Equal(74, CType(Feld(Fenster, "Exl"), Excel.Application).GotoRange.Row)
            Eingeben(Fenster, "7")
            Assert.Equal("7", Zelle(Fenster, 16, 6))

            ' Nineteen more clicks reach series 21. The next click reports the limit and hides all
            ' input.
            For Messreihe = 3 To 21
                Fenster.NeueReihe.PerformClick()
            Next
            Assert.True(Fenster.NeueReihe.Visible)
            Assert.Equal({"Keine weitere Messreihe mehr möglich"}, MitMeldungen(AddressOf Fenster.NeueReihe.PerformClick))
            Assert.False(Fenster.NeueReihe.Visible Or Fenster.Uebernehmen.Visible Or Fenster.TextBox1.Visible)
            Assert.Equal(21, Blatt(Fenster).ChartObjects.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Value32000StartsTheNextSeries()
        Using Fenster = Starten()
            ' 32000 values fill rows 16 to 32015. Reaching that count opens series 2, so the next
            ' value lands at row 16, column 6.
            Eingeben(Fenster, Enumerable.Repeat("1", 32000).ToArray)
            Assert.Equal(CUInt(32000), Zelle(Fenster, 32015, 1))
            Assert.Equal("Messreihe 2", Zelle(Fenster, 14, 5))
            Eingeben(Fenster, "2")
            Assert.Equal("2", Zelle(Fenster, 16, 6))
        End Using
    End Sub

    <Fact>
    Public Sub TestValuesRunFrom20To360AndAgain()
        Using Fenster = Starten()
            Fenster.Pause.PerformClick()
            Assert.Equal("Pause", Fenster.Pause.Text)
            Assert.False(Fenster.Uebernehmen.Enabled Or Fenster.TextBox1.Enabled)
            Dim Ende = Now.AddSeconds(20)
            ' Timer1 ticks only while messages are pumped. Row 34 holds the 19th value, which is
            ' awaited for up to 20 seconds.
            While Zelle(Fenster, 34, 2) Is Nothing AndAlso Now < Ende
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            Dim Erwartet = Enumerable.Range(1, 18).Select(Function(i) CObj(CUInt(i * 20))).Concat({CUInt(20)})
            Assert.Equal(Erwartet, Enumerable.Range(16, 19).Select(Function(Zeile) Zelle(Fenster, Zeile, 2)))
            ' "Pause" reopens the port; COM1 is not there, so it says so and still stops the test values.
            Assert.Equal({"COM1 nicht verfügbar"}, MitMeldungen(AddressOf Fenster.Pause.PerformClick))
            Assert.False(Fenster.Timer1.Enabled)
            Assert.True(Fenster.Uebernehmen.Enabled And Fenster.TextBox1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AusschnittShowsTheLast100ValuesAndKomplettAll()
        Using Fenster = Starten()
            Fenster.AnsichtDiagramm.PerformClick()
            Assert.Equal("Komplett", Fenster.AnsichtDiagramm.Text)
            Eingeben(Fenster, Enumerable.Repeat("5", 150).ToArray)
            Dim Graph = Diagramm(Fenster, 1), Achse = Graph.Axes(Excel.XlAxisType.xlCategory)
            ' With 150 values the last one sits at row 165. The source starts 100 rows earlier, at
            ' row 65, and includes the number column. The axis runs from 150 − 100 = 50 to 150.
            Assert.Equal({65, 1, 165, 2}, Quelle(Graph))
            Assert.Equal({50.0, 150.0}, {Achse.MinimumScale, Achse.MaximumScale})
            Assert.False(Achse.MinimumScaleIsAuto)

            Fenster.AnsichtDiagramm.PerformClick()
            Eingeben(Fenster, "5")
            ' Back in the full view, the next value resets the source to rows 16 to 166 of the
            ' value column and the axis to 1 to 151.
            Assert.Equal({16, 2, 166, 2}, Quelle(Graph))
            Assert.Equal({1.0, 151.0}, {Achse.MinimumScale, Achse.MaximumScale})
        End Using
    End Sub

    <Fact>
    Public Sub ReceivedBytesBecomeValuesButAZeroStartsACommand()
        Using Fenster = Starten()
            For Each Datenbyte As Byte In {5, 0, 2, 7}
                ' Runs the handler held in DatenErhalten on the form's thread. The byte after the
                ' zero is not stored, so only 5 and 7 become values, and they are kept as Bytes.
                Fenster.Invoke(Feld(Fenster, "DatenErhalten"), Datenbyte)
            Next
            Assert.Equal({CByte(5), CByte(7), Nothing}, {Zelle(Fenster, 16, 2), Zelle(Fenster, 17, 2), Zelle(Fenster, 18, 2)})
        End Using
    End Sub

End Class
