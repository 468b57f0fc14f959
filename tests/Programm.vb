' The tests drive the real Form1 on one thread, one test after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Starts Form1 as the program does, and reads the Excel stand-in that it writes to.</summary>
Friend Module Programm

    ''' <summary>Runs Aktion and closes each message box it shows; returns their texts.</summary>
    Friend Function MitMeldungen(ByVal Aktion As Action) As List(Of String)
        Dim Texte As New List(Of String)
        Using Zeitgeber As New Timer With {.Interval = 50}
            AddHandler Zeitgeber.Tick,
                Sub()
                    For Each Fenster In Application.OpenForms.Cast(Of Form).ToList()
                        If Fenster.GetType.Name = "MessageBoxForm" Then
                            Texte.Add(Fenster.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Fenster))
                            Fenster.Close()
                        End If
                    Next
                End Sub
            Zeitgeber.Start()
            Aktion()
        End Using
        Return Texte
    End Function

    ''' <summary>Form1 made and shown, its message on the missing COM1 closed.</summary>
    Friend Function Starten() As Form1
        Dim Fenster As New Form1
        MitMeldungen(AddressOf Fenster.Show)
        Return Fenster
    End Function

    Friend Function Feld(ByVal Fenster As Form1, ByVal Name As String) As Object
        Return GetType(Form1).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Fenster)
    End Function

    Friend Function Blatt(ByVal Fenster As Form1) As Excel.Worksheet
        Return Feld(Fenster, "Tabelle")
    End Function

    Friend Function Zelle(ByVal Fenster As Form1, ByVal Zeile As Integer, ByVal Spalte As Integer) As Object
        Return Blatt(Fenster).Cells(Zeile, Spalte).Value
    End Function

End Module
