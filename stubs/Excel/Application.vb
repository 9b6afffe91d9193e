' A stand-in for the Excel host program (Microsoft.Office.Interop.Excel): no Excel runs here, so the
' workbooks the program fills live in memory and are written out as tab-separated text when the
' program saves them (see Workbook). Only the members the program calls are here.
Imports System.Runtime.InteropServices

<ProgId("Excel.Application")>
Public Class Application

    Public ReadOnly Property Workbooks As New Workbooks

    ''' <summary>
    ''' The worksheets of the active workbook, the one added last that is still open.
    ''' </summary>
    Public ReadOnly Property Worksheets As Worksheets
        Get
            Return Workbooks.Active.Worksheets
        End Get
    End Property

    Private ShownValue As Boolean

    ''' <summary>
    ''' Making Excel visible shows the user the open workbooks. With no Excel window to show them
    ''' in, each open workbook is written out as a text file instead (to its saved file name, or
    ''' to BookN.txt in the temporary folder if it was never saved), so what the user would see can
    ''' be read.
    ''' </summary>
    Public Property Visible As Boolean
        Get
            Return ShownValue
        End Get
        Set(ByVal value As Boolean)
            ShownValue = value
            If value Then
                For Each book As Workbook In Workbooks.Open
                    book.Save()
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Ends the program; workbooks not saved are dropped, as Excel drops them when told to quit.
    ''' </summary>
    Public Sub Quit()
        Workbooks.Open.Clear()
        ShownValue = False
    End Sub

End Class

Public Class Workbooks

    Friend ReadOnly Open As New List(Of Workbook)
    Private Added As Integer

    ''' <summary>
    ''' A new workbook with three empty worksheets, named Book1, Book2, ... as Excel names them.
    ''' </summary>
    Public Function Add() As Workbook
        Added += 1
        Dim book As New Workbook(Me, "Book" & Added)
        Open.Add(book)
        Return book
    End Function

    Friend ReadOnly Property Active As Workbook
        Get
            Return Open(Open.Count - 1)
        End Get
    End Property

End Class
