' Stand-in for the host program Microsoft Word, which cannot run here. It is not Word: it holds only
' what MESLIB's Anleitung calls (Documents.Open and Visible). Open reads the document, and showing
' Word writes one line for each open document, naming it and whether it is read-only.
Namespace Word

    Public Class Application
        Private Sichtbar As Boolean
        Public ReadOnly Property Documents As New Documents

        Public Property Visible As Boolean
            Get
                Return Sichtbar
            End Get
            Set(ByVal value As Boolean)
                Sichtbar = value
                If Not value Then Return
                For Each Dokument In Documents
                    Console.WriteLine("Word zeigt " & Dokument.FullName & If(Dokument.ReadOnly, " (schreibgeschützt)", ""))
                Next
            End Set
        End Property
    End Class

    Public Class Documents
        Inherits List(Of Document)

        ''' <summary>Fails as Word does, with a COMException, where the file is not there.</summary>
        Public Function Open(ByVal FileName As String, Optional ByVal ConfirmConversions As Boolean = False, Optional ByVal [ReadOnly] As Boolean = False) As Document
            If Not System.IO.File.Exists(FileName) Then
                Throw New System.Runtime.InteropServices.COMException("Die Datei " & FileName & " wurde nicht gefunden.")
            End If
            Dim Dokument As New Document With {.FullName = FileName, .ReadOnly = [ReadOnly], .Text = System.IO.File.ReadAllText(FileName)}
            Add(Dokument)
            Return Dokument
        End Function
    End Class

    Public Class Document
        Public Property FullName As String
        Public Property [ReadOnly] As Boolean
        Public Property Text As String
    End Class

End Namespace
