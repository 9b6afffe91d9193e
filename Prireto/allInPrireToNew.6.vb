' Exports the tables of the form's DataSet Ds to Excel over COM interop, in three separate ways.
' The first writes each table at once as a two-dimensional array into its own worksheet, formats
' it, asks for a save path and opens the saved file. The second fills Ds from a delimited text
' file through the Jet OLE DB text driver and writes cell by cell. The third writes the first
' table cell by cell while driving the pb1 progress bar. Status text is passed through MsgMode,
' str and obj_statusMsg, and Invoke runs it on the form's thread.
Imports System
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop  'For exporting data into the Microsoft Excel version 97 and higher.
Imports System.Globalization.CultureInfo
Imports System.Runtime.InteropServices
Partial Public Class allInPrireToNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one worksheet per table with a single Value2 assignment instead of one write per
    ''' cell. More than three tables are refused, because table number X is written to Worksheets(X)
    ''' of the new workbook by index.
    ''' </summary>
    Private Sub ExcelWorkSheetFunction_Using_ObjectPastingMethod()
        Dim oXL
        Try
            If Ds.Tables.Count > 3 Then
                MsgBox("There Are More than 3 data table. Data can not be exported.", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim sFileName

            Dim oWB

            Dim X As Integer

            Dim oSheet

            Dim iStartRow As Integer

            Dim sEndCol As String

            Dim sRange As String

            Dim vData(,) As Object

            Dim rData As Integer

            Dim cData As Integer

            Dim dtTemp As DataTable

            'Create an instance of Excell Application

            oXL = CreateObject("Excel.Application")
            Dim sRet
            oWB = oXL.workbooks.add

            For Each dtTemp In Ds.Tables
                ' The array has one more row than the table so that the column names can sit in
                ' row 0. With 10 rows and 3 columns it is sized 11 by 3.
                ReDim vData(0 To dtTemp.Rows.Count, 0 To dtTemp.Columns.Count - 1)
                MsgMode = 0
                str = "Copying Data, Copying Columns Name....."
                Me.Invoke(obj_statusMsg, str)
                For rData = 0 To dtTemp.Columns.Count - 1
                    vData(0, rData) = dtTemp.Columns(rData).ColumnName.ToUpper
                Next
                MsgMode = 0
                str = "Copying Data......."
                Me.Invoke(obj_statusMsg, str)
                For rData = 0 To dtTemp.Columns.Count - 1

                    For cData = 0 To dtTemp.Rows.Count - 1

                        ' Here rData walks the columns and cData walks the rows. The +1 moves the
                        ' data below the header row.
                        vData(cData + 1, rData) = dtTemp.Rows(cData).ItemArray(rData)

                    Next

                Next
                MsgMode = 0
                str = ""
                Me.Invoke(obj_statusMsg, str)

                Me.Invoke(obj_statusMsg, str)

                sEndCol = String.Empty
                ' ExcelColName turns the column count into the last column letter, so 3 columns
                ' give "C".
                sEndCol = ExcelColName(dtTemp.Columns.Count)

                X = X + 1
                oSheet = oWB.Worksheets(X)

                oSheet.name = dtTemp.TableName
                ' The range matches the array exactly: 3 columns and 10 rows give "A1:C11".
                sRange = String.Format("A1:{0}{1}", sEndCol, dtTemp.Rows.Count + 1)
                oSheet.Range(sRange, Type.Missing).Value2 = vData

                'Following section is for formating the worksheet
                sRet = oSheet.range("A1", sEndCol & "1")

                sRet.Font.Name = "Microsoft Sans Serif"

                sRet.Font.Size = 9

                sRet.font.bold = True

                sRet.interior.color = RGB(197, 197, 197)

                sRet.borders.color = RGB(51, 153, 255)

                sRet.borders.Linestyle = Excel.XlLineStyle.xlContinuous

                sRet.borders.weight = Excel.XlBorderWeight.xlThin

                sRet = Nothing

                'for date formatting

                sRet = oSheet.range("a2", "a" & (dtTemp.Rows.Count + 1))

                ' Number formats are set by fixed column letter, whatever each table holds in
                ' columns A, B and E.
                sRet.NumberFormat = "dd/MM/yyyy"

                sRet = Nothing

                sRet = oSheet.range("b2", "b" & (dtTemp.Rows.Count + 1))

                sRet.NumberFormat = "hh:mm:ss am/pm"

                sRet = Nothing
                sRet = oSheet.range("e2", "e" & (dtTemp.Rows.Count + 1))

                sRet.NumberFormat = "hh:mm:ss am/pm"

                sRet = Nothing
                'THIS SECTION IS FOR FOrMATING ROws
                sRet = oSheet.range("A2", sEndCol & (dtTemp.Rows.Count + 1))

                sRet.Font.Name = "Microsoft Sans Serif"

                sRet.Font.Size = 9

                sRet.interior.color = RGB(240, 240, 240)

                sRet.borders.color = RGB(51, 153, 255)

                sRet.borders.Linestyle = Excel.XlLineStyle.xlContinuous

                sRet.borders.weight = Excel.XlBorderWeight.xlThin

                sRet.entirecolumn.autofit()

                sRet.entirerow.autofit()

                sRet = Nothing
                'Thid the end of formatting code

                oSheet = Nothing

            Next

            ' GetSaveAsFilename only asks for a path and does not save. Cancelling returns False,
            ' and that is what the "False" test checks.
            sFileName = oXL.GetSaveAsFilename(FileFilter:="Excel Files (*.xlsx), *.xlsx", Title:="Export1")

            If CStr(sFileName) <> "False" Then

                oWB.SaveAs(sFileName, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)

                oWB.Close(True, Type.Missing, Type.Missing)

                oWB = Nothing

            End If

            oXL.Quit()

            oXL = Nothing

            releaseObject(oXL)

            ' On cancel nothing was saved, so there is nothing to report or open.
            If CStr(sFileName) = "False" Then Exit Sub
            Dim ss As String
            ss = sFileName

            MsgMode = 0
            str = "Exported Successfully."
            Me.Invoke(obj_statusMsg, str)

            ' Opens the saved workbook in whatever program is registered for its file type.
            Process.Start(ss)
            MsgMode = 0
            str = ""
            Me.Invoke(obj_statusMsg, str)


        Catch ex As Exception
            ' A failure is shown in the status line, and Excel, if it is still running, quits.
            MsgMode = 0
            str = ex.Message
            Me.Invoke(obj_statusMsg, str)
            ' oXL is declared outside the Try so that this handler can still reach the Excel
            ' instance.
            If oXL IsNot Nothing Then oXL.Quit()
        End Try

    End Sub


    ''' <summary>
    ''' Maps a 1-based column number to one or two letters, where 64 + n gives the nth capital
    ''' letter. For example, 5 gives "E" and 28 gives remainder 2 and iAlpha 1, so "AB". Past 702
    ''' the first letter runs beyond "Z".
    ''' </summary>
    Function ExcelColName(ByVal Col As Integer) As String
        Dim iAlpha As Short
        Dim iRemainder As Short
        If Col < 0 And Col > 256 Then
            MsgBox("Invalid Argument", MsgBoxStyle.Critical)
            Return Nothing
        End If
        If Col <= 26 Then
            ExcelColName = Chr(Col + 64)
        Else
            iRemainder = Col Mod 26
            iAlpha = Math.Floor(Col / 26)
            ' A remainder of zero means the column ends in Z. For example, 52 gives iAlpha 2 and
            ' remainder 0, which becomes 1 and 26, so "AZ".
            If iRemainder = 0 Then
                iRemainder = 26
                iAlpha = iAlpha - 1
            End If
            ExcelColName = Chr(iAlpha + 64) & Chr(iRemainder + 64)
        End If
    End Function
    ''' <summary>
    ''' Releases the COM wrapper of the object passed in. GC.Collect sits in Finally, so it runs
    ''' even when the release throws.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)

        Try

            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)

            obj = Nothing

        Catch ex As Exception

            obj = Nothing

        Finally

            GC.Collect()

        End Try

    End Sub   'For the proper releasing of COM Objects.

    ''' <summary>
    ''' Replaces Ds with the first two fields read from the text file Filename, table tablename. The
    ''' column captions go in row 1 in bold with colour index 3, and every value goes below them as
    ''' a string.
    ''' </summary>
    Private Sub ExcelWorkSheetFunction1()

        Dim app As Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass

        Dim colCnt, rowCnt, SheetCnt, cellCnt As Integer

        Dim con As OleDbConnection = New OleDbConnection

        ' With HDR=No the Jet text driver names the columns Field1, Field2 and so on, which is why
        ' the query selects by those names.
        con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Filename & ";Extended Properties=""text;HDR=No;FMT=Delimited"""

        Ds = New DataSet

        Dim dtap As OleDbDataAdapter = New OleDbDataAdapter("select Field1,Field2 from " & tablename, con)

        dtap.Fill(Ds, tablename)

        Dim wsheet As Excel.Worksheet = CType(app.Workbooks.Add.Worksheets.Item(1), Excel.Worksheet)

        SheetCnt = 1

        colCnt = 1

        ' rowCnt indexes columns in this loop, and SheetCnt is the worksheet row number.
        For rowCnt = 0 To Ds.Tables(0).Columns.Count - 1

            wsheet.Cells(SheetCnt, colCnt) = Ds.Tables(0).Columns(rowCnt).Caption

            wsheet.Cells(SheetCnt, colCnt).Font.Bold = True

            wsheet.Cells(SheetCnt, colCnt).font.colorindex = 3

            colCnt = colCnt + 1

        Next

        SheetCnt = 2

        colCnt = 1

        For rowCnt = 0 To Ds.Tables(0).Rows.Count - 1

            For cellCnt = 0 To Ds.Tables(0).Columns.Count - 1

                wsheet.Cells(SheetCnt, colCnt) = Ds.Tables(0).Rows(rowCnt).Item(cellCnt).ToString()

                colCnt = colCnt + 1

            Next

            ' When the row counter reaches 65500, writing goes on from row 2 of the second
            ' worksheet of the active workbook.
            If SheetCnt = 65500 Then

                SheetCnt = 1

                wsheet = CType(app.Worksheets.Item(2), Excel.Worksheet)

            End If

            colCnt = 1
            SheetCnt = SheetCnt + 1

        Next

        app.Visible = True
        app.Quit()
        app = Nothing

        wsheet = Nothing

    End Sub

    ''' <summary>
    ''' Writes only Ds.Tables(0), one cell at a time. It shows the row count in the status bar and
    ''' reports the total in a message box.
    ''' </summary>
    Private Sub ExcelWorkSheetFunction_Using_BasicMethod()

        Dim app As Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass

        Dim colCnt, rowCnt, SheetCnt, cellCnt As Integer

        Dim wsheet As Excel.Worksheet = CType(app.Workbooks.Add.Worksheets.Item(1), Excel.Worksheet)

        pb1.Maximum = Ds.Tables(0).Rows.Count

        SheetCnt = 1

        colCnt = 1

        _StatusbarText.Text = "Generating Heading."

        Refresh()
        For rowCnt = 0 To Ds.Tables(0).Columns.Count - 1

            wsheet.Cells(SheetCnt, colCnt) = Ds.Tables(0).Columns(rowCnt).Caption

            wsheet.Cells(SheetCnt, colCnt).font.bold = True

            colCnt = colCnt + 1

        Next

        SheetCnt = 2

        colCnt = 1
        ' The maximum set just above is replaced here. The bar then measures the cells done within
        ' the current row, and it is reset to 0 at the start of each row.
        pb1.Maximum = Ds.Tables(0).Columns.Count
        _StatusbarText.Text = "Preparing for Export Data."

        For rowCnt = 0 To Ds.Tables(0).Rows.Count - 1

            pb1.Value = 0

            For cellCnt = 0 To Ds.Tables(0).Columns.Count - 1

                wsheet.Cells(SheetCnt, colCnt) = Ds.Tables(0).Rows(rowCnt).Item(cellCnt).ToString()
                colCnt = colCnt + 1
                pb1.Value += 1

            Next

            ' This uses the same 65500-row move to the second worksheet as
            ' ExcelWorkSheetFunction1.
            If SheetCnt = 65500 Then

                SheetCnt = 1

                wsheet = CType(app.Worksheets.Item(2), Excel.Worksheet)

            End If

            colCnt = 1
            SheetCnt = SheetCnt + 1
            ' rowCnt is zero-based, so the +1 shows how many rows have been finished.
            _StatusbarText.Text = rowCnt + 1 & " : Exported"

        Next
        pb1.Value = 0
        app.Visible = True

        MsgBox(Ds.Tables(0).Rows.Count & " : Records Exported. ", MsgBoxStyle.Information)

        app.Quit()
        app = Nothing
        wsheet = Nothing
    End Sub

End Class
