' A stand-in for the Excel worksheet (Microsoft.Office.Interop.Excel.Worksheet): the values written
' to its cells, kept by row and column.
Imports System.IO

Public Class Worksheet

    ''' <summary>
    ''' The size of an .xls worksheet.
    ''' </summary>
    Friend Const RowCount As Integer = 65536
    Friend Const ColumnCount As Integer = 256

    Public Property Name As String

    Friend ReadOnly Values As New Dictionary(Of Tuple(Of Integer, Integer), Object)
    Private LastRow As Integer
    Private LastColumn As Integer

    Friend Sub New(ByVal name As String)
        Me.Name = name
    End Sub

    ''' <summary>
    ''' All cells of the sheet; Cells(row, column) is one cell.
    ''' </summary>
    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 1, 1, RowCount, ColumnCount)
        End Get
    End Property

    ''' <summary>
    ''' The cells from Cell1 to Cell2, each an address such as "A1", or Cell1 alone as "A1" or "A1:C11".
    ''' </summary>
    Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
        Get
            Dim address As String = CStr(Cell1)
            If Workbook.Given(Cell2) Then address = address & ":" & CStr(Cell2)
            Dim corners() As String = address.Split(":"c)
            Dim firstRow, firstColumn, lastRow, lastColumn As Integer
            ReadAddress(corners(0), firstRow, firstColumn)
            ReadAddress(corners(corners.Length - 1), lastRow, lastColumn)
            Return New Range(Me, Math.Min(firstRow, lastRow), Math.Min(firstColumn, lastColumn), Math.Max(firstRow, lastRow), Math.Max(firstColumn, lastColumn))
        End Get
    End Property

    ''' <summary>
    ''' Reads a cell address: column letters (A to IV, either case) followed by the row number.
    ''' </summary>
    Private Shared Sub ReadAddress(ByVal address As String, ByRef row As Integer, ByRef column As Integer)
        Dim text As String = address.Trim().ToUpperInvariant()
        Dim position As Integer = 0
        column = 0
        Do While position < text.Length AndAlso Char.IsLetter(text(position))
            column = column * 26 + (AscW(text(position)) - AscW("A"c) + 1)
            position += 1
        Loop
        If column < 1 OrElse column > ColumnCount OrElse Not Integer.TryParse(text.Substring(position), row) OrElse row < 1 OrElse row > RowCount Then
            Throw New ArgumentException("Not a cell address: " & address)
        End If
    End Sub

    Friend Sub SetValue(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
        Values(Tuple.Create(row, column)) = value
        LastRow = Math.Max(LastRow, row)
        LastColumn = Math.Max(LastColumn, column)
    End Sub

    Friend Sub WriteText(ByVal writer As TextWriter)
        For row As Integer = 1 To LastRow
            Dim line(LastColumn - 1) As String
            For column As Integer = 1 To LastColumn
                Dim value As Object = Nothing
                If Values.TryGetValue(Tuple.Create(row, column), value) Then line(column - 1) = Convert.ToString(value)
            Next
            writer.WriteLine(String.Join(vbTab, line))
        Next
    End Sub

End Class
