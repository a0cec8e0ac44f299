' Stand-in for Microsoft Excel, which this machine (no Excel, no COM) lacks. It holds only what
' Form1's export handlers call. A workbook is kept in memory; making the application visible
' shows it as text on standard output, and SaveAs writes that text to the file named: each sheet
' that has cells, its name, then its rows with the cells tab-separated.
' CreateObject("Excel.Application") finds Excel.Application by its full name.
Namespace Global.Excel

    Public Class Application
        Private ReadOnly Books As New Workbooks
        Private IsVisible As Boolean

        Public ReadOnly Property Workbooks() As Workbooks
            Get
                Return Books
            End Get
        End Property

        ' The sheets of the last added workbook.
        Public ReadOnly Property Worksheets() As Sheets
            Get
                Return Books.Last.Worksheets
            End Get
        End Property

        Public Property Visible() As Boolean
            Get
                Return IsVisible
            End Get
            Set(ByVal value As Boolean)
                If value And Not IsVisible Then Console.Out.Write(Books.Last.Text)
                IsVisible = value
            End Set
        End Property

        Public Sub Quit()
            IsVisible = False
        End Sub
    End Class

    Public Class Workbooks
        Friend Last As _Workbook

        Public Function Add() As _Workbook
            Last = New _Workbook
            Return Last
        End Function
    End Class

    Public Class _Workbook
        Private ReadOnly Sheets As New Sheets
        Private FileName As String

        ' A new workbook starts with three sheets, Sheet1 to Sheet3.
        Public Sub New()
            For count As Integer = 1 To 3
                Sheets.List.Add(New Worksheet With {.Name = "Sheet" & count})
            Next
        End Sub

        Public ReadOnly Property Worksheets() As Sheets
            Get
                Return Sheets
            End Get
        End Property

        Public Sub SaveAs(ByVal Filename As String)
            Me.FileName = Filename
            IO.File.WriteAllText(Filename, Text)
        End Sub

        Public Sub Close(ByVal SaveChanges As Boolean)
            If SaveChanges Then SaveAs(FileName)
        End Sub

        Friend Function Text() As String
            Dim sText As New System.Text.StringBuilder
            For Each Sheet As Worksheet In Sheets.List
                If Sheet.Cells.Grid.Count > 0 Then sText.Append(Sheet.Text)
            Next
            Return sText.ToString
        End Function
    End Class

    Public Class Sheets
        Friend ReadOnly List As New List(Of Worksheet)

        ' Sheets are numbered from 1, as in Excel.
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Worksheet
            Get
                Return List(Index - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly AllCells As New Cells
        Public Property Name As String

        Public ReadOnly Property Cells() As Cells
            Get
                Return AllCells
            End Get
        End Property

        ' Address is "A1" or "A1:C4"; only its first cell counts, as the data set into the
        ' range starts there.
        Public Function Range(ByVal Address As String) As Range
            Dim First As String = Address.Split(":"c)(0).ToUpper
            Dim Col As Integer = 0
            Dim Pos As Integer = 0
            Do While Char.IsLetter(First(Pos))
                Col = Col * 26 + Asc(First(Pos)) - 64
                Pos = Pos + 1
            Loop
            Return New Range(AllCells, CInt(First.Substring(Pos)), Col)
        End Function

        Friend Function Text() As String
            Dim MaxRow, MaxCol As Integer
            For Each Key As Tuple(Of Integer, Integer) In AllCells.Grid.Keys
                MaxRow = Math.Max(MaxRow, Key.Item1)
                MaxCol = Math.Max(MaxCol, Key.Item2)
            Next
            Dim sText As New System.Text.StringBuilder(Name & vbLf)
            For Row As Integer = 1 To MaxRow
                Dim Values(MaxCol - 1) As String
                For Col As Integer = 1 To MaxCol
                    Dim Cell As Cell = Nothing
                    If AllCells.Grid.TryGetValue(Tuple.Create(Row, Col), Cell) Then Values(Col - 1) = Convert.ToString(Cell.Value)
                Next
                sText.Append(String.Join(vbTab, Values) & vbLf)
            Next
            Return sText.ToString
        End Function
    End Class

    Public Class Cells
        Friend ReadOnly Grid As New Dictionary(Of Tuple(Of Integer, Integer), Cell)

        ' Reading gives the cell; assigning sets its value.
        Default Public Property Item(ByVal Row As Integer, ByVal Col As Integer) As Object
            Get
                Dim Key As Tuple(Of Integer, Integer) = Tuple.Create(Row, Col)
                If Not Grid.ContainsKey(Key) Then Grid(Key) = New Cell
                Return Grid(Key)
            End Get
            Set(ByVal value As Object)
                Item(Row, Col).Value = value
            End Set
        End Property
    End Class

    Public Class Cell
        Public Property Value As Object
        Public ReadOnly Property Font As New Font
    End Class

    Public Class Font
        Public Property Bold As Boolean
        Public Property ColorIndex As Integer
    End Class

    Public Class Range
        Private ReadOnly Target As Cells
        Private ReadOnly Row, Col As Integer

        Friend Sub New(ByVal Target As Cells, ByVal Row As Integer, ByVal Col As Integer)
            Me.Target = Target
            Me.Row = Row
            Me.Col = Col
        End Sub

        ' A 2-D array's 0-based rows and columns land from the range's first cell.
        Public WriteOnly Property Value2() As Object(,)
            Set(ByVal value As Object(,))
                For iLoop As Integer = 0 To value.GetUpperBound(0)
                    For jLoop As Integer = 0 To value.GetUpperBound(1)
                        Target(Row + iLoop, Col + jLoop) = value(iLoop, jLoop)
                    Next
                Next
            End Set
        End Property
    End Class
End Namespace
