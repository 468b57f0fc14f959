''' <summary>
''' Fills the About dialog when it loads, taking its caption and labels from the title, product
''' name, version and description attributes of the assembly that defines it; OK closes it.
''' </summary>
Public NotInheritable Class AboutBox1

    'Name, Version und Beschreibung aus den Attributen des Programms anzeigen
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Info As New ApplicationServices.AssemblyInfo(GetType(AboutBox1).Assembly)
        Me.Text = "Info über " & Info.Title
        Me.LabelProductName.Text = Info.ProductName
        Me.LabelVersion.Text = "Version " & Info.Version.ToString
        Me.LabelDescription.Text = Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
