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

    ' Only kept: there is no Excel window to show.
    Public Property Visible As Boolean

    ''' <summary>
    ''' Ends the program; workbooks not saved are dropped, as Excel drops them when told to quit.
    ''' </summary>
    Public Sub Quit()
        Workbooks.Open.Clear()
    End Sub

End Class

Public Class Workbooks

    Friend ReadOnly Open As New List(Of Workbook)

    ''' <summary>
    ''' A new workbook with three empty worksheets.
    ''' </summary>
    Public Function Add() As Workbook
        Dim book As New Workbook(Me)
        Open.Add(book)
        Return book
    End Function

    Friend ReadOnly Property Active As Workbook
        Get
            Return Open(Open.Count - 1)
        End Get
    End Property

End Class
