' Stand-in for the host program Microsoft Excel, which cannot run here. It is not Excel: it holds
' only the members MESLIB calls, and keeps their state (the cell values by row and column, each
' chart with its place, type, source range, title, legend and axes, and the range Goto went to).
Namespace Excel

    Public Enum XlAxisType
        xlCategory = 1
    End Enum

    Public Enum XlChartType
        xlXYScatterLinesNoMarkers = 75
    End Enum

    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks
        ''' <summary>The range that Goto went to last.</summary>
        Public Property GotoRange As Range

        Public Sub [Goto](ByVal Reference As Range)
            GotoRange = Reference
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add() As Workbook
            Return New Workbook
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly Blaetter As New List(Of Worksheet) From {New Worksheet}

        Public ReadOnly Property Worksheets(ByVal Index As Integer) As Worksheet
            Get
                Return Blaetter(Index - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly Werte As New Dictionary(Of (Integer, Integer), Object)
        Public ReadOnly Property ChartObjects As New ChartObjects

        Public ReadOnly Property Cells(ByVal Row As Integer, ByVal Column As Integer) As Range
            Get
                Return New Range(Me, Row, Column, Row, Column)
            End Get
        End Property

        ''' <summary>A cell given as an address such as "A74", or the range from Cell1 to Cell2.</summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Range = Nothing) As Range
            Get
                If TypeOf Cell1 Is String Then
                    Dim Adresse As String = Cell1, Spalte As Integer = 0, i As Integer = 0
                    ' Only a single-cell address such as "A74" is read here. Excel also takes
                    ' ranges such as "A1:B2", which fail here when the rest of the address is
                    ' turned into a row number.
                    While Char.IsLetter(Adresse(i))
                        Spalte = Spalte * 26 + Asc(Char.ToUpper(Adresse(i))) - 64
                        i += 1
                    End While
                    Return Cells(CInt(Adresse.Substring(i)), Spalte)
                End If
                If Cell2 Is Nothing Then Cell2 = Cell1
                Return New Range(Me, Cell1.Row, Cell1.Column, Cell2.LastRow, Cell2.LastColumn)
            End Get
        End Property

        Friend Property Wert(ByVal Row As Integer, ByVal Column As Integer) As Object
            Get
                Dim Inhalt As Object = Nothing
                Werte.TryGetValue((Row, Column), Inhalt)
                Return Inhalt
            End Get
            Set(ByVal value As Object)
                Werte((Row, Column)) = value
            End Set
        End Property
    End Class

    Public Class Range
        Public ReadOnly Property Worksheet As Worksheet
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property LastRow As Integer
        Public ReadOnly Property LastColumn As Integer

        Public Sub New(ByVal Worksheet As Worksheet, ByVal Row As Integer, ByVal Column As Integer, ByVal LastRow As Integer, ByVal LastColumn As Integer)
            Me.Worksheet = Worksheet
            Me.Row = Row
            Me.Column = Column
            Me.LastRow = LastRow
            Me.LastColumn = LastColumn
        End Sub

        ''' <summary>The value of the range's first cell.</summary>
        Public Property Value As Object
            Get
                ' Only the first cell is read or written, whatever the range's size. Excel gives
                ' an array for a range of several cells and sets each of its cells.
                Return Worksheet.Wert(Row, Column)
            End Get
            Set(ByVal value As Object)
                Worksheet.Wert(Row, Column) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This collection counts from zero, which is why the tests use ChartObjects(Messreihe - 1).
    ''' Excel's ChartObjects counts from one.
    ''' </summary>
    Public Class ChartObjects
        Inherits List(Of ChartObject)

        Public Overloads Function Add(ByVal Left As Double, ByVal Top As Double, ByVal Width As Double, ByVal Height As Double) As ChartObject
            Dim Objekt As New ChartObject With {.Left = Left, .Top = Top, .Width = Width, .Height = Height}
            Add(Objekt)
            Return Objekt
        End Function
    End Class

    Public Class ChartObject
        Public Property Left As Double
        Public Property Top As Double
        Public Property Width As Double
        Public Property Height As Double
        Public ReadOnly Property Chart As New Chart
    End Class

    Public Class Chart
        Private ReadOnly Achsen As New Dictionary(Of XlAxisType, Axis)
        Public Property ChartType As XlChartType
        Public Property HasLegend As Boolean = True
        Public Property HasTitle As Boolean
        Public ReadOnly Property ChartTitle As New ChartTitle
        ''' <summary>The range that SetSourceData gave last.</summary>
        Public Property Source As Range

        Public Function Axes(ByVal [Type] As XlAxisType) As Axis
            If Not Achsen.ContainsKey([Type]) Then Achsen([Type]) = New Axis
            Return Achsen([Type])
        End Function

        Public Sub SetSourceData(ByVal Source As Range)
            Me.Source = Source
        End Sub

        ''' <summary>Nothing is drawn here, so there is nothing to redraw.</summary>
        Public Sub Refresh()
        End Sub
    End Class

    Public Class ChartTitle
        Public Property Text As String
    End Class

    Public Class Axis
        Public Property MinimumScaleIsAuto As Boolean = True
        Public Property MinimumScale As Double
        Public Property MaximumScale As Double
    End Class

End Namespace
