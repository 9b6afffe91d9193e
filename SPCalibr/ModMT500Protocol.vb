''' <summary>
''' Holds the shared state and helper routines for talking to pyrometers over serial ports with a
''' framed text protocol: STX, an address and command payload, ETX, a two-character hex checksum and
''' a Chr(0) terminator. ResetPort closes and reopens the shared port with settings chosen by Model.
''' WriteSegment2_SensorTSwitch_UsingBaudRate builds a frame, writes it to a port passed in by the
''' caller, reads the reply up to the NewLine character, and records the outcome in ErrorCode,
''' ExcaptionCd and the per-device fields. ConvertHexToSingle, ConvertSingleToHex and SwapString
''' convert between float values and hex strings, InsertDecimals fixes the shown precision at four
''' digits, and the Write...ToFile routines append timestamped comma-separated rows. Several
''' routines report through public module fields instead of return values, so callers read those
''' fields after each call.
''' </summary>
Module ModMT500Protocol
    Public FlagWriteSucess As Boolean = False
    Public SignalBeforeArray As New ArrayList
    Public SignalAfterArray As New ArrayList
    Public Signal_HigherValue As Integer = 2950
    Public Signal_LowerValue As Integer = 3010
    Public iPos As String = ""

    Public Dev_BaudRate As Integer
    Public startFlag As Boolean = False
    Public AutoCaliStart As Boolean = False

    Public strProductName As String
    Public ImpecConnected As Boolean = False
    Public ImpecDevAdd As String
    Public Impec_Temperature As Double
    Public Impec_Temperature_Array As New ArrayList
    Public ReturnAddNo1 As String
    Public ReturnAddNo2 As String
    Public ReturnAddNo3 As String
    Public OldAddress As String
    Public sp As New IO.Ports.SerialPort
    Public modbusStatus As String
    Public NumberofDevice As Integer = 2
    Public SingleColor As String = "Single color"
    Public TwoColor As String = "Two color"
    Public SWVersion As String = "Device Address Config 1.0"

    Public Signal_Array As New ArrayList
    Public Signal2_Array As New ArrayList
    Public Avg_Signal_Array As Double
    Public Stdev_Value As Double
    Public Avg_Value As Double
    Public Array_BkupRestore As New ArrayList

    '''''''''TG_IR Protocol'''''''''
    Public Str_Command As String
    Public CommandString As String
    Public ReceiveString As String
    Public Model As String
    ''' <summary>
    ''' Port-failure code set by the serial routines: 1 for access denied, I/O or argument errors, 2
    ''' for an invalid operation such as a closed port, and 3 for a read timeout.
    ''' WriteSegment2_SensorTSwitch_UsingBaudRate resets it to 0 before each exchange.
    ''' </summary>
    Public ExcaptionCd As Integer
    Public ExcaptionPort_1 As String = "Error: Port is open, check COM !"
    Public ExcaptionPort_2 As String = "Error: Port is open, check COM !"
    Public ExcaptionPort_3 As String = "Error: No data from pyrometer , check COM !"
    Public PyroAdd1 As String = ""
    Public PyroAdd2 As String = ""
    Public PyroAdd3 As String = ""
    Public PyroAdd4 As String = ""
    Public PyroAdd5 As String = ""
    Public ComPortNumber As String
    Public ComPortNumber2 As String

    Public GlobalLineAddress As String = ""
    Public strSeprate1, strSeprate2, strSeprate3 As String
    Public Flag_SwitchMode As Boolean = False

    Public DeviceConnected As Boolean = False
    Public newSr As String
    Public newModel As String

    ''''''''''''''''''''''''''''''TempErature
    Public PyroTemp_Dev1 As String
    Public PyroTemp_Dev2 As String

    Public CalEmiss_Dev1 As String
    Public CalEmiss_Dev2 As String
    Public PyroIntTemp_Dev1 As String
    Public PyroIntTemp_Dev2 As String

    Public FBght_Dev1 As String
    Public FBght_Dev2 As String
    Public SBght_Dev1 As String
    Public SBght_Dev2 As String

    Public HeadTemp_Dev1 As Double

    ''''''''''''''''''''''''Status Code 

    Public strStatusCd As String = ""

    Public strStatusCd_0 As String = "No Error"
    Public strStatusCd_1 As String = "Signal is lower than sensor sensitivity"
    Public strStatusCd_2 As String = "Out of range due to T brightness minimum"
    Public strStatusCd_3 As String = "Big difference between brightness"
    Public strStatusCd_4 As String = "Amplifier in saturation"
    Public strStatusCd_5 As String = "Amplifier can’t setup stable gain"
    Public strStatusCd_6 As String = "Sharp brightness jump"
    Public strStatusCd_7 As String = "Non stable object measurement"
    Public strStatusCd_8 As String = "No model number"
    Public strStatusCd_9 As String = "Device not calibrated "
    Public strStatusCd_10 As String = "Gain factor test not done"
    Public strStatusCd_11 As String = "Internal temperature warning"
    Public strStatusCd_12 As String = "DMA overflow"
    Public strStatusCd_13 As String = "Thermopile ambient temperature too low"
    Public strStatusCd_14 As String = "Thermopile ambient temperature too high"

    Public T_Max_Dev1 As String
    Public T_Max_Dev2 As String

    Public T_Min_Dev1 As String
    Public T_Min_Dev2 As String
    Public TA_Max_Dev1 As String
    Public TA_Max_Dev2 As String
    Public TA_Min_Dev1 As String
    Public TA_Min_Dev2 As String
    Public TBr_Min_Dev1 As String
    Public TBr_Min_Dev2 As String
    Public Tau_Dev1 As String
    Public Tau_Dev2 As String

    Public Sigma_Dev1 As String
    Public Sigma_Dev2 As String
    Public AllowedDiff_Dev1 As String
    Public AllowedDiff_Dev2 As String

    Public Celsius_Dev1 As String
    Public Celsius_Dev2 As String
    Public MovAvg_Dev1 As String
    Public MovAvg_Dev2 As String
    Public BBodyDet_Dev1 As String
    Public BBodyDet_Dev2 As String

    Public ColourFlag_Dev1 As Integer
    Public ColourFlag_Dev2 As Integer
    Public PeakOnOff_Dev1 As String
    Public PeakOnOff_Dev2 As String
    Public PTotSampleNo_Dev1 As String
    Public PTotSampleNo_Dev2 As String
    Public PAvgNo_Dev1 As String
    Public PAvgNo_Dev2 As String
    Public PDelayNo_Dev1 As String
    Public PDelayNo_Dev2 As String
    Public PTypeStart_Dev1 As String
    Public PTypeStart_Dev2 As String
    Public PHolderValue_Dev1 As String
    Public PHolderValue_Dev2 As String

    Public Emiss_Dev1 As String
    Public Emiss_Dev2 As String
    Public Emiss_Dev3 As String
    Public Emiss_Dev4 As String
    Public Emiss_Dev5 As String
    Public Original_Emiss As String
    Public SPC_1 As String
    Public SPC_2 As String

    Public EmissSlope_Dev1 As String
    Public EmissSlope_Dev2 As String
    Public EmissSlope_Dev3 As String
    Public EmissSlope_Dev4 As String
    Public EmissSlope_Dev5 As String

    Public Signal_Gainfact As String
    Public Select_SignalNo As String
    Public Select_DAcValue As String
    Public Select_DelayFlag As String
    Public Select_DACVAlue_Ins_Bulb As String

    Public Set_GainLevel As String
    Public CurrentGainLevel As Integer
    Public strGainFactor_Value1 As String
    Public matrix_1 As String
    Public strGainFactor_Value2 As String
    Public matrix_2 As String
    Public strGainFactor_Value3 As String
    Public matrix_3 As String
    Public strGainFactor_Value4 As String
    Public matrix_4 As String
    Public strGainFactor_Value5 As String
    Public matrix_5 As String
    Public strGainFactor_Value6 As String
    Public matrix_6 As String
    Public strGainFactor_Value7 As String
    Public matrix_7 As String
    Public strGainFactor_Value8 As String
    Public matrix_8 As String
    Public strGainFactor_Value9 As String
    Public matrix_9 As String

    Public matrix3_Value As Double = 3133.33
    Public matrix2_Value As Double = 1600
    Public matrix1_Value As Double = 373.33
    Public matrix0_Value As Double = 160

    Public matrix8_Value As Double
    Public matrix7_Value As Double
    Public matrix6_Value As Double
    Public matrix5_Value As Double
    Public matrix4_Value As Double
    Public lbl_matrix_8 As Integer = 15
    Public lbl_matrix_7 As Integer = 14
    Public lbl_matrix_6 As Integer = 11
    Public lbl_matrix_5 As Integer = 10
    Public lbl_matrix_4 As Integer = 13
    Public lbl_matrix_3 As Integer = 12
    Public lbl_matrix_2 As Integer = 9
    Public lbl_matrix_1 As Integer = 8
    Public lbl_matrix_0 As Integer = 0
    Public MatrixCodeArray As New ArrayList
    Public MatrixArray As New ArrayList

    Public matrix15_Value_Oth As Double = 1
    Public matrix14_Value_Oth As Double = 4.012
    Public matrix11_Value_Oth As Double = 7.0474
    Public matrix10_Value_Oth As Double = 28.2743
    Public matrix13_Value_Oth As Double = 70.8947
    Public matrix12_Value_Oth As Double = 284.4331
    Public matrix9_Value_Oth As Double = 499.6207
    Public matrix8_Value_Oth As Double = 2004.5021
    Public matrix0_Value_Oth As Double = 21884.8789

    Public strCalibString As String
    Public strVout As String
    Public strTamb As String
    Public strStatusCode As String
    Public Calibr_Signal1 As String
    Public Calibr_Signal2 As String


    Public strLamda1_Dev1 As String
    Public strLamda2_Dev1 As String
    Public strLamda1_Dev2 As String
    Public strLamda2_Dev2 As String
    Public strCalibS_Coeff_1 As String
    Public strCalibS_Coeff_2 As String
    Public ValueLamda1 As String
    Public ValueCalib_Coeff1 As String
    Public ValueLamda2 As String
    Public ValueCalib_Coeff2 As String

    Public strCoeff_poly_A0 As String
    Public strCoeff_poly_A1 As String
    Public strCoeff_poly_A2 As String
    Public strCoeff_poly_A3 As String
    Public strCoeff_poly_A4 As String
    Public strCoeff_poly_A5 As String
    Public strCoeff_poly_A6 As String
    Public strCoeff_poly_A7 As String
    Public strCoeff_poly_A8 As String
    Public strCoeff_poly_A9 As String

    Public ValueCoeff_poly_A0 As Double
    Public ValueCoeff_poly_A1 As Double
    Public ValueCoeff_poly_A2 As Double
    Public ValueCoeff_poly_A3 As Double
    Public ValueCoeff_poly_A4 As Double
    Public ValueCoeff_poly_A5 As Double
    Public ValueCoeff_poly_A6 As Double
    Public ValueCoeff_poly_A7 As Double
    Public ValueCoeff_poly_A8 As Double
    Public ValueCoeff_poly_A9 As Double

    Public strTCCoeff_Alpha1 As String
    Public strTCCoeff_Alpha2 As String
    Public strChksum_GFT As String
    Public strChksum_Lamda_C As String
    Public strChksum_Coeff_Poly As String
    Public strChksum_SMNum As String

    Public strSModelNumber_Dev1 As String
    Public strSModelNumber_Dev2 As String
    Public strLaserCntrl_1 As String
    Public strLaserCntrl_2 As String
    Public strLaserCntrl_3 As String
    Public strLaserCntrl_4 As String

    Public strOutput_mA_1 As String
    Public strOutput_mA_2 As String
    Public strOutput_mA_3 As String
    Public strOutput_mA_4 As String
    Public strOutput_mA_5 As String
    Public strOutput_mA_6 As String


    Public strLF_Memory As String
    Public strSetReset_EEPROM As String
    Public strHghTemp As Integer
    Public strResetRecord As String
    Public strHghTemp_IndexNo As String

    Public SWVer_Dev1 As String
    Public SWVer_Dev2 As String
    Public SensorType_Dev1 As String
    Public SensorType_Dev2 As String
    Public SensorSerialNo_Dev1 As String
    Public SensorSerialNo_Dev2 As String
    Public ModeNo As String

    Public strData As String = ""
    Public strchksum As String = ""
    Public strcmd As String = ""
    Public strHex As String = ""
    Public ii As String = ""
    Public strItem1 As String = ""
    Public strItem2 As String = ""
    Public strItem3 As String = ""
    Public str As String
    Public strValue As String
    Public ErrString As String
    Public FindEtxPos As Integer
    Public strChkSum_RecdString As String = ""

    ''' <summary>
    ''' Shared port reconfigured by ResetPort. It starts as COM2 at 19200 baud, 8 data bits, no
    ''' parity and one stop bit, and ResetPort replaces the name and speed using ComPortNumber and
    ''' Model.
    ''' </summary>
    Public WithEvents port As New IO.Ports.SerialPort("COM2", 19200, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
    Public strRecdValue As String = ""
    ''' <summary>
    ''' Frame delimiters: STX opens a frame and ETX closes the payload, just ahead of the checksum
    ''' characters.
    ''' </summary>
    Public STX As String = Chr(2)
    Public ETX As String = Chr(3)
    Public strSeprate As String = ""
    ''' <summary>
    ''' strPart1 holds the raw reply read by WriteSegment2_SensorTSwitch_UsingBaudRate and is
    ''' cleared before each exchange, so a failed read leaves it empty.
    ''' </summary>
    Public strPart1, strPart2, strPart3 As String
    Public SwithStatus As Boolean = False
    Public GlobalCalibSignal1Channel As String
    Public GlobalCalibSignal2Channel As String
    ''' <summary>
    ''' Set from the last character of a reply that fails CheckAcknowledgement. A value of 0 means
    ''' no device error code was parsed.
    ''' </summary>
    Public ErrorCode As Integer

    Public ErrCode1 As String = "Invalid check sum"
    Public ErrCode2 As String = "Unknown command"
    Public ErrCode3 As String = "Data Length Error"
    Public ErrCode4 As String = "ETX not Found"
    Public ErrCode5 As String = "Illegal Address"
    Public ErrCode6 As String = "More than 99 items were requested"
    Public ErrCode7 As String = "Unsuccessful write"

    Public ErrLogFile As String

    Public ErrCd As Integer
    Public filestream As IO.FileStream
    Public filesw As IO.StreamWriter

    Public delimiter As Char
    Public strCSVFile As String = ""
    Public strCSVFolderPath As String = ""
    Public ds1 As New DataSet()
    Public strFormat As String = "CSVDelimited"
    Public bolColName As Boolean = True
    Public obj_oledb_da As System.Data.Odbc.OdbcDataAdapter
    Public Min_Signal As Double
    Public SignalData As New ArrayList()
    ''' <summary>
    ''' Output of RemoveSpace, rebuilt from an empty string on each call.
    ''' </summary>
    Public strStringWithoutSpace As String

    Public Sub RemoveSpace(ByVal strData As String)
        Dim a As Integer
        On Error Resume Next
        strStringWithoutSpace = ""
        ' Mid is 1-based, so the loop runs from 1 to Len. Each character whose code is 20 is
        ' skipped and the rest are kept in order; an empty or Nothing input gives Len 0 and leaves
        ' the result empty.
        For a = 1 To Len(strData)
            If Mid(strData, a, 1) = Chr(20) Then
                GoTo skip
            End If
            strStringWithoutSpace = strStringWithoutSpace & Mid(strData, a, 1)
skip:
        Next
    End Sub
    ''' <summary>
    ''' Turns up to eight hex digits, most-significant byte first, into a single-precision float by
    ''' parsing them in pairs into a four-byte buffer.
    ''' </summary>
    Public Function ConvertHexToSingle(ByVal hexVal As String) As Single
        'Convert IEEE HEX values to decimal numbers using single precision
        Dim i, ii As Integer
        Dim b() As Byte
        Dim s As Single
        Try
            i = 0
            ii = 0
            ' The buffer holds four bytes. A longer string overruns b, and an odd-length string
            ' reads past its own end; both errors are rethrown as the FormatException below.
            ReDim b(3)
            For i = 0 To (hexVal.Length - 1) Step 2
                b(ii) = Byte.Parse(String.Concat(hexVal(i).ToString, hexVal(i + 1).ToString), System.Globalization.NumberStyles.HexNumber)
                ii += 1
            Next
            ' The hex text is most-significant first while BitConverter reads in machine order, so
            ' the bytes are reversed: on a little-endian machine "3F800000" becomes 00 00 80 3F
            ' and decodes to 1.0.
            Array.Reverse(b)
            s = BitConverter.ToSingle(b, 0)
            Return s
        Catch ex As Exception
            Throw New FormatException("The supplied hex value is either empty or in an incorrect format.  Use the following format: 00000000", ex)
        End Try
    End Function
    ''' <summary>
    ''' Inverse of ConvertHexToSingle: GetBytes gives the bytes in machine order, and walking from
    ''' the last index down emits them most-significant first as an eight-character hex string.
    ''' </summary>
    Public Function ConvertSingleToHex(ByVal SngValue As Single) As String
        Dim Str As String = ""
        Dim Bytes() As Byte = BitConverter.GetBytes(SngValue)
        Dim I As Int32
        For I = Bytes.GetUpperBound(0) To 0 Step -1
            ' Hex$ drops leading zeros, so a single-digit byte gets a 0 prefix to keep two digits
            ' per byte; 1.0 gives "3F800000".
            If Hex$(Bytes(I)).Length = 1 Then
                Str &= "0"
            End If
            Str &= Hex$(Bytes(I))
        Next I
        Return Str
    End Function
    ''' <summary>
    ''' Returns the input as text with exactly four digits after the point. Shorter fractions are
    ''' padded with zeros and longer ones are cut without rounding.
    ''' </summary>
    Public Function InsertDecimals(ByVal input As String) As Object
        Dim dblValue As Double
        Dim strResult As String = ""
        ' CDbl rejects non-numeric input by throwing before any formatting is done.
        dblValue = CDbl(input)
        ' Only the first "." is looked at, and the integer part and the fraction are split around
        ' it.
        FirstComma = InStr(input, ".")
        If FirstComma > 0 Then
            PartI = Mid(input, 1, FirstComma - 1)
            Next1 = Mid(input, FirstComma + 1, Len(input) - FirstComma)
            Dim intLen As Integer = Len(Next1)
            ' Examples: "12.5" gives "12.5000", "3.141592" gives "3.1415", and "12." falls into
            ' the empty-fraction case and gives "12.0000".
            If intLen = 3 Then
                Next1 = Next1 & "0"
                strResult = PartI & "." & Next1
            ElseIf intLen = 2 Then
                Next1 = Next1 & "00"
                strResult = PartI & "." & Next1
            ElseIf intLen = 1 Then
                Next1 = Next1 & "000"
                strResult = PartI & "." & Next1
            ElseIf intLen = 0 And Next1 = "" Then
                Next1 = "0000"
                strResult = PartI & "." & Next1
            ElseIf intLen > 4 Then
                Next1 = Mid(Next1, 1, 4)
                strResult = PartI & "." & Next1
            ElseIf intLen = 4 Then
                strResult = input
            End If
        Else
            ' No point at all, so "7" becomes "7.0000".
            strResult = input & ".0000"
        End If
        Return strResult
    End Function
    ''' <summary>
    ''' Reorders the first eight characters of the trimmed input as four two-character pairs in
    ''' reverse order, so "11223344" becomes "44332211". This flips the byte order of an eight-digit
    ''' hex word.
    ''' </summary>
    Public Function SwapString(ByVal str As String)
        ' Input shorter than eight characters gives empty strings for the missing positions, so
        ' the result is shorter too. Anything past the eighth character is ignored.
        Dim X As String = Mid(Trim(str), 1, 8)
        Dim A, B, C, D, E, F, G As Object
        Dim H As String
        A = Mid(X, 7, 1)
        G = Mid(X, 1, 1)
        B = Mid(X, 8, 1)
        H = Mid(X, 2, 1)
        C = Mid(X, 5, 1)
        E = Mid(X, 3, 1)
        F = Mid(X, 4, 1)
        D = Mid(X, 6, 1)
        Dim s As Object
        ' The parts are Objects holding strings, so + concatenates here instead of adding.
        s = A + B + C + D + E + F + G + H
        Return s
    End Function
    Public Sub WriteCalibrationDataToFile()
        ' Len(strTamb) is used as a condition on its own: And between True (-1) and the length
        ' yields the length. The row is therefore written only when both strVout and strTamb are
        ' non-empty.
        If Len(strVout) > 0 And Len(strTamb) Then
            ' The row layout is the date as dd/MM/yyyy, the long time, Vout and Tamb. Flush pushes
            ' each row out at once instead of leaving it in the writer's buffer.
            fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & "," & strVout & "," & strTamb)
            fw.Flush()
        End If
    End Sub
    Public Sub WriteCalibrationStringToFile()
        ' Same date and time prefix as the other logs, followed by the raw strCalibString with no
        ' emptiness check.
        fw_Data.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & "," & strCalibString)
        fw_Data.Flush()
    End Sub
    Public Sub WriteErrorDataToFile()
        ' Appends the current ErrString to the error log with the shared date and time prefix,
        ' flushing after each row.
        fw_ErrLog.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & "," & ErrString)
        fw_ErrLog.Flush()
    End Sub

    Public Sub WriteTemperatureToFile()
        ' Only PyroTemp_Dev1 is logged; the second device's temperature is not written by this
        ' routine.
        fw_Temperature.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & "," & PyroTemp_Dev1)
        fw_Temperature.Flush()
    End Sub
    ''' <summary>
    ''' Builds a frame from the hex address, the fixed text WD020401 and a four-digit value taken
    ''' from cmbSensor. It sends the frame on ComPort and checks the reply, storing the new value in
    ''' ColourFlag_Dev1 when the reply is accepted.
    ''' </summary>
    Public Sub WriteSegment2_SensorTSwitch_UsingBaudRate(ByVal strAdd As String, ByVal cmbSensor As String, ByVal ComPort As IO.Ports.SerialPort)
        Dim Acknowledgement As String
        Dim CheckSumAck As String
        Dim colour As String = ""
        Dim colourSwitchFromPyrometer As String = ""

        ' cmbSensor is a String compared with numbers, so "0" and "1" match. Any other number
        ' leaves colour and colourSwitchFromPyrometer empty, so the frame is sent with no value
        ' digits. Non-numeric text throws InvalidCastException here, outside the Try.
        If cmbSensor = 0 Then
            colour = cmbSensor
            colourSwitchFromPyrometer = Hex("0000")
        ElseIf cmbSensor = 1 Then
            colour = 1
            colourSwitchFromPyrometer = Hex("0001")
        End If

        ' Hex of "0000" or "0001" gives "0" or "1", so this pads the result to four digits, for
        ' example "1" becomes "0001".
        If Len(colourSwitchFromPyrometer) = 1 Then
            colourSwitchFromPyrometer = "000" & colourSwitchFromPyrometer
        ElseIf Len(colourSwitchFromPyrometer) = 2 Then
            colourSwitchFromPyrometer = "00" & colourSwitchFromPyrometer
        ElseIf Len(colourSwitchFromPyrometer) = 3 Then
            colourSwitchFromPyrometer = "0" & colourSwitchFromPyrometer
        Else
            colourSwitchFromPyrometer = colourSwitchFromPyrometer
        End If

        ' The decimal address is kept in OldAddress for the later match against PyroAdd1. It is
        ' then converted to two hex digits: "5" becomes "05" and "26" becomes "1A".
        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD020401" & colourSwitchFromPyrometer

        Acknowledgement = HexString(strData)
        ' totstrvalue is read only after HexString has run over the payload. The checksum is the
        ' hex of totstrvalue plus 3 with its first digit dropped: a total of 418 gives 421, hex
        ' "1A5", checksum "A5".
        CheckSumAck = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        ' The frame is STX, payload, ETX, checksum, then Chr(0), which is the same character
        ' ResetPort sets as NewLine.
        Dim data As String = Chr(2) + strData + Chr(3) + CheckSumAck & Chr(0)
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""

        Try
            ' Stale bytes are dropped in both directions so that ReadLine sees only the reply to
            ' this frame.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(data, 0, data.Length)

            ' ReadLine blocks until the port's NewLine arrives or ReadTimeout elapses. A timeout
            ' ends up as ExcaptionCd = 3.
            strPart1 = ComPort.ReadLine()

            ' On an accepted reply, only an address equal to PyroAdd1 updates ColourFlag_Dev1.
            ' Other addresses still receive the command, but no field changes.
            If CheckAcknowledgement(strPart1) Then
                Select Case OldAddress
                    Case PyroAdd1
                        ColourFlag_Dev1 = colour
                End Select

            Else
                Try
                    ' A rejected reply is read as ending in a digit error code. A non-digit last
                    ' character throws InvalidCastException and an empty reply makes Mid throw
                    ' ArgumentException; both are swallowed and leave ErrorCode at 0.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1)) ' convert string to integer
                Catch e As InvalidCastException
                Catch ex As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex2 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex3 As TimeoutException
            ExcaptionCd = 3
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the shared port on ComPortNumber with timing chosen by Model. Failures are reported
    ''' through ExcaptionCd instead of being thrown.
    ''' </summary>
    Public Sub ResetPort()
        ' The port is closed first because SerialPort refuses a new PortName while it is open.
        port.Close()
        port.Dispose()
        Try
            With port
                .PortName = ComPortNumber

                ' "Two Wire" gets 9600 baud and a 700 ms read timeout, and "Others" gets 19200
                ' baud and 200 ms. Any other Model keeps whatever settings the port already had.
                If Model = "Two Wire" Then
                    .BaudRate = 9600
                    .Parity = IO.Ports.Parity.None
                    .DataBits = 8
                    .StopBits = IO.Ports.StopBits.One
                    .ReadBufferSize = 100
                    .ReceivedBytesThreshold = 1024
                    ' NewLine Chr(0) matches the terminator that ends the frames, so ReadLine
                    ' returns one reply at a time.
                    .NewLine = Chr(0)
                    .ReadTimeout = 700
                ElseIf Model = "Others" Then
                    .BaudRate = 19200
                    .Parity = IO.Ports.Parity.None
                    .DataBits = 8
                    .StopBits = IO.Ports.StopBits.One
                    .ReadBufferSize = 100
                    .ReceivedBytesThreshold = 1024
                    .NewLine = Chr(0)
                    .ReadTimeout = 200
                End If
            End With
            port.Open()
            port.DtrEnable = True
            port.RtsEnable = True
        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex2 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex3 As TimeoutException
            ExcaptionCd = 3
        Catch ex4 As IO.IOException
            ExcaptionCd = 1
        Catch ex5 As ArgumentException
            ExcaptionCd = 1
        Finally
        End Try
    End Sub

End Module
