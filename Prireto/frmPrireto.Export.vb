' Exports the form's DataSet to Excel through COM and shows or hides the spot-size panel. The main
' export turns each table into an in-memory array (header row, then data rows), writes it to its
' own worksheet in one range assignment sized by ExcelColName, styles it, saves Export1.xls under
' ApplicationPath and opens it. Two other routines write cell by cell into the first sheet of a
' new workbook, one after loading a delimited text file through OleDb. Status text goes through
' obj_statusMsg with MsgMode set to 0 first.
Imports System.IO.Ports
Imports System.Runtime.InteropServices.Marshal
Partial Public Class frmPrireto
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------'
    'EXCEL
    Private Sub ExcelWorkSheetFunction_Using_ObjectPastingMethod()

        Dim Excel As Object                                                 ' variable for the application
        Dim workbook As Object                                              ' variable for the workbook
        Dim worksheet As Object                                             ' variable for the worksheet
        Dim cell As Object

        Dim obj_col As Integer
        Dim tmp_ds As DataTable
        Dim rng As String
        Dim rng2 As String

        Try

            ' Each table is written to an existing sheet of the new workbook, taken by index, so
            ' the count of tables is capped before Excel starts.
            If Ds.Tables.Count > 3 Then
                MsgBox("There Are More than 3 data table. Data can not be exported.", vbInformation + vbOKOnly)
                Return
            End If


            ' Late binding through CreateObject means every call on Excel, workbook, worksheet and
            ' cell is resolved at run time.
            Excel = CreateObject("Excel.Application")                           ' Creates Excel application
            workbook = Excel.workbooks.add                                      ' Creates workbook

            For Each tmp_ds In Ds.Tables
                ' VB upper bounds are inclusive, so this holds Rows.Count + 1 rows and
                ' Columns.Count columns; with 5 rows and 3 columns it is 6 by 3, and row 0 is kept
                ' for the column names.
                Dim ExRecords(tmp_ds.Rows.Count, tmp_ds.Columns.Count - 1) As Object

                ' Me.Invoke runs the status delegate on the form's UI thread.
                MsgMode = 0
                str = "Copying Data, Copying Columns Name....."
                Me.Invoke(obj_statusMsg, str)

                For c = 0 To tmp_ds.Columns.Count - 1                                           ' Copy Columns Name
                    ExRecords(0, c) = tmp_ds.Columns.Item(c).ColumnName.ToUpper
                Next

                MsgMode = 0
                str = "Copying Data......."
                Me.Invoke(obj_statusMsg, str)

                For col = 0 To tmp_ds.Columns.Count - 1                                         ' Copy Data
                    For row = 0 To tmp_ds.Rows.Count - 1
                        ' The row + 1 offset keeps the data below the header row.
                        ExRecords(row + 1, col) = tmp_ds.Rows(row).ItemArray(col)
                    Next
                Next

                MsgMode = 0
                str = ""
                Me.Invoke(obj_statusMsg, str)
                Me.Invoke(obj_statusMsg, str)

                rng = String.Empty

                ' For 3 columns and 5 rows, rng is "C" and rng2 becomes "A1:C6", exactly the
                ' array's size, so one Value2 assignment fills the whole block.
                rng = ExcelColName(tmp_ds.Columns.Count)
                ' obj_col starts at 0 and is raised before use, so the first table goes to sheet
                ' 1, the second to sheet 2.
                obj_col += 1
                worksheet = workbook.Worksheets(obj_col)
                worksheet.name = tmp_ds.TableName
                rng2 = String.Format("A1:{0}{1}", rng, tmp_ds.Rows.Count + 1)
                worksheet.Range(rng2, Type.Missing).Value2 = ExRecords

                ' Header styling covers only row 1, from A to the last column.
                cell = worksheet.range("A1", rng + "1")
                cell.Font.Name = "Microsoft Sans Serif"
                cell.Font.Size = 9
                cell.font.bold = True
                cell.interior.color = RGB(197, 197, 197)
                cell.borders.color = RGB(51, 153, 255)
                cell.borders.Linestyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                cell.borders.weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                Dim TimeFormatDate As Object
                cell = Nothing
                ' Number formats are set by fixed column position (A as date, B and E as time) for
                ' the data rows, whatever the columns are named.
                TimeFormatDate = worksheet.range("a2", "a" & (tmp_ds.Rows.Count + 1))
                TimeFormatDate.NumberFormat = "dd/MM/yyyy"
                TimeFormatDate = Nothing
                Dim TimeFormat As Object
                TimeFormat = worksheet.range("b2", "b" & (tmp_ds.Rows.Count + 1))
                TimeFormat.NumberFormat = "hh:mm:ss am/pm"
                TimeFormat = Nothing
                Dim TimeFormat1 As Object
                TimeFormat1 = worksheet.range("e2", "e" & (tmp_ds.Rows.Count + 1))
                TimeFormat1.NumberFormat = "hh:mm:ss am/pm"
                TimeFormat1 = Nothing
                Dim cellRange As Object
                ' The body range runs from A2 to the last column and last data row.
                cellRange = worksheet.range("A2", rng & (tmp_ds.Rows.Count + 1))
                cellRange.Font.Name = "Microsoft Sans Serif"
                cellRange.Font.Size = 9
                cellRange.interior.color = RGB(240, 240, 240)
                cellRange.borders.color = RGB(51, 153, 255)
                cellRange.borders.Linestyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                cellRange.borders.weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin

                cellRange.entirecolumn.autofit()
                cellRange.entirerow.autofit()
                cellRange = Nothing
                worksheet = Nothing
            Next
            ' Every run saves to the same file name under ApplicationPath.
            workbook.SaveAs(ApplicationPath & "Export1.xls", Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
            workbook.Close(True, Type.Missing, Type.Missing)
            workbook = Nothing
            Excel.Quit()
            Excel = Nothing
            releaseObject(Excel)
            Dim excellpath As String = ApplicationPath & "Export1.xls"

            MsgMode = 0
            str = "Exported Successfully."
            Me.Invoke(obj_statusMsg, str)


            ' The saved file is opened with whatever program the shell has for its extension.
            Process.Start(excellpath)
            MsgMode = 0
            str = ""
            Me.Invoke(obj_statusMsg, str)


        Catch ex As Exception
            ' A failure is shown in the status line, and Excel, if it is still running, quits.
            MsgMode = 0
            str = ex.Message
            Me.Invoke(obj_statusMsg, str)
            ' Excel is still Nothing if CreateObject itself failed, hence the check.
            If Excel IsNot Nothing Then Excel.Quit()

        End Try
    End Sub

#Region "Excel Column name"

    ''' <summary>
    ''' Turns a 1-based column number into letters, one or two of them, up to 256. For 28, Mod gives
    ''' 2 and the division gives 1, so "AB". For 52, Mod gives 0, which becomes 26 with the first
    ''' letter lowered from 2 to 1, so "AZ". 256 gives "IV". Numbers outside 0 to 256 show a message
    ''' and return Nothing.
    ''' </summary>
    Public Function ExcelColName(ByVal Col As Int32) As String
        Dim intFirst As Int16
        Dim intSecond As Int16
        Dim strResult As String

        If Col < 0 Or Col > 256 Then
            MsgBox("Invalid Argument", vbCritical)
            Return Nothing
        End If

        If Col <= 26 Then
            '1-26 => A-Z
            strResult = Chr(Col + 64)
        Else
            intFirst = Col Mod 26
            ' Math.Floor returns a Double, which is narrowed to Int16 here.
            intSecond = Math.Floor(Col / 26)
            ' A remainder of 0 means the last letter is Z, so one is borrowed from the first
            ' letter.
            If intFirst = 0 Then
                intFirst = 26
                intSecond = intSecond - 1
            End If
            strResult = Chr(intSecond + 64) & Chr(intFirst + 64)
        End If

        Return strResult
    End Function



    ''' <summary>
    ''' Frees the COM reference and forces a collection; any error from the release is swallowed.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' Replaces Ds with Field1 and Field2 of tablename, read through the Jet text provider with
    ''' HDR=No from the delimited file named by Filename, then writes them cell by cell.
    ''' </summary>
    Private Sub ExcelWorkSheetFunction1()

        Dim excel As New Microsoft.Office.Interop.Excel.Application

        Dim cn As New System.Data.OleDb.OleDbConnection
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Filename & ";Extended Properties=""text;HDR=No;FMT=Delimited"""
        Ds = New DataSet

        Dim da As New OleDb.OleDbDataAdapter("select Field1,Field2 from " & tablename, cn)

        Dim i, j, irowcnt, icolcnt As Integer

        da.Fill(Ds, tablename)
        Dim worksheet As Microsoft.Office.Interop.Excel.Worksheet = excel.Workbooks.Add().Worksheets.Item(1)
        irowcnt = 1
        icolcnt = 1
        For j = 0 To Ds.Tables(0).Columns.Count - 1
            worksheet.Cells(irowcnt, icolcnt) = Ds.Tables(0).Columns(j).Caption
            worksheet.Cells(irowcnt, icolcnt).Font.Bold = True
            worksheet.Cells(irowcnt, icolcnt).font.colorindex = 3
            icolcnt = icolcnt + 1
        Next

        ' Data starts on row 2, below the bold header row.
        irowcnt = 2
        icolcnt = 1

        For i = 0 To Ds.Tables(0).Rows.Count - 1
            For j = 0 To Ds.Tables(0).Columns.Count - 1

                worksheet.Cells(irowcnt, icolcnt) = Ds.Tables(0).Rows(i).Item(j).ToString

                icolcnt = icolcnt + 1
            Next
            ' When row 65500 has been written, the counter resets to 1 and is raised to 2 below,
            ' so the next record lands on row 2 of sheet 2 and row 1 there stays empty.
            If irowcnt = 65500 Then
                irowcnt = 1
                worksheet = excel.Worksheets.Item(2)
            End If
            icolcnt = 1
            irowcnt = irowcnt + 1
        Next

        excel.Visible = True

        excel.Quit()
        excel = Nothing
        worksheet = Nothing

    End Sub

    '---------------------------------------------

    Private Sub ExcelWorkSheetFunction_Using_BasicMethod()
        ' Same cell-by-cell export of the first table, with progress shown in pb1 and the status
        ' bar.
        Dim excel_worksheet As New Microsoft.Office.Interop.Excel.Application
        Dim worksheet As Microsoft.Office.Interop.Excel.Worksheet
        worksheet = excel_worksheet.Workbooks.Add().Worksheets.Item(1)            ' saving to Excell Worksheet.Item(1)

        Dim rowIndex, colIndex As Integer

        pb1.Maximum = Ds.Tables(0).Rows.Count
        rowIndex = 1
        colIndex = 1

        _StatusbarText.Text = "Generating Heading."
        ' Refresh repaints the form so the status text shows before the long cell loop starts.
        Me.Refresh()

        For c As Integer = 0 To Ds.Tables(0).Columns.Count - 1
            worksheet.Cells(rowIndex, colIndex) = Ds.Tables(0).Columns(c).Caption
            worksheet.Cells(rowIndex, colIndex).font.bold = True
            colIndex = colIndex + 1
        Next

        rowIndex = 2
        colIndex = 1

        ' The bar measures cells within the current row: it is reset to 0 for each row and rises
        ' once per column, so it never passes Columns.Count.
        pb1.Maximum = Ds.Tables(0).Columns.Count

        _StatusbarText.Text = "Preparing for Export Data."

        Dim p As Integer

        For p = 0 To Ds.Tables(0).Rows.Count - 1

            pb1.Value = 0

            For c As Integer = 0 To Ds.Tables(0).Columns.Count - 1

                worksheet.Cells(rowIndex, colIndex) = Ds.Tables(0).Rows(p).Item(c).ToString

                colIndex = colIndex + 1
                pb1.Value += 1
            Next

            ' Same rollover as above: after row 65500, writing continues from row 2 of sheet 2.
            If rowIndex = 65500 Then
                rowIndex = 1
                worksheet = excel_worksheet.Worksheets.Item(2)
            End If

            colIndex = 1
            rowIndex = rowIndex + 1

            _StatusbarText.Text = (p + 1) & " : Exported"
        Next

        pb1.Value = 0
        excel_worksheet.Visible = True
        ' The count reported is the table's row count, not a count of rows written.
        MsgBox(Ds.Tables(0).Rows.Count & " : Records Exported. ", MsgBoxStyle.Information)

        excel_worksheet.Quit()
        excel_worksheet = Nothing
        worksheet = Nothing
    End Sub

#End Region

#Region "Spot Size Form"


    ''' <summary>
    ''' Acts only when a device is listed; for EL50, EL501 and EL502 it shows a message titled with
    ''' SWVersion, otherwise it hides the tabs, brings the spot-size group to the front and hides
    ''' the record-view close button.
    ''' </summary>
    Private Sub SpotSizeCalculationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpotSizeCalculationToolStripMenuItem.Click
        If cmbDeviceList.Items.Count > 0 Then
            If Model_Array(cmbDeviceList.SelectedIndex) = EL50 Or Model_Array(cmbDeviceList.SelectedIndex) = EL501 Or Model_Array(cmbDeviceList.SelectedIndex) = EL502 Then
                MsgBox("This Features Not Applicable in EL50 Model", MsgBoxStyle.Information, SWVersion)
            Else
                If TabControl1.Visible = True Then TabControl1.Visible = False
                TableLayoutPanel1.SendToBack()
                grp_spotsize.Visible = True
                grp_spotsize.BringToFront()
                btn_close_recordview.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' TabControl1 is left hidden and TableLayoutPanel1 is shown again.
    ''' </summary>
    Private Sub btn_close_spotsizepanel_Click(sender As Object, e As EventArgs) Handles btn_close_spotsizepanel.Click
        TabControl1.Visible = False
        grp_spotsize.Visible = False
        TableLayoutPanel1.Visible = True
    End Sub

#End Region

End Class
