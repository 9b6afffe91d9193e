' A stand-in for the Excel cell range (Microsoft.Office.Interop.Excel.Range): a block of cells of a
' worksheet. Values are kept in the worksheet; the formatting set on a range (font, fill, borders,
' number format, column widths) has no place in the text a saved workbook is written as, so it is
' only held by the range object.
Public Class Range

    Private ReadOnly Sheet As Worksheet
    Private ReadOnly FirstRow, FirstColumn, LastRow, LastColumn As Integer

    Public ReadOnly Property Font As New Font
    Public ReadOnly Property Interior As New Interior
    Public ReadOnly Property Borders As New Borders
    Public Property NumberFormat As Object

    Friend Sub New(ByVal sheet As Worksheet, ByVal firstRow As Integer, ByVal firstColumn As Integer, ByVal lastRow As Integer, ByVal lastColumn As Integer)
        Me.Sheet = sheet
        Me.FirstRow = firstRow
        Me.FirstColumn = firstColumn
        Me.LastRow = lastRow
        Me.LastColumn = lastColumn
    End Sub

    ''' <summary>
    ''' Writes the cells: a two-dimensional array fills the range from its top left cell, element
    ''' (i, j) going to the i-th row and j-th column (parts of the array outside the range are
    ''' dropped); any other value goes into every cell.
    ''' </summary>
    Public WriteOnly Property Value2 As Object
        Set(ByVal value As Object)
            Dim table As Array = TryCast(value, Array)
            If table IsNot Nothing AndAlso table.Rank = 2 Then
                For row As Integer = 0 To Math.Min(table.GetLength(0), LastRow - FirstRow + 1) - 1
                    For column As Integer = 0 To Math.Min(table.GetLength(1), LastColumn - FirstColumn + 1) - 1
                        Sheet.SetValue(FirstRow + row, FirstColumn + column, table.GetValue(table.GetLowerBound(0) + row, table.GetLowerBound(1) + column))
                    Next
                Next
            Else
                For row As Integer = FirstRow To LastRow
                    For column As Integer = FirstColumn To LastColumn
                        Sheet.SetValue(row, column, value)
                    Next
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' The cell at RowIndex, ColumnIndex counted from 1 from the range's top left cell; setting it
    ''' writes that cell's value.
    ''' </summary>
    Default Public Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
        Get
            Dim row As Integer = FirstRow + CInt(RowIndex) - 1
            Dim column As Integer = FirstColumn + CInt(ColumnIndex) - 1
            Return New Range(Sheet, row, column, row, column)
        End Get
        Set(ByVal value As Object)
            Sheet.SetValue(FirstRow + CInt(RowIndex) - 1, FirstColumn + CInt(ColumnIndex) - 1, value)
        End Set
    End Property

    ''' <summary>
    ''' The whole columns the range spans.
    ''' </summary>
    Public ReadOnly Property EntireColumn As Range
        Get
            Return New Range(Sheet, 1, FirstColumn, Worksheet.RowCount, LastColumn)
        End Get
    End Property

    ''' <summary>
    ''' The whole rows the range spans.
    ''' </summary>
    Public ReadOnly Property EntireRow As Range
        Get
            Return New Range(Sheet, FirstRow, 1, LastRow, Worksheet.ColumnCount)
        End Get
    End Property

    ''' <summary>
    ''' Fits column widths and row heights to the contents; a text file has neither, so there is
    ''' nothing to change.
    ''' </summary>
    Public Sub AutoFit()
    End Sub

End Class

Public Class Font
    Public Property Name As Object
    Public Property Size As Object
    Public Property Bold As Object
    Public Property ColorIndex As Object
End Class

Public Class Interior
    Public Property Color As Object
End Class

Public Class Borders
    Public Property Color As Object
    Public Property LineStyle As Object
    Public Property Weight As Object
End Class

Public Enum XlLineStyle
    xlContinuous = 1
End Enum

Public Enum XlBorderWeight
    xlThin = 2
End Enum

''' <summary>
''' A point of a chart series. The program names this type in a delegate only and reads nothing of it.
''' </summary>
Public Class Point
End Class
