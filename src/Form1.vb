' Collects measurement values and writes them into an Excel worksheet, with one scatter chart for
' each series. Values come one byte at a time from the serial port, from a test timer, or from the
' text box. On load the form starts Excel, adds a workbook, creates the first series and opens
' COM1. Serial bytes are read on the port's worker thread and passed through BeginInvoke to
' ByteErhalten on the form's thread, which filters out command bytes and hands the rest to
' neuerMesswert. neueMessreihe and neuerMesswert share Messreihe, ExcelSpalte, AnzahlMesswerte and
' Graph, so a series must exist before the first value arrives.
Imports System.IO.Ports

<ComClass()> _
Public Class Form1

    ''' <summary>
    ''' Matches ByteErhalten, so that one received byte can be passed to the form's thread through
    ''' BeginInvoke.
    ''' </summary>
    Private Delegate Sub DelegateSub(ByVal SerialData As Byte)    'Standard-Delegate für Prozeduren mit Übergabeparameter


#Region "Globals"

    ''' <summary>
    ''' Upper bound for Messreihe. The last series, number 21, starts in column (21-1)*4+1 = 81,
    ''' which still fits the Byte column counter.
    ''' </summary>
    Const MaximaleAnzahlMessreihen As Integer = 21
    ''' <summary>
    ''' Row 14 holds the series title and row 15 holds the headers "Nummer" and "Wert". Value n goes
    ''' to row 15+n, so the first value lands in row 16, the row hard-coded in the complete view of
    ''' neuerMesswert.
    ''' </summary>
    Const ExcelOffset As Integer = 15                   'Die zu erstellende Excel-Datei beginnt erst in Zeile 15 mit den Messwerten
    ''' <summary>
    ''' Width of the sliding window in the section view. It is also the x-axis maximum that is set
    ''' at the second value.
    ''' </summary>
    Const Diagrammausschnitt As Integer = 100           'Anzahl der im Diagramm dargestellten Werte
    ''' <summary>
    ''' When a series reaches this count, neuerMesswert starts the next series.
    ''' </summary>
    Const MaxDiagrammpunkte As Integer = 32000          'Wieviele Messwerte in ein Diagramm geplottet werden dürfen

    ''' <summary>
    ''' Number of the current series. It stays 0 until Form1_Load calls neueMessreihe, which makes
    ''' it 1.
    ''' </summary>
    Dim Messreihe As Byte = 0
    Dim ExcelSpalte As Byte             'Die Spalte in der Excel-Datei
    ''' <summary>
    ''' Number of values in the current series. neueMessreihe resets it to 0, and neuerMesswert
    ''' increments it before writing, so the first value is number 1.
    ''' </summary>
    Dim AnzahlMesswerte As UInteger     'Anzahl der Messwerte in einer Reihe

    Dim Exl As Excel.Application
    Dim ArbMappe As Excel.Workbook
    Dim Tabelle As Excel.Worksheet
    ''' <summary>
    ''' Replaced by each new series, so only the newest chart receives further values.
    ''' </summary>
    Dim Graph As Excel.Chart

    ''' <summary>
    ''' Set by a zero byte. While it is set, ByteErhalten treats the next non-zero byte as a command
    ''' instead of a value.
    ''' </summary>
    Dim Kommando As Boolean = False
    ''' <summary>
    ''' True shows the whole series, False shows only the last Diagrammausschnitt values. Only
    ''' neuerMesswert reads it, so a switch takes effect with the next value.
    ''' </summary>
    Dim DiagrammKomplett As Boolean = True   'Anzeigeausschnitt bzw Gesamt

#End Region

    Public Sub New()
        InitializeComponent()
        ' Load and FormClosing are attached here; all other events use Handles clauses.
        AddHandler Load, AddressOf Form1_Load
        AddHandler FormClosing, AddressOf Form1_FormClosing
    End Sub

    'Excel mit Tabelle und erster Messreihe anlegen, dann den im Menü vorgewählten COM1 öffnen
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Excel, the workbook and Tabelle must exist before neueMessreihe, which writes headers,
        ' adds a chart and calls Exl.Goto. The Graph it creates is needed by every later
        ' neuerMesswert call.
        Exl = New Excel.Application
        Exl.Visible = True
        ArbMappe = Exl.Workbooks.Add()
        Tabelle = ArbMappe.Worksheets(1)
        neueMessreihe()
        ' If COM1 cannot be opened, ComEinstellen shows a message and the form still finishes
        ' loading.
        ComEinstellen("COM1")
    End Sub

    'COM-Port beim Beenden schließen
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        SerialPort1.Close()
    End Sub

    'Hier kann momentan nur Positive Werte hinzufügen
    Private Sub Uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uebernehmen.Click
        ' The text is passed unconverted, and neuerMesswert takes an untyped parameter, so the
        ' cell receives the string exactly as typed.
        neuerMesswert(TextBox1.Text)
    End Sub

    'Für die neue Messreihe wird ein neues Diagramm erstellt
    Private Sub NeueReihe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeueReihe.Click
        ' Once the last series is active, the manual input controls are hidden. neueMessreihe then
        ' refuses to add a series and shows its message.
        If Messreihe >= MaximaleAnzahlMessreihen Then        'Wenn am Ende des Speicherplatzes angekommen ist 
            Uebernehmen.Visible = False
            TextBox1.Visible = False
            NeueReihe.Visible = False
        End If
        neueMessreihe()
    End Sub

    'Für Tests können Zufallszahlen ins Diagramm eingetragen werden, also ohne Comunikation mit dem µC
    'Durch drücken des Knopfes wird der Zufallszahlen-Timer aktiviert/deaktiviert und die Comunikation per COM-Port unterbrochen
    Private Sub Pause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pause.Click
        ' The button caption doubles as the mode state, so both captions must match these literals
        ' exactly. "Zufallszahlen" means the port is in use and the timer is off.
        If Pause.Text = "Zufallszahlen" Then                '"Zufallszahlen" ON/OFF
            SerialPort1.Close()                             'COM-Port sperren für Comunikation
            Uebernehmen.Enabled = False                     'Überlinken mit Texteingabe sperren
            TextBox1.Enabled = False                        'Texteingabe sperren
            Pause.Text = "Pause"                            'Neuen Text für den Pause-Button
            Timer1.Enabled = True                           'Zufallszahlen-Timer aktivieren
        ElseIf Pause.Text = "Pause" Then
            ' Reopens the previously selected port. If that fails, a message appears, but the mode
            ' still switches back and the timer stops.
            ComEinstellen(SerialPort1.PortName)
            Uebernehmen.Enabled = True
            TextBox1.Enabled = True
            Pause.Text = "Zufallszahlen"
            Timer1.Enabled = False
        End If
    End Sub

    'Umschalten zwischen Komplett und Ausschnitt
    Private Sub AnsichtDiagramm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnsichtDiagramm.Click
        ' The caption names the view the next click selects: after switching to the section view,
        ' the button reads "Komplett".
        If AnsichtDiagramm.Text = "Ausschnitt" Then
            AnsichtDiagramm.Text = "Komplett"
            DiagrammKomplett = False
        ElseIf AnsichtDiagramm.Text = "Komplett" Then
            AnsichtDiagramm.Text = "Ausschnitt"
            DiagrammKomplett = True
        End If

    End Sub

#Region "Funktionen"

    'Diese Funktion wird bei einem neuen Messwert angesprungen
    Private Sub neuerMesswert(ByVal Wert)

        Dim nAchse As Excel.Axis
        ' In a scatter chart the category axis is the x-axis, i.e. the value number.
        nAchse = Graph.Axes(Type:=Excel.XlAxisType.xlCategory)

        AnzahlMesswerte = AnzahlMesswerte + 1

        ' Example for the 3rd value of series 2: ExcelSpalte is 5, so the number goes to E18 and
        ' the value to F18.
        Tabelle.Cells(AnzahlMesswerte + ExcelOffset, ExcelSpalte + 1).Value = Wert
        Tabelle.Cells(AnzahlMesswerte + ExcelOffset, ExcelSpalte).Value = AnzahlMesswerte

        ' A chart needs at least two points, so the first value is only written to the sheet.
        If AnzahlMesswerte > 1 Then
            ' Example with 150 values: the source spans rows 65 to 165 across both the number and
            ' the value column, so the x values come from the number column. The axis is then
            ' fixed to the range 50 to 150.
            If (((DiagrammKomplett = False)) And (AnzahlMesswerte > Diagrammausschnitt)) Then  'Ausschnitt
                Graph.SetSourceData(Source:=Tabelle.Range(Tabelle.Cells(AnzahlMesswerte + ExcelOffset - Diagrammausschnitt, ExcelSpalte), Tabelle.Cells(AnzahlMesswerte + ExcelOffset, ExcelSpalte + 1)))

                nAchse.MinimumScaleIsAuto = False
                nAchse.MinimumScale = AnzahlMesswerte - Diagrammausschnitt
                nAchse.MaximumScale = AnzahlMesswerte

            Else    'Komplett
                ' Only the value column from row 16 on is used, so Excel numbers the points 1..n
                ' itself and the axis starts at 1.
                Graph.SetSourceData(Source:=Tabelle.Range(Tabelle.Cells(16, ExcelSpalte + 1), Tabelle.Cells(AnzahlMesswerte + ExcelOffset, ExcelSpalte + 1)))

                nAchse.MinimumScale = 1 'Eine Achse kann erst ab 1 starten
                ' Up to 100 values the maximum keeps the 100 set at the second value, so the axis
                ' does not shrink while the series is short.
                If (AnzahlMesswerte > Diagrammausschnitt) Then
                    nAchse.MaximumScale = AnzahlMesswerte
                End If
            End If

            'Letzten Wert kurz verfolgen
            Graph.Refresh()
        End If

        ' Runs after the source is set, so the maximum of 100 set here holds until value 101.
        If AnzahlMesswerte = 2 Then         'Sobald die 2. Messung vorhanden ist Tile erstellen
            Graph.HasLegend = False
            Graph.HasTitle = True
            Graph.ChartTitle.Text = "Messreihe " & Messreihe
            nAchse.MaximumScale = Diagrammausschnitt
        End If

        ' The 32000th value stays in the old series. If no series is left, neueMessreihe only
        ' shows its message and values keep filling the last series.
        If AnzahlMesswerte = MaxDiagrammpunkte Then   'Demo Aufzaehlung vergrößern
            neueMessreihe()
        End If

    End Sub

    'Eine neue Messreihe im Diagramm darstellen
    Private Sub neueMessreihe()
        ' At the limit nothing is reset, so Graph, ExcelSpalte and the counter keep pointing at
        ' the last series.
        If Messreihe < MaximaleAnzahlMessreihen Then    'Diese Funktion besteht bis zum Ende der Messreihen-Anzahl
            AnzahlMesswerte = 0
            Messreihe = Messreihe + 1
            ' Each series gets a block of four columns, number and value followed by two empty
            ' ones: series 1 uses columns 1 and 2, series 2 columns 5 and 6, series 3 columns 9
            ' and 10.
            ExcelSpalte = (Messreihe - 1) * 4 + 1

            Tabelle.Cells(14, ExcelSpalte).Value = "Messreihe " & Messreihe
            Tabelle.Cells(ExcelOffset, ExcelSpalte).Value = "Nummer"
            Tabelle.Cells(ExcelOffset, ExcelSpalte + 1).Value = "Wert"

            ' Charts are 700 by 400 at left 150 and top 40+(n-1)*410, so they stack down the sheet
            ' 10 points apart.
            Graph = Tabelle.ChartObjects.add(150, (40 + (Messreihe - 1) * 410), 700, 400).chart

            Graph.ChartType = Excel.XlChartType.xlXYScatterLinesNoMarkers
            ' Scrolls the sheet to row (n-1)*32+42, which is row 42 for series 1 and row 74 for
            ' series 2.
            Exl.Goto(Tabelle.Range("A" & ((Messreihe - 1) * 32 + 42)))
        Else
            MessageBox.Show("Keine weitere Messreihe mehr möglich", "Ende", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If

    End Sub

#End Region

#Region "ComPort"

    'Serial Port auf voreingestellte Werte setzen setzen
    Sub initCom()
        ' Closes an open port for the setup and reopens it afterwards, so the port keeps its open
        ' or closed state. A ReadTimeout of -1 waits without limit, and a threshold of 1 raises
        ' DataReceived as soon as one byte is waiting.
        Dim PopenBool As Boolean
        PopenBool = False

        If SerialPort1.IsOpen = True Then
            SerialPort1.Close()
            PopenBool = True
        End If

        With SerialPort1
            .BaudRate = 115200
            .DataBits = 8
            .DiscardNull = False
            .DtrEnable = False
            .Handshake = System.IO.Ports.Handshake.None
            .Parity = System.IO.Ports.Parity.None
            .ParityReplace = 63
            .ReadBufferSize = 4096
            .ReadTimeout = -1
            .ReceivedBytesThreshold = 1
            .RtsEnable = False
            .StopBits = System.IO.Ports.StopBits.One
            .WriteBufferSize = 2048
            .WriteTimeout = -1
        End With

        If PopenBool = True Then
            SerialPort1.Open()
        End If
    End Sub

    'Empfangene Daten an Hauptform durchschleifen
    Public Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' The one-element buffer can be reused for every byte, because BeginInvoke receives
        ' SerialData(0) as a boxed copy of the byte, not the array.
        Dim SerialData As Byte()
        ReDim SerialData(0)

        ' One event may stand for several bytes, so every waiting byte is taken.
        Do While SerialPort1.BytesToRead > 0
            SerialPort1.Read(SerialData, 0, 1)    'Daten vom seriellen Port einlesen (Pufferung übernimmt automatisch VB !)

            ' DataReceived runs on a worker thread; BeginInvoke queues the byte, in order, for the
            ' form's thread, where Excel and the controls are used, and does not wait, so closing
            ' the port on that thread cannot hang on this event.
            Me.BeginInvoke(DatenErhalten, SerialData(0))   'Weiterleiten an Hauptform
        Loop
    End Sub

    'Wird aufgerufen wenn Daten empfangen wurden
    Private Sub ByteErhalten(ByVal SerialData As Byte)

        ' A zero byte starts a command, and the next non-zero byte is consumed as its code. Codes
        ' 1 to 3 and any others currently do nothing, and value mode resumes afterwards. Example:
        ' the bytes 5, 0, 2, 7 plot 5 and 7, and repeated zeros keep command mode. So a value of 0
        ' never reaches the chart.
        If SerialData = 0 Then
            Kommando = True
        End If
        If Kommando = False Then
            neuerMesswert(SerialData)
        Else
            If SerialData <> 0 Then
                If SerialData = 1 Then
                ElseIf SerialData = 2 Then
                ElseIf SerialData = 3 Then
                End If
                Kommando = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' The port is closed first because PortName cannot be changed while it is open. If Open fails,
    ''' the new name is kept on the closed port, so later reopen calls from Pause or the baud menus
    ''' retry that name.
    ''' </summary>
    Private Sub ComEinstellen(ByVal COMPort)

        Try
            SerialPort1.Close()
            SerialPort1.PortName = COMPort
            SerialPort1.Open()
        Catch ex As Exception
            MessageBox.Show(COMPort + " nicht verfügbar", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub InfoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem1.Click
        ' Reads the port's current settings at the moment of the click, so it reflects the latest
        ' port and baud menu choices.
        MessageBox.Show("Einstellung des COM Port:" & vbCrLf & vbCrLf & SerialPort1.PortName & vbCrLf & "BaudRate: " & SerialPort1.BaudRate & vbCrLf & _
        "DataBits: " & SerialPort1.DataBits & vbCrLf & "Parity: " & SerialPort1.Parity & vbCrLf & "StopBits: " & SerialPort1.StopBits & vbCrLf & _
        "DtrEnable: " & SerialPort1.DtrEnable & vbCrLf & "RtsEnable: " & SerialPort1.RtsEnable & vbCrLf & "Handshake: " & SerialPort1.Handshake, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    'Programm beenden
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    'Anleitung aufrufen
    Private Sub AnleitungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnleitungToolStripMenuItem.Click
        Dim WordObject 'Variable Deklarieren 

        ' Word is late-bound through CreateObject. The third argument of Documents.Open opens the
        ' guide from the program folder read-only, and errors here are not caught.
        WordObject = CreateObject("Word.Application")
        WordObject.Documents.Open(Application.StartupPath & "\Kurzanleitung.doc", , True)
        WordObject.Visible = True                                            'Word sichtbar machen
    End Sub

    'Zeigt das Popup Textfeld mit den Versionsdaten und so weiter
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Anzeige der Dialogbox
        AboutBox1.Show()
    End Sub

#End Region

#Region "ComPort Einstellungen"
    ''' <summary>
    ''' Each port item opens its port and marks itself with its image while the other items show
    ''' text only. The mark moves even if opening fails.
    ''' </summary>
    Private Sub COM1ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles COM1ToolStripMenuItem.Click
        ComEinstellen("COM1")   'COM-Port Einstellungen
        COM1ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        COM2ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM3ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM4ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM8ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
    End Sub
    Private Sub COM2ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles COM2ToolStripMenuItem.Click
        ComEinstellen("COM2")   'COM-Port Einstellungen
        COM1ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM2ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        COM3ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM4ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM8ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
    End Sub
    Private Sub COM3ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles COM3ToolStripMenuItem.Click
        ComEinstellen("COM3")   'COM-Port Einstellungen
        COM1ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM2ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM3ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        COM4ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM8ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
    End Sub
    Private Sub COM4ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles COM4ToolStripMenuItem.Click
        ComEinstellen("COM4")   'COM-Port Einstellungen
        COM1ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM2ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM3ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM4ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        COM8ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
    End Sub
    Private Sub COM8ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles COM8ToolStripMenuItem.Click
        ComEinstellen("COM8")   'COM-Port Einstellungen
        COM1ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM2ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM3ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM4ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        COM8ToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
    End Sub
#End Region

#Region "BaudRate Einstellungen"
    ''' <summary>
    ''' The five baud items follow the same pattern and differ only in the rate and in which item
    ''' shows its image.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The port is reopened with the new rate, except while test values run; Pause opens it then.
        SerialPort1.Close()
        SerialPort1.BaudRate = 9600
        If Timer1.Enabled = False Then ComEinstellen(SerialPort1.PortName)
        ToolStripMenuItem2.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        ToolStripMenuItem3.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem5.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem6.DisplayStyle = ToolStripItemDisplayStyle.Text
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        SerialPort1.Close()
        SerialPort1.BaudRate = 19200
        If Timer1.Enabled = False Then ComEinstellen(SerialPort1.PortName)
        ToolStripMenuItem2.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem3.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        ToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem5.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem6.DisplayStyle = ToolStripItemDisplayStyle.Text
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        SerialPort1.Close()
        SerialPort1.BaudRate = 38400
        If Timer1.Enabled = False Then ComEinstellen(SerialPort1.PortName)
        ToolStripMenuItem2.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem3.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        ToolStripMenuItem5.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem6.DisplayStyle = ToolStripItemDisplayStyle.Text
    End Sub
    Private Sub ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        SerialPort1.Close()
        SerialPort1.BaudRate = 57600
        If Timer1.Enabled = False Then ComEinstellen(SerialPort1.PortName)
        ToolStripMenuItem2.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem3.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem5.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        ToolStripMenuItem6.DisplayStyle = ToolStripItemDisplayStyle.Text
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        SerialPort1.Close()
        SerialPort1.BaudRate = 115200
        If Timer1.Enabled = False Then ComEinstellen(SerialPort1.PortName)
        ToolStripMenuItem2.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem3.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem5.DisplayStyle = ToolStripItemDisplayStyle.Text
        ToolStripMenuItem6.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
    End Sub
#End Region

    ''' <summary>
    ''' Test counter for Timer1. It rises in steps of 20 from 20 to 360, then restarts at 20, which
    ''' gives 18 values per cycle.
    ''' </summary>
    Dim x As UInteger = 0

    ''' <summary>
    ''' Created together with the form, so it exists before the port can raise DataReceived. It
    ''' targets ByteErhalten.
    ''' </summary>
    Dim DatenErhalten As New DelegateSub(AddressOf ByteErhalten)

    'Timer zur Erzeugung von Testdaten
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If x > 340 Then
            x = 0
        End If
        x = x + 20
        ' Goes through the same path as a serial value, including the chart updates and the change
        ' to a new series at 32000 values.
        neuerMesswert(x)
    End Sub
End Class
