''' <summary>
''' Holds state shared across the program's forms, plus helpers for temperature calibration data.
''' Comma-separated records of the form date,time,signal,rest are read from text files, split into
''' parts, plotted into PictureBox bitmaps and appended to a log through the shared FileStream fs.
''' The parsing helpers keep their results in module fields (FirstComma, Next1, PartI to PartIV), so
''' each call overwrites the last, and a caller must read the parts before parsing another line.
''' GetMaxandMinSignal has to run before PlotDataToGraph or drawShape, since both scale every point
''' by maxSignal and minSignal. Other helpers convert between decimal and hex text, sum character
''' codes for a checksum, test replies for STX, ETX and ACK control characters, and list the serial
''' ports.
''' </summary>
Module ModFunction
#Region "Global Variables"

    ''' <summary>
    ''' GetCalibrationStartTimeandDate and GetCalibrationStopTimeandDate fill these from the first
    ''' two comma fields of a record.
    ''' </summary>
    Public GlobalCalibStartTime As String
    Public GlobalCalibStopTime As String
    Public GlobalCalibStartDt As String
    Public GlobalCalibStopDt As String
    Public strLastLine As String
    Public sInputLine As String
    ''' <summary>
    ''' These hold the rest of the line after the first, second and third comma during parsing, and
    ''' every parse routine overwrites them.
    ''' </summary>
    Public Next1 As String, Next2 As String, Next3 As String, Next4 As String
    ''' <summary>
    ''' FillCalibrationDataPointToListView opens this on the file it lists.
    ''' </summary>
    Public srFileReader As System.IO.StreamReader
    ''' <summary>
    ''' GetMaxandMinSignal sets these, and the plot routines map maxSignal to the top edge and
    ''' minSignal to the bottom, dividing by their difference.
    ''' </summary>
    Public maxSignal As Double, minSignal As Double
    Public picHeight1 As Long, picHeight2 As Long
    Public picWidth1 As Long, picWidth2 As Long
    Public picLineCounter As Long
    ''' <summary>
    ''' Inclusive row range that FillTimeWiseDataToAnotherArray copies.
    ''' </summary>
    Public RowPosBeing As Integer, RowPosEnd As Integer
    ''' <summary>
    ''' All three are Integer. LineCount adds to TotLines without clearing it first, so its result
    ''' includes whatever the field held before the call.
    ''' </summary>
    Public TotLines, LinePositionFrom, LinePositionTo As Integer
    ''' <summary>
    ''' SetLabelsAtGrid chooses these time labels: five evenly spaced along the data, plus the last
    ''' record's time.
    ''' </summary>
    Public StTime1 As String, StTime2 As String, StTime3 As String, StTime4 As String, StTime5 As String, StopTime As String
    Public CursorSignal As String, CursorTime As String
    Public LinePosition As Integer
    Public selX1Position As Integer
    Public selX2Position As Integer
    Public CelsiusFahrenheit1 As String, CelsiusFahrenheit2 As String
    Public PyroTemperature1 As String, PyroTemperature2 As String, PyroIntTemp1 As String, PyroIntTemp2 As String
    Public GlobalFirstBright As String, GlobalFirstInternalTemp As String
    Public GlobalSigma1 As String, GlobalMoveingAverage1 As String, GlobalBrightnessDiff1 As String, GlobalBlackBodyDet1 As String
    Public GlobalSigma2 As String, GlobalMoveingAverage2 As String, GlobalBrightnessDiff2 As String, GlobalBlackBodyDet2 As String
    Public GlobalColourFlag1 As Integer, GlobalHolderValue1 As Integer
    Public GlobalColourFlag2 As Integer, GlobalHolderValue2 As Integer
    Public GlobalAnalogMin1 As String, GlobalAnalogMax1 As String, GlobalAnalogMin2 As String, GlobalAnalogMax2 As String
    Public GlobalMinBrightTemp1 As String, GlobalMinBrightTemp2 As String
    Public GlobalResponseTime1 As String, GlobalResponseTime2 As String
    Public GlobalEmissivity1 As String, GlobalEmissivity2 As String
    Public GlobalTotSamplesNumber1 As String, GlobalTotSamplesNumber2 As String
    Public GlobalAverageNumber1 As String, GlobalAverageNumber2 As String
    Public GlobalDelayNumber1 As String, GlobalDelayNumber2 As String
    Public GlobalSWVersion As Double, GlobalSWVersion2 As Double
    Public EmissivitySlopeFilePath As String
    Public EmissivitySlopeFilePathSecDevice As String
    Public FirstBrightTempDevice1 As String, FirstBrightTempDevice2 As String
    Public GlobalstrcmdPickerHolder As String
    Public GlobalClearTime As String
    Public GlobalPickerValue1 As Integer, GlobalPickerValue2 As Integer
    Public GlobalTemperature As String
    Public totstrvalue As String
    Public strLineAddress As String
    Public strReadSensorSrNo As String
    Public strReadSegment0 As String
    Public strPyrometerAddress As String
    Public DataPoints As Integer 'No of data points
    Public FileName As String
    Public DeviceFilePath As String
    Public Minu As Integer
    Public Maxu As Integer
    Public IsMouseDown As Boolean = False
    Public DeviceName1 As String
    Public DeviceName2 As String
    ''' <summary>
    ''' fs must already be open on the log file when WriteDataToFile runs, which wraps fs in a fresh
    ''' StreamWriter on each call and keeps it in fw.
    ''' </summary>
    Public fs As System.IO.FileStream
    Public fw As System.IO.StreamWriter
    Public fs_ErrLog As System.IO.FileStream
    Public fw_ErrLog As System.IO.StreamWriter
    Public fs_Data As System.IO.FileStream
    Public fw_Data As System.IO.StreamWriter
    Public fs_Temperature As System.IO.FileStream
    Public fw_Temperature As System.IO.StreamWriter
    Public LogMin As String, LogMax As String
    Public LogStartDt As String, LogStopDt As String
    Public LogStartTime As String, LogStopTime As String
    Public LogTotalReadings As String
    Public LogCelFer As String
    Public LogMin2 As String, LogMax2 As String
    Public LogStartDt2 As String, LogStopDt2 As String
    Public LogStartTime2 As String, LogStopTime2 As String
    Public LogTotalReadings2 As String
    Public LogCelFer2 As String
    Public ColPutTempCool As ArrayList
    Public DataColTotLines2 As Integer
    Public ZoomArray3DataSecDevice As ArrayList
    ''' <summary>
    ''' CheckRecdString and CheckAcknowledgement set these to the control-character codes on each
    ''' call.
    ''' </summary>
    Public strSTX As Integer, strETX As Integer, strACK As Integer, strNAK As Integer
    ''' <summary>
    ''' FillCalibrationDataPointToListView fills these together, one entry per listed line, and
    ''' drawShape marks the points that match the first eight entries of Signal.
    ''' </summary>
    Public Signal As New ArrayList
    Public SignalTime As New ArrayList
    Public ZoomSignalArrayData As New ArrayList
    Public ZoomDataCollection As New ArrayList
    Public SignalArrayData As New ArrayList
    Public DataCollection As New ArrayList
    Public Zoom1Signal As New ArrayList
    Public Zoom1DataCollection As New ArrayList
    Public Zoom2Signal As New ArrayList
    Public Zoom2DataCollection As New ArrayList
    ''' <summary>
    ''' These are declared as strings but hold the character positions returned by InStr. The first
    ''' parse replaces the "," start values, and the text is converted back to a number where Mid
    ''' uses it.
    ''' </summary>
    Public FirstComma As String = ",", SecondComma As String = ",", ThirdComma As String = ",", FourthComma As String = ","
    ''' <summary>
    ''' These hold the fields of the last line split by AbstractComma, GetSignal, GetTime or
    ''' FillCalibrationDataPointToListView.
    ''' </summary>
    Public PartI As String = "", PartII As String = "", PartIII As String = "", PartIV As String = ""
    Public FullString As String = ""
    ''' <summary>
    ''' Number of horizontal divisions used for the grid spacing in drawShape and the line spacing
    ''' in PlotDataToGraph.
    ''' </summary>
    Public Chunks As Integer = 10


    ''' <summary>
    ''' Upper bounds are inclusive in Visual Basic, so each array has 51 rows and 5 columns.
    ''' </summary>
    Public GridDataArray(50, 4) As String
    Public GridArray(50, 4) As Collection


    Public NumberofDevice As Integer = 1
    Public FileNameSingleColour As String = "AlloyS.txt"
    Public FileNameTwoColour As String = "AlloyT.txt"
    Public FileNameSingleColourSecDevice As String = "AlloySS.txt"
    Public FileNameTwoColourSecDevice As String = "AlloyST.txt"
    Public EmissivitySlopeArray As New ArrayList
    Public EmissivitySlopeArraySecDevice As New ArrayList
    Public X_SignalArray As New ArrayList
    Public Y_TempArray As New ArrayList
    Public RealCoeff As New ArrayList
    Public DeviceFileArray As New ArrayList
    Public DeviceFileName As String = "Device.txt"
    Public TimeCountArray As New ArrayList
    Public Temperature As New ArrayList
    Public Temperature2 As New ArrayList
    Public TemperaryData As New ArrayList
    Public ZoomArray1Data As New ArrayList
    Public ZoomArray1DataSecDevice As New ArrayList
    Public DataCollection2 As New ArrayList
    Public ZoomArray2Data As New ArrayList
    Public ZoomArray2DataSecDevice As New ArrayList
    Public DataCollection3 As New ArrayList
    Public ZoomArray3Data As New ArrayList
    Public DataCollection4 As New ArrayList
    Public TimeCounter As Integer = 1
    Public TimeTemperature As New ArrayList
    Public ColPutTempHot As New ArrayList

#End Region

    ''' <summary>
    ''' Replaces the combo box items with the names returned by SerialPort.GetPortNames, so the list
    ''' ends empty when no ports are found.
    ''' </summary>
    Public Sub AvailableComPorts(ByVal com As System.Windows.Forms.ComboBox)

        Dim str As String
        Dim StringArray() As String
        StringArray = System.IO.Ports.SerialPort.GetPortNames
        com.Items.Clear()
        For Each str In StringArray
            com.Items.Add(str)
        Next
    End Sub
    Public Function ReadLastLineOfFile(ByVal sFileName As String) As String

        Dim sTemp As String
        Dim sAllFile As String
        Dim objFSO As Object
        Dim objFileTxt As Object

        ' The file is read through the late-bound Scripting.FileSystemObject COM object, and mode
        ' 1 opens it for reading.
        objFSO = CreateObject("Scripting.FileSystemObject")
        objFileTxt = objFSO.OpenTextFile(sFileName, 1)

        sAllFile = objFileTxt.ReadAll

        objFileTxt.Close()
        objFileTxt = Nothing
        objFSO = Nothing

        ' Takes the second-to-last piece after splitting on vbNewLine, which is the last line when
        ' the file ends with a line break: "a" & vbNewLine & "b" & vbNewLine splits into "a", "b",
        ' "" and returns "b". A file with no line break at all gives index -1 and raises an error.
        sTemp = Split(sAllFile, vbNewLine)(UBound(Split(sAllFile, vbNewLine)) - 1)
        ReadLastLineOfFile = sTemp

    End Function


    ''' <summary>
    ''' The first item starts both values, so an empty list leaves both at 0.
    ''' </summary>
    Sub GetMaxandMinSignal(ByVal ArrayData As ArrayList)
        maxSignal = 0
        minSignal = 0
        Dim TempMaxSignal As Double
        Dim TempMinSignal As Double
        ' Items are compared late-bound against a Double, so numeric strings work as well as
        ' numbers. For items 3, 7 and 5, the first loop ends with 7 and the second with 3.
        For X = 0 To ArrayData.Count - 1
            If X = 0 Or (ArrayData.Item(X) > maxSignal) Then
                maxSignal = ArrayData.Item(X)
                TempMaxSignal = CStr(maxSignal)
            End If
        Next

        For Y = 0 To ArrayData.Count - 1
            If Y = 0 Or (ArrayData.Item(Y) < minSignal) Then
                minSignal = ArrayData.Item(Y)
                TempMinSignal = CStr(minSignal)
            End If
        Next
        ' The Temp copies hold the same results after passing through CStr, so the final values
        ' equal the loop results.
        maxSignal = TempMaxSignal
        minSignal = TempMinSignal
    End Sub

    ''' <summary>
    ''' Takes the first comma field as the date and the second as the time, so "D,T,S" gives "D" and
    ''' "T". The input needs at least two commas, otherwise Mid is given a negative length and
    ''' raises an error.
    ''' </summary>
    Public Sub GetCalibrationStopTimeandDate(ByVal sInput As String)
        FirstComma = InStr(sInput, ",")
        GlobalCalibStopDt = Mid(sInput, 1, FirstComma - 1)
        Next1 = Mid(sInput, FirstComma + 1, Len(sInput) - FirstComma)
        SecondComma = InStr(Next1, ",")
        GlobalCalibStopTime = Mid(Next1, 1, SecondComma - 1)
    End Sub

    ''' <summary>
    ''' Does the same split as the stop routine on element 0 of the list, so the list must not be
    ''' empty and its first item needs two commas.
    ''' </summary>
    Public Sub GetCalibrationStartTimeandDate(ByVal SignalDataCollectionArray As ArrayList)
        sInputLine = SignalDataCollectionArray(0)
        FirstComma = InStr(sInputLine, ",")
        GlobalCalibStartDt = Mid(sInputLine, 1, FirstComma - 1)
        Next1 = Mid(sInputLine, FirstComma + 1, Len(sInputLine) - FirstComma)
        SecondComma = InStr(Next1, ",")
        GlobalCalibStartTime = Mid(Next1, 1, SecondComma - 1)
    End Sub
    Public Function LineCount(ByVal filepath As String) As String
        ' Counts lines until ReadLine returns Nothing, and the count is returned as text.
        Dim filereader As New System.IO.StreamReader(filepath)
        Dim mystring As String
        Do
            mystring = filereader.ReadLine
            If mystring Is Nothing Then Exit Do
            TotLines += 1
        Loop
        filereader.Close()
        Return TotLines
    End Function

    ''' <summary>
    ''' Draws the vertical scale labels into a new bitmap the size of the PictureBox, from MaxValue
    ''' at the top down to MinValue. With height 200, 10 chunks, MaxValue 100 and MinValue 0, the
    ''' label step is 20 pixels and the value step is 10, so 11 labels read 100, 90 and so on down
    ''' to 0 at y = 0, 20 and so on up to 200. The bitmap goes back to the caller.
    ''' </summary>
    Public Function DisplayVerticalValues(ByVal PB As PictureBox, ByVal HowManyChunks As Single, ByVal MinValue As Double, ByVal MaxValue As Double) As Bitmap
        Dim DrawArea As New Bitmap(PB.Width, PB.Height)
        Dim gr As Graphics = Graphics.FromImage(DrawArea)
        Dim LabelFont As New Font("Verdana", 8, FontStyle.Regular)

        Dim ActualValue As Double
        Dim txtValue As String
        Dim LineSpace As Single

        Dim Height As Integer = PB.Height
        LineSpace = Height / HowManyChunks
        ActualValue = MaxValue

        Dim Difference As Double = MaxValue - MinValue

        For X = 0 To Height Step LineSpace

            ' ModMT500Protocol.InsertDecimals formats the label text.
            txtValue = ModMT500Protocol.InsertDecimals(ActualValue)
            gr.DrawString(txtValue, LabelFont, Brushes.Black, 1, X)
            ActualValue -= ((MaxValue - MinValue) / HowManyChunks)
        Next
        LabelFont.Dispose()
        gr.Dispose()
        Return DrawArea
    End Function

    ''' <summary>
    ''' Pads the fraction of a number to four digits: "12.5" gives "12.5000", "12.34" gives
    ''' "12.3400" and "12" gives "12.0000".
    ''' </summary>
    Public Function InsertDecimalPoints(ByVal input As String)
        Dim intPos As Integer
        Dim dblValue As Double
        Dim digits As String = ""
        Dim deci As String = ""
        Dim val As String = ""
        dblValue = CStr(input)
        ' InStr on the Double searches its text form, so the decimal point is looked for in the
        ' converted number.
        intPos = InStr(dblValue, ".")
        If intPos = 0 Then
            val = CStr(CInt(dblValue))
        Else
            val = Mid(dblValue, 1, intPos - 1)
        End If
        ' When there is no point, intPos is 0 and this takes the whole number text, which the
        ' first branch below uses as the integer part.
        deci = Mid(dblValue, intPos + 1, Len(dblValue) - intPos)

        If intPos = 0 Then
            val = deci + ".0000"
        ElseIf Len(deci) = 1 Then
            deci = deci + "000"
            val = val + "." + deci
        ElseIf Len(deci) = 2 Then
            deci = deci + "00"
            val = val + "." + deci
        ElseIf Len(deci) = "3" Then
            deci = deci + "0"
            val = val + "." + deci
        End If

        digits = val
        Return digits
    End Function

    ''' <summary>
    ''' Draws Signals as a red polyline into a new bitmap and shows it in PB. Each value s maps to y
    ''' = (maxSignal - s) / (maxSignal - minSignal) * height, so maxSignal lands on the top edge and
    ''' minSignal on the bottom. With max 100, min 0 and height 200, a signal of 75 lands at y 50.
    ''' </summary>
    Sub PlotDataToGraph(ByVal Signals As ArrayList, ByVal PB As PictureBox)
        Dim DrawArea As New Bitmap(PB.Width, PB.Height)
        Dim gr As Graphics
        Dim myPen3 As Pen = New Pen(Color.Blue, 1)
        Dim LineSpace As Single

        Dim Count As Long

        Dim LeftHand, RightHand As Single
        Dim TopCurr, BottomCurr As Single
        Dim TopPrev, BottomPrev As Single

        Dim width As Integer = PB.Width

        Dim Height As Integer = PB.Height
        LineSpace = Height / Chunks
        gr = Graphics.FromImage(DrawArea)

        Count = Signals.Count
        If Count > 0 Then

            LeftHand = 0
            RightHand = 0
            TopCurr = 0
            BottomCurr = PB.Height
            ' This is only a starting value: the first pass copies it into BottomCurr but draws
            ' nothing, so it never reaches the image.
            Dim BottomPre As Single = -(BottomCurr = ((maxSignal - 1) / (maxSignal - minSignal) * PB.Height))
            Dim myPen5 As Pen = New Pen(Color.Red, 1)
            Dim k As Integer

            ' Count always equals Signals.Count here, so this condition stays true; the only exit
            ' is k reaching Count. Each pass works out the next end point, then from the second
            ' pass on draws the segment to it from the previous one.
            Do While Count >= Signals.Count
                ' An error in a pass, such as an item that is not a number, is skipped, and k
                ' still advances to the next item.
                On Error Resume Next
                myPen3.DashStyle = Drawing2D.DashStyle.Solid

                BottomCurr = BottomPre
                BottomPre = Signals(k)
                BottomPre = ((maxSignal - BottomPre) / (maxSignal - minSignal)) * PB.Height
                LeftHand = RightHand
                ' The x step is width / Count, so the last point meets the right edge. Width 300
                ' with 3 points gives x = 100, 200 and 300, with segments from 100 to 200 and from
                ' 200 to 300.
                RightHand = RightHand + (width / Count)
                If k > 0 Then gr.DrawLine(myPen5, LeftHand, BottomCurr, RightHand, BottomPre)
                k += 1
                If k = Count Then
                    Exit Do
                End If
            Loop

            ' An empty list leaves PB.Image as it was.
            PB.Image = DrawArea
        End If
        gr.Dispose()
        gr = Nothing
    End Sub

    ''' <summary>
    ''' Splits "A,B,C,D" into PartI "A", PartII "B", PartIII "C," with a comma added back, and
    ''' PartIV "D", then returns "B", the time field.
    ''' </summary>
    Public Function AbstractComma(ByVal Input As String)
        ' With errors skipped, a line with fewer than three commas raises nothing. Parts whose Mid
        ' call failed keep the values from the previous parse, and so can the return value.
        On Error Resume Next
        sInputLine = Input
        FirstComma = InStr(sInputLine, ",")
        PartI = Mid(sInputLine, 1, FirstComma - 1)
        Next1 = Mid(sInputLine, FirstComma + 1, Len(sInputLine) - FirstComma)
        SecondComma = InStr(Next1, ",")
        PartII = Mid(Next1, 1, SecondComma - 1)
        Dim strRetTime = PartII
        Next2 = Mid(Next1, SecondComma + 1, Len(Next1) - SecondComma)
        ThirdComma = InStr(Next2, ",")
        PartIII = Mid(Next2, 1, ThirdComma - 1)
        PartIII += ","
        Next3 = Mid(Next2, ThirdComma + 1, Len(Next2) - ThirdComma)
        PartIV = Next3
        Return strRetTime
    End Function
    Sub SetLabelsAtGrid(ByVal ArrayDataCollection As ArrayList, ByVal pb As PictureBox)
        ' The labels are cleared first because the loop below finds the next label to fill by
        ' testing each one's length.
        StTime1 = ""
        StTime2 = ""
        StTime3 = ""
        StTime4 = ""
        StTime5 = ""
        ' With errors skipped, a list too short for an index leaves that label empty.
        On Error Resume Next
        Dim pbWidth As Long
        Dim TotPbWidth As Long
        Dim TotCount As Long
        Dim Count As Long
        ' Each label step is a fifth of the picture width in pixels, and TotCount holds that step
        ' only until it is reloaded with the item count.
        TotCount = pb.Width / 5
        pbWidth = TotCount
        TotPbWidth = pbWidth
        TotCount = ArrayDataCollection.Count
        ' Each index is a Double, which is converted to an integer to index the ArrayList.
        For i = 1 To 5
            If i = 1 Then
                'setting start time
                StTime1 = (AbstractComma(ArrayDataCollection(0)))
            ElseIf Len(StTime2) = 0 Then
                'counting point
                'Setting Time for label2 according to point value
                StTime2 = (AbstractComma(ArrayDataCollection(pbWidth / (pb.Width / TotCount))))
            ElseIf Len(StTime3) = 0 Then
                'counting point
                StTime3 = (AbstractComma(ArrayDataCollection(pbWidth / (pb.Width / TotCount))))
            ElseIf Len(StTime4) = 0 Then
                'counting point
                StTime4 = (AbstractComma(ArrayDataCollection(pbWidth / (pb.Width / TotCount))))
            ElseIf Len(StTime5) = 0 Then
                'counting point
                StTime5 = (AbstractComma(ArrayDataCollection(pbWidth / (pb.Width / TotCount))))
            End If
            ' pbWidth only starts growing once StTime2 is set, and pixel p maps to item p * count
            ' / width. So for width 500 and 1000 items, StTime1 comes from item 0 and StTime2 to
            ' StTime5 from items 200, 400, 600 and 800.
            If Len(StTime2) > 0 Then
                pbWidth = pbWidth + TotPbWidth
            End If
        Next
        StopTime = (AbstractComma(ArrayDataCollection(TotCount - 1)))
        ' When the last item is an empty string, the stop time comes from the item before it.
        If ArrayDataCollection(TotCount - 1) = vbNullString Then
            StopTime = (AbstractComma(ArrayDataCollection(TotCount - 2)))
        End If
    End Sub
    Public Sub FillCalibrationDataPointToListView(ByVal FPath As String, ByVal lstView As ListView)
        ' The first line is read before the loop and never parsed, so it acts as a header.
        srFileReader = System.IO.File.OpenText(FPath)
        sInputLine = srFileReader.ReadLine
        Dim sno As Integer = 1
        Do While sInputLine IsNot Nothing
            ' Reading at the top of the loop means the end of the file shows up here as Nothing.
            ' Len(Nothing) is 0, so that pass adds no row and the loop then ends.
            sInputLine = srFileReader.ReadLine

            If Len(sInputLine) > 0 Then
                FirstComma = InStr(sInputLine, ",")
                PartI = Mid(sInputLine, 1, FirstComma - 1)
                Next1 = Mid(sInputLine, FirstComma + 1, Len(sInputLine) - FirstComma)
                SecondComma = InStr(Next1, ",")
                PartII = Mid(Next1, 1, SecondComma - 1)
                Next2 = Mid(Next1, SecondComma + 1, Len(Next1) - SecondComma)


                ' The line needs three commas. Without the third, Mid gets a negative length and
                ' raises an error, which this routine does not catch.
                ThirdComma = InStr(Next2, ",")
                PartIII = Mid(Next2, 1, ThirdComma - 1)

                Dim itmp As ListViewItem
                ' Row layout: serial number, three empty columns, then the signal and the time.
                ' Signal and SignalTime are added to without being cleared, so a second call
                ' appends to the first call's points.
                itmp = lstView.Items.Add(sno)
                itmp.SubItems.Add("")
                itmp.SubItems.Add("")
                itmp.SubItems.Add("")
                itmp.SubItems.Add(PartIII)
                itmp.SubItems.Add(PartII)
                Signal.Add(PartIII)
                SignalTime.Add(PartII)
                sno = sno + 1
            End If

        Loop

    End Sub
    ''' <summary>
    ''' Does the same split as AbstractComma but returns the third field with a comma added, so
    ''' "D,T,123,X" gives "123,". There is no error handler, so a line with fewer than three commas
    ''' raises an error.
    ''' </summary>
    Public Function GetSignal(ByVal input As String)
        sInputLine = input
        FirstComma = InStr(sInputLine, ",")
        PartI = Mid(sInputLine, 1, FirstComma - 1)
        Next1 = Mid(sInputLine, FirstComma + 1, Len(sInputLine) - FirstComma)
        SecondComma = InStr(Next1, ",")
        PartII = Mid(Next1, 1, SecondComma - 1)
        Next2 = Mid(Next1, SecondComma + 1, Len(Next1) - SecondComma)
        ThirdComma = InStr(Next2, ",")
        PartIII = Mid(Next2, 1, ThirdComma - 1)
        PartIII += ","
        Next3 = Mid(Next2, ThirdComma + 1, Len(Next2) - ThirdComma)
        PartIV = Next3
        Return PartIII
    End Function
    ''' <summary>
    ''' Does the same split but returns the second field, so "D,T,123,X" gives "T".
    ''' </summary>
    Public Function GetTime(ByVal input As String)
        sInputLine = input
        FirstComma = InStr(sInputLine, ",")
        PartI = Mid(sInputLine, 1, FirstComma - 1)
        Next1 = Mid(sInputLine, FirstComma + 1, Len(sInputLine) - FirstComma)
        SecondComma = InStr(Next1, ",")
        PartII = Mid(Next1, 1, SecondComma - 1)
        Next2 = Mid(Next1, SecondComma + 1, Len(Next1) - SecondComma)


        ThirdComma = InStr(Next2, ",")

        PartIII = Mid(Next2, 1, ThirdComma - 1)
        PartIII += ","

        Next3 = Mid(Next2, ThirdComma + 1, Len(Next2) - ThirdComma)

        PartIV = Next3
        Return PartII
    End Function
    ''' <summary>
    ''' Draws into the Graphics g passed in: for shapeType 1 a dashed grid, then for any shapeType a
    ''' marker on points matching the calibration signals in Signal.
    ''' </summary>
    Public Sub drawShape(ByVal shapeType As Integer, ByRef g As Graphics, ByVal pb As PictureBox, ByVal Signals As ArrayList)
        Dim DrawArea As New Bitmap(pb.Width, pb.Height)
        Dim Graph As Graphics
        Dim myPen3 As Pen = New Pen(Color.Blue, 1)
        Dim myPen1 As New Pen(Color.LightSteelBlue, 1)
        Dim LineSpace As Single

        Dim Count As Long
        Dim Height As Integer = pb.Height
        LineSpace = Height / Chunks
        Dim leftHand As Single, rightHand As Single
        Dim TopCurr, BottomCurr As Single
        Dim TopPrev, BottomPrev As Single

        Dim arr(3) As Single
        arr(0) = 10
        arr(1) = 3
        arr(2) = 5
        arr(3) = 3

        ' Dash lengths 10, 3, 5, 3 are measured in pen widths, giving a long dash, a gap, a short
        ' dash and a gap.
        myPen1.DashPattern = arr
        myPen1.DashStyle = Drawing2D.DashStyle.Custom

        Select Case shapeType
            Case 1
                picHeight2 = pb.Height
                picWidth2 = pb.Width - pb.Width / 5
                ' Vertical grid lines fall at 4/5, 3/5, 2/5 and 1/5 of the width. The first
                ' position is drawn twice because j = 1 sets the same position again, so width 500
                ' gives 400, 400, 300, 200 and 100.
                For j = 1 To 5
                    g.DrawLine(myPen1, picWidth2, 0, picWidth2, picHeight2)
                    picWidth2 = pb.Width - (pb.Width / 5) * j
                Next
                Dim LeftHand2, RightHand2, TopCurr2, BottomCurr2 As Single
                Dim TopPrev2, BottomPrev2 As Single
                Dim Width1 As Integer
                Width1 = pb.Height
                Dim LineSpace2 As Single

                LineSpace2 = Width1 / Chunks
                ' Horizontal lines are spaced height / Chunks apart, starting one step down, so
                ' height 200 with 10 chunks gives lines at y = 20 through 200.
                For Y = LineSpace2 To Width1 Step LineSpace2
                    g.DrawLine(myPen1, 0, Y, pb.Width, Y)

                Next

            ' Other shape types draw no grid.
            Case 2


            Case 3


            Case 4


            Case 5


            Case 6

        End Select
        Dim Width As Integer
        Width = pb.Width
        Dim Height1 As Integer
        Height1 = pb.Height
        LineSpace = Height1 / Chunks

        If Signals.Count > 0 Then

            Count = Signals.Count
            If Count > 0 Then
                leftHand = 0
                rightHand = 0
                TopCurr = 0
                BottomCurr = pb.Height
                ' This is only a starting value, and the markers below do not use it.
                Dim BottomPre As Single = -(BottomCurr = ((maxSignal - 1) / (maxSignal - minSignal) * pb.Height))
                Dim myPen5 As Pen = New Pen(Color.Blue, 3)
                Dim k As Integer
                ''Adding For Legend Changes
                Dim iCh1 As Integer = 0
                Dim iCh2 As Integer = 0
                Dim iCh3 As Integer = 0
                Dim iCh4 As Integer = 0
                Dim iCh5 As Integer = 0
                Dim iCh6 As Integer = 0
                Dim iCh7 As Integer = 0
                Dim iCh8 As Integer = 0
                Dim iCh9 As Integer = 0

                Do While Count >= Signals.Count
                    ' Errors in a pass, such as Signal holding fewer than eight entries, are
                    ' skipped.
                    On Error Resume Next
                    myPen3.DashStyle = Drawing2D.DashStyle.Solid
                    ''Added for Legend Changes
                    Dim markLeft As Single = rightHand + (Width / Count)
                    Dim markBottom As Single = ((maxSignal - Signals(k)) / (maxSignal - minSignal)) * pb.Height
                    ' Each of the first eight entries of Signal gets one 4 by 4 circle at the
                    ' first point that equals it, and later matches only raise its counter.
                    If Signals(k) = Signal(0) Then
                        If iCh1 = 0 Then
                            g.DrawEllipse(myPen5, markLeft, markBottom, 4, 4)
                        End If
                        iCh1 = iCh1 + 1
                    End If
                    If Signals(k) = Signal(1) Then
                        If iCh2 = 0 Then
                            g.DrawEllipse(myPen5, markLeft, markBottom, 4, 4)
                        End If
                        iCh2 = iCh2 + 1
                    End If

                    If Signals(k) = Signal(2) Then
                        If iCh3 = 0 Then
                            g.DrawEllipse(myPen5, markLeft, markBottom, 4, 4)
                        End If
                        iCh3 = iCh3 + 1
                    End If

                    If Signals(k) = Signal(3) Then
                        If iCh4 = 0 Then
                            g.DrawEllipse(myPen5, markLeft, markBottom, 4, 4)
                        End If
                        iCh4 = iCh4 + 1
                    End If

                    If Signals(k) = Signal(4) Then
                        If iCh5 = 0 Then
                            g.DrawEllipse(myPen5, markLeft, markBottom, 4, 4)
                        End If
                        iCh5 = iCh5 + 1
                    End If

                    If Signals(k) = Signal(5) Then
                        If iCh6 = 0 Then
                            g.DrawEllipse(myPen5, markLeft, markBottom, 4, 4)
                        End If
                        iCh6 = iCh6 + 1
                    End If

                    If Signals(k) = Signal(6) Then
                        If iCh7 = 0 Then
                            g.DrawEllipse(myPen5, markLeft, markBottom, 4, 4)
                        End If
                        iCh7 = iCh7 + 1
                    End If

                    If Signals(k) = Signal(7) Then
                        If iCh8 = 0 Then
                            g.DrawEllipse(myPen5, markLeft, markBottom, 4, 4)
                        End If
                        iCh8 = iCh8 + 1
                    End If

                    BottomCurr = BottomPre
                    BottomPre = Signals(k)
                    BottomPre = ((maxSignal - BottomPre) / (maxSignal - minSignal)) * pb.Height
                    leftHand = rightHand
                    rightHand = rightHand + (Width / Count)
                    k += 1
                    If k = Count Then
                        Exit Do
                    End If
                Loop

            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears both target lists, then copies the rows from RowPosBeing to RowPosEnd, inclusive,
    ''' from each source list, keeping the two pairs aligned by index.
    ''' </summary>
    Public Sub FillTimeWiseDataToAnotherArray(ByVal LinePosFrom As Integer, ByVal LinePosTo As Integer, ByVal OldArray As ArrayList, ByVal OldArrayDataColl As ArrayList, ByVal NewArray As ArrayList, ByVal NewArrayDataColl As ArrayList)
        ' Indexes past the end of a source list raise errors that are skipped, so the targets get
        ' only the rows that exist.
        On Error Resume Next
        NewArray.Clear()
        NewArrayDataColl.Clear()


        For x As Integer = RowPosBeing To RowPosEnd
            NewArray.Add(OldArray.Item(x))
            NewArrayDataColl.Add(OldArrayDataColl.Item(x))
        Next
    End Sub
    ''' <summary>
    ''' Waits by counting from 0 to num in an empty loop, so the delay depends on machine speed
    ''' rather than on a unit of time.
    ''' </summary>
    Public Sub Delay(ByVal num As Double)
        Dim i, n As Double
        For i = 0 To num Step 1     'insertion of dealy
        Next
    End Sub

    Public Function FormOpen(ByRef thisForm As Form) As Boolean
        ' Reports only whether the form is visible.
        Return thisForm.Visible
    End Function
    Public Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal process As IntPtr, ByVal minimumWorkingSetSize As Integer, ByVal maximumWorkingSetSize As Integer) As Integer
    ''' <summary>
    ''' Runs a full garbage collection and waits for finalizers, then on NT-based Windows asks the
    ''' system to trim the process working set. Passing -1 for both sizes requests as much trimming
    ''' as possible.
    ''' </summary>
    Public Sub FlushMemory()

        Dim MyProcess As Process

        '   Fetch the current process
        MyProcess = System.Diagnostics.Process.GetCurrentProcess()

        '   Empty my work set
        GC.Collect()
        GC.WaitForPendingFinalizers()

        If System.Environment.OSVersion.Platform = PlatformID.Win32NT Then

            '   Adjust the working set size
            SetProcessWorkingSetSize(MyProcess.Handle, -1, -1)
        End If
    End Sub

    ''' <summary>
    ''' Computes value * 1.8 + 32 and rounds to an Integer, so 100 gives 212 and 1 gives 34 from
    ''' 33.8.
    ''' </summary>
    Public Function ConvertFahrenheitToCelsius(ByVal value As Integer) As Integer
        Dim CelValue As Integer
        CelValue = (value * 1.8) + 32
        Return CelValue
    End Function
    ''' <summary>
    ''' Computes (value - 32) / 1.8, rounded to Integer; for example, 50 gives 10.
    ''' </summary>
    Public Function ConvertCelsiusToFahrenheit(ByVal value As Integer) As Integer
        Dim FerValue As Integer
        FerValue = (value - 32) / 1.8
        Return FerValue
    End Function
    ''' <summary>
    ''' Builds hex text by repeated division by 16, collecting remainders least significant first
    ''' and then reading them backwards. For 300: 300 / 16 cut to 18 leaves remainder 12 ("C"), 18 /
    ''' 16 cut to 1 leaves 2, and 1 / 16 cut to 0 leaves 1, giving "12C". An input of 0 gives "0".
    ''' </summary>
    Public Function ConvertDecimalToHexadecimal(ByVal Value As Double) As String
        Dim HexArrayCollect() As String
        Dim HexRetString As String
        Dim Index As Integer
        Dim TempDec As Double
        TempDec = Value
        Dim TempRem As Integer
        Dim TempQuotient, TempQuotient2, tmp As Double
        Dim s As String
        Do
            TempQuotient = TempDec / 16
            ' The quotient is cut at the decimal point, which is looked for in invariant-culture
            ' text so that "." is the separator.
            TempRem = InStr(TempQuotient.ToString(System.Globalization.CultureInfo.InvariantCulture), ".")
            If TempRem > 0 Then TempQuotient = Fix(TempQuotient)
            ' TempRem is reused here for the remainder after holding the position of the point.
            TempRem = TempDec Mod 16
            ' The array grows by one element per digit.
            ReDim Preserve HexArrayCollect(Index)
            HexArrayCollect(Index) = NoToHex(TempRem)
            Index = Index + 1
            TempDec = TempQuotient
        Loop While (TempQuotient > 0)
        Index = UBound(HexArrayCollect)
        Do While Index >= 0
            s = s & HexArrayCollect(Index)
            Index = Index - 1
        Loop
        HexRetString = s
        TempDec = 0
        TempQuotient = 0
        TempQuotient2 = 0
        TempRem = 0
        Index = 0
        s = vbNullString
        Return HexRetString
    End Function
    ''' <summary>
    ''' Values 0 to 9 come back as their digit text, and a value outside 0 to 15 matches no case and
    ''' returns Nothing.
    ''' </summary>
    Function NoToHex(ByVal i As Integer) As String

        '   Basic function to conver
        '   a number ( 0-15 ) into
        '   a Hex digit

        Select Case i

            Case 0 To 9

                NoToHex = i

            Case 10 : NoToHex = "A"

            Case 11 : NoToHex = "B"

            Case 12 : NoToHex = "C"

            Case 13 : NoToHex = "D"

            Case 14 : NoToHex = "E"

            Case 15 : NoToHex = "F"

        End Select

    End Function
    ''' <summary>
    ''' Any character that is not a hex digit matches no case and returns 0.
    ''' </summary>
    Function HexToNo(ByVal i As String) As Integer

        '   Basic function to conver
        '   a Hex digit into a number
        '   from 0 to 15

        Select Case i

            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"

                HexToNo = i

            Case "A", "a" : HexToNo = 10

            Case "B", "b" : HexToNo = 11

            Case "C", "c" : HexToNo = 12

            Case "D", "d" : HexToNo = 13

            Case "E", "e" : HexToNo = 14

            Case "F", "f" : HexToNo = 15

        End Select

    End Function
    ''' <summary>
    ''' Adds each digit times 16 to the power of its place, starting from the rightmost character,
    ''' so "12C" gives 12 + 2 * 16 + 1 * 256 = 300, returned as text. Characters that are not hex
    ''' digits count as 0.
    ''' </summary>
    Public Function ConvertHexadecimalToDecimal(ByVal BinVal As String) As String

        Dim DecVal As Double
        Dim PowerOfToNow As Double
        Dim tmp As Double
        Dim sRet As String
        Dim i, StrLength As Integer
        StrLength = Len(BinVal)

        For i = 0 To StrLength - 1


            tmp = HexToNo(Mid(BinVal, StrLength - i, 1))


            DecVal = DecVal + (tmp * (16 ^ i))

        Next

        sRet = DecVal

        DecVal = 0
        tmp = 0
        i = 0
        StrLength = 0

        Return sRet

    End Function
    ''' <summary>
    ''' For each character of the trimmed input, takes the hex text of its code and adds its
    ''' CheckSum value to the module field totstrvalue. For "AB", the codes 65 and 66 give 131, and
    ''' the result is passed on through totstrvalue.
    ''' </summary>
    Public Function HexString(ByVal EvalString) As String
        'for calclating HexString for TFT
        Dim tmpstr As String
        Dim i As Integer
        Dim lenstr As Integer
        Dim Hexvalue As String

        tmpstr = ""

        ' totstrvalue is a String, so each + converts it to a number, adds, and stores the sum
        ' back as text.
        totstrvalue = 0
        Hexvalue = 0
        EvalString = Trim(EvalString)
        lenstr = Len(EvalString)

        For i = 1 To lenstr

            ' Character codes 16 to 255 give two hex digits, which CheckSum turns back into the
            ' code.
            Hexvalue = Hex(Asc(Mid(EvalString, i, 1)))

            tmpstr = tmpstr & " " & (Hex(Asc(Mid(EvalString, i, 1))))

            totstrvalue = totstrvalue + CheckSum(Hexvalue)

        Next

        lenstr = 0
        i = 0
        tmpstr = vbNullString
        Hexvalue = vbNullString

    End Function
    ''' <summary>
    ''' Returns the same sum as HexString, as text from the local Integer total, so "AB" gives
    ''' "131".
    ''' </summary>
    Public Function CalculateHexString(ByVal EvalString) As String

        Dim tmpstr As String
        Dim i As Integer
        Dim lenstr As Integer
        Dim Hexvalue As String
        Dim CheckSumvalue As Integer

        tmpstr = ""
        CheckSumvalue = 0
        Hexvalue = 0
        EvalString = Trim(EvalString)
        lenstr = Len(EvalString)

        For i = 1 To lenstr

            Hexvalue = Hex(Asc(Mid(EvalString, i, 1)))

            tmpstr = tmpstr & " " & (Hex(Asc(Mid(EvalString, i, 1))))

            CheckSumvalue = CheckSumvalue + CheckSum(Hexvalue)

        Next

        CalculateHexString = CheckSumvalue

        lenstr = 0
        i = 0
        tmpstr = vbNullString
        Hexvalue = vbNullString
    End Function

    ''' <summary>
    ''' Converts two hex digits to their value, the first digit times 16 plus the second, so "4F"
    ''' gives 4 * 16 + 15 = 79. Letters are accepted in either case.
    ''' </summary>
    Public Function CheckSum(ByVal strChkSum As Object) As Long
        Dim FirstChar As String
        Dim SecondChar As String
        Dim I24, I70 As Integer
        Dim FinalResult As Long

        FirstChar = Mid(strChkSum, 1, 1)
        Select Case FirstChar
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                ' FirstChar and SecondChar are strings, so each digit value is stored as text and
                ' converted back to a number when assigned to I24 and I70.
                FirstChar = CInt(FirstChar)
            Case "A", "a"
                FirstChar = 10
            Case "B", "b"
                FirstChar = 11
            Case "C", "c"
                FirstChar = 12
            Case "D", "d"
                FirstChar = 13
            Case "E", "e"
                FirstChar = 14
            Case "F", "f"
                FirstChar = 15
        End Select
        SecondChar = Mid(strChkSum, 2, 1)
        Select Case SecondChar
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                SecondChar = CInt(SecondChar)
            Case "A", "a"
                SecondChar = 10
            Case "B", "b"
                SecondChar = 11
            Case "C", "c"
                SecondChar = 12
            Case "D", "d"
                SecondChar = 13
            Case "E", "e"
                SecondChar = 14
            Case "F", "f"
                SecondChar = 15
        End Select
        I24 = FirstChar
        I70 = SecondChar
        FinalResult = I70 * 1 + I24 * 16
        Return FinalResult
    End Function


    ''' <summary>
    ''' STX as the first character returns True when ETX is third from the end. A reply starting with
    ''' Chr(strNAK) leaves the result unset, so it returns Nothing. Anything else returns False.
    ''' </summary>
    Public Function CheckRecdString(ByVal strRecdStr As Object) As String
        '   Check for start and end characters
        '   Check STX, ETX & ACK, NAK   
        '   STX -> start of TEXT
        '   ETX -> End of Text
        '   ACK -> Acknowlegement
        '   NAK -> No Acknowlegement
        strSTX = 2
        strETX = 3
        strACK = 6
        strNAK = 15
        ' Len - 2 picks the third character from the end, so a frame of STX, "x", ETX, "a", "b"
        ' has ETX at position 3 of 5 and passes.
        If Mid(strRecdStr, 1, 1) = Chr(strSTX) Then
            '   Then Must be a data transfer
            CheckRecdString = (Mid(strRecdStr, Len(strRecdStr) - 2, 1) = Chr(strETX))
        ElseIf Mid(strRecdStr, 1, 1) = Chr(strNAK) Then
            '   THIS IS A BAD LOT
        Else
            CheckRecdString = False
        End If
    End Function
    ''' <summary>
    ''' Returns True only when the first character is Chr(strACK), code 6, and an empty reply gives
    ''' False.
    ''' </summary>
    Function CheckAcknowledgement(ByVal strRecdStr As String) As Boolean
        '   Check for start and end characters
        '   Check STX, ETX & ACK, NAK 
        strSTX = 2
        strETX = 3
        strACK = 6
        strNAK = 15

        If Mid(strRecdStr, 1, 1) = Chr(strACK) Then
            CheckAcknowledgement = True
        Else
            CheckAcknowledgement = False
        End If
    End Function

    ''' <summary>
    ''' Appends one comma-separated line to the log stream fs when FileName is set, and does nothing
    ''' otherwise.
    ''' </summary>
    Public Sub WriteDataToFile()
        '   Just Write the data to 
        '   specified location
        If Len(FileName) > 0 Then

            ' A new StreamWriter wraps fs on every call, and seeking to the end makes each line
            ' land after the earlier ones.
            fw = New System.IO.StreamWriter(fs)
            fw.BaseStream.Seek(0, System.IO.SeekOrigin.End)

            ' Values of one to three characters are zero-padded to four, so "85" becomes "0085",
            ' while empty and longer values are left alone. The padded text is written back to the
            ' module fields, so a later call finds them already at four characters.
            If Len(GlobalAnalogMin1) = 3 Then
                GlobalAnalogMin1 = ("0" + GlobalAnalogMin1)
            ElseIf Len(GlobalAnalogMin1) = 2 Then
                GlobalAnalogMin1 = ("00" + GlobalAnalogMin1)
            ElseIf Len(GlobalAnalogMin1) = 1 Then
                GlobalAnalogMin1 = ("000" + GlobalAnalogMin1)
            End If

            If Len(GlobalAnalogMin2) = 3 Then
                GlobalAnalogMin2 = ("0" + GlobalAnalogMin2)
            ElseIf Len(GlobalAnalogMin2) = 2 Then
                GlobalAnalogMin2 = ("00" + GlobalAnalogMin2)
            ElseIf Len(GlobalAnalogMin2) = 1 Then
                GlobalAnalogMin2 = ("000" + GlobalAnalogMin2)
            End If

            If Len(PyroIntTemp1) > 0 Then
                If Len(PyroIntTemp1) = 3 Then
                    PyroIntTemp1 = ("0" + PyroIntTemp1)
                ElseIf Len(PyroIntTemp1) = 2 Then
                    PyroIntTemp1 = ("00" + PyroIntTemp1)
                ElseIf Len(PyroIntTemp1) = 1 Then
                    PyroIntTemp1 = ("000" + PyroIntTemp1)
                End If
            End If

            If Len(PyroIntTemp2) > 0 Then
                If Len(PyroIntTemp2) = 3 Then
                    PyroIntTemp2 = ("0" + PyroIntTemp2)
                ElseIf Len(PyroIntTemp2) = 2 Then
                    PyroIntTemp2 = ("00" + PyroIntTemp2)
                ElseIf Len(PyroIntTemp2) = 1 Then
                    PyroIntTemp2 = ("000" + PyroIntTemp2)
                End If
            End If

            If Len(FirstBrightTempDevice1) = 3 Then
                FirstBrightTempDevice1 = ("0" + FirstBrightTempDevice1)
            ElseIf Len(FirstBrightTempDevice1) = 2 Then
                FirstBrightTempDevice1 = ("00" + FirstBrightTempDevice1)
            ElseIf Len(FirstBrightTempDevice1) = 1 Then
                FirstBrightTempDevice1 = ("000" + FirstBrightTempDevice1)
            End If

            If Len(FirstBrightTempDevice2) = 3 Then
                FirstBrightTempDevice2 = ("0" + FirstBrightTempDevice2)
            ElseIf Len(FirstBrightTempDevice2) = 2 Then
                FirstBrightTempDevice2 = ("00" + FirstBrightTempDevice2)
            ElseIf Len(FirstBrightTempDevice2) = 1 Then
                FirstBrightTempDevice2 = ("000" + FirstBrightTempDevice2)
            End If

            If Len(PyroTemperature1) = 3 Then
                PyroTemperature1 = ("0" + PyroTemperature1)
            ElseIf Len(PyroTemperature1) = 2 Then
                PyroTemperature1 = ("00" + PyroTemperature1)
            ElseIf Len(PyroTemperature1) = 1 Then
                PyroTemperature1 = ("000" + PyroTemperature1)
            End If

            If Len(PyroTemperature2) = 3 Then
                PyroTemperature2 = ("0" + PyroTemperature2)
            ElseIf Len(PyroTemperature2) = 2 Then
                PyroTemperature2 = ("00" + PyroTemperature2)
            ElseIf Len(PyroTemperature2) = 1 Then
                PyroTemperature2 = ("000" + PyroTemperature2)
            End If

            ' With both device addresses set, one line carries both devices: date, time,
            ' temperatures 1 and 2 with °C, first brightness values 1 and 2, then internal
            ' temperatures 1 and 2.
            If Len(PyroAdd1) > 0 And Len(PyroAdd2) > 0 Then ' First Both devices Active
                ' Val("Outr1") is 0, so a reading of "Outr1" fails these tests and falls to the
                ' branches below. There, that device's GlobalAnalogMin value takes the place of
                ' both its temperature and its brightness value. A reading that is neither above 0
                ' nor "Outr1" writes no line.
                If Val(PyroTemperature1) > 0 And Val(PyroTemperature2) > 0 Then
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), vbLongTime) & "," & PyroTemperature1 & "°C," & PyroTemperature2 & "°C," & FirstBrightTempDevice1 & "," & FirstBrightTempDevice2 & "," & PyroIntTemp1 & "," & PyroIntTemp2)
                    ' Flush pushes the line through to fs at once.
                    fw.Flush()
                ElseIf PyroTemperature1 = "Outr1" And Val(PyroTemperature2) > 0 Then
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), vbLongTime) & "," & GlobalAnalogMin1 & "°C," & PyroTemperature2 & "°C," & GlobalAnalogMin1 & "," & FirstBrightTempDevice2 & "," & PyroIntTemp1 & "," & PyroIntTemp2)
                    fw.Flush()
                ElseIf Val(PyroTemperature1) > 0 And PyroTemperature2 = "Outr1" Then
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), vbLongTime) & "," & PyroTemperature1 & "°C," & GlobalAnalogMin2 & "°C," & FirstBrightTempDevice1 & "," & GlobalAnalogMin2 & "," & PyroIntTemp1 & "," & PyroIntTemp2)
                    fw.Flush()
                ElseIf PyroTemperature1 = "Outr1" And PyroTemperature2 = "Outr1" Then
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), vbLongTime) & "," & GlobalAnalogMin1 & "°C," & GlobalAnalogMin2 & "°C," & GlobalAnalogMin1 & "," & GlobalAnalogMin2 & "," & PyroIntTemp1 & "," & PyroIntTemp2)
                    fw.Flush()
                End If
            ElseIf PyroAdd1 = "01" Then
                If PyroTemperature1 = "Outr1" Then
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), vbLongTime) & "," & GlobalAnalogMin1 & "°C," & GlobalAnalogMin1 & "," & PyroIntTemp1)
                    fw.Flush()
                Else
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), vbLongTime) & "," & PyroTemperature1 & "°C," & FirstBrightTempDevice1 & "," & PyroIntTemp1)
                    fw.Flush()
                End If
            ElseIf PyroAdd2 = "02" Then
                If PyroTemperature2 = "Outr1" Then
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), vbLongTime) & "," & GlobalAnalogMin2 & "°C," & GlobalAnalogMin2 & "," & PyroIntTemp2)
                    fw.Flush()
                Else
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), vbLongTime) & "," & PyroTemperature2 & "°C," & FirstBrightTempDevice2 & "," & PyroIntTemp2)
                    fw.Flush()
                End If
            End If
        End If
    End Sub

End Module
