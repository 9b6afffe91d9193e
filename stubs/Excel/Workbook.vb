' A stand-in for the Excel workbook (Microsoft.Office.Interop.Excel.Workbook): its worksheets and
' their cells live in memory; saving writes them to the file as tab-separated text.
Imports System.IO
Imports System.Reflection

Public Class Workbook

    Private ReadOnly Owner As Workbooks
    Private FileName As String

    Public ReadOnly Property Worksheets As New Worksheets

    Friend Sub New(ByVal owner As Workbooks)
        Me.Owner = owner
        For sheet As Integer = 1 To 3
            Worksheets.Items.Add(New Worksheet("Sheet" & sheet))
        Next
    End Sub

    ''' <summary>
    ''' Saves under Filename. The other SaveAs arguments (file format, passwords, access mode, ...)
    ''' do not apply to the text this stand-in writes.
    ''' </summary>
    Public Sub SaveAs(ByVal Filename As Object, ByVal ParamArray Options() As Object)
        Me.FileName = CStr(Filename)
        Save()
    End Sub

    ''' <summary>
    ''' Closes the workbook; with SaveChanges True it is saved first, under Filename if one is given.
    ''' </summary>
    Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
        If Given(SaveChanges) AndAlso CBool(SaveChanges) Then
            If Given(Filename) Then Me.FileName = CStr(Filename)
            Save()
        End If
        Owner.Open.Remove(Me)
    End Sub

    ''' <summary>
    ''' Writes every worksheet that holds cells, in sheet order: a line with the sheet's name, then
    ''' one line per row from row 1 to the last row used, the cells from column A to the last
    ''' column used separated by tabs (empty cells stay empty). A blank line separates two sheets.
    ''' </summary>
    Friend Sub Save()
        Using writer As New StreamWriter(FileName, False)
            Dim first As Boolean = True
            For Each sheet As Worksheet In Worksheets.Items
                If sheet.Values.Count > 0 Then
                    If Not first Then writer.WriteLine()
                    first = False
                    writer.WriteLine(sheet.Name)
                    sheet.WriteText(writer)
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' An optional argument passed as Type.Missing counts as left out.
    ''' </summary>
    Friend Shared Function Given(ByVal argument As Object) As Boolean
        Return argument IsNot Nothing AndAlso Not TypeOf argument Is Missing
    End Function

End Class

Public Class Worksheets

    Friend ReadOnly Items As New List(Of Worksheet)

    ''' <summary>
    ''' The worksheet at Index, counted from 1.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
        Get
            Return Items(CInt(Index) - 1)
        End Get
    End Property

End Class
