Public Class HilfeTests

    <Fact>
    Public Sub AnleitungOpensTheShippedManualReadOnlyInWord()
        ' The program looks beside its own exe; here that is the test host's folder, so the manual
        ' shipped beside MESLIB.exe is put there for the time of the test.
        Dim Anleitung = IO.Path.Combine(Application.StartupPath, "Kurzanleitung.doc")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Kurzanleitung.doc"), Anleitung, True)
        Dim Ausgabe As New IO.StringWriter, Vorher = Console.Out
        Using Fenster = Starten()
            Console.SetOut(Ausgabe)
            Try
                Fenster.AnleitungToolStripMenuItem.PerformClick()
            Finally
                Console.SetOut(Vorher)
                IO.File.Delete(Anleitung)
            End Try
        End Using
        Assert.Equal("Word zeigt " & Application.StartupPath & "\Kurzanleitung.doc (schreibgeschützt)", Ausgabe.ToString.Trim)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsVersion()
        Using Fenster = Starten()
            Fenster.AboutToolStripMenuItem.PerformClick()
            Using Box = Application.OpenForms.OfType(Of AboutBox1).Single
                Assert.Equal("Version " & GetType(Form1).Assembly.GetName.Version.ToString, Box.LabelVersion.Text)
                Assert.Equal("MESLIB", Box.LabelProductName.Text)
            End Using
        End Using
    End Sub

End Class
