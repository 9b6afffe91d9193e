' Builds single-register write frames, sends them to instrument addresses over a serial port, and
' after an acknowledged reply copies the new value into a per-device cache. The cache is chosen by
' matching the caller's address against PyroAdd1 or PyroAdd2. Each routine follows the same path:
' hex-encode the value and pad it to four digits, hex-encode the address to two digits, append a
' command code, take a checksum from totstrvalue after calling HexString, and wrap the body in
' STX/ETX. It then clears the port buffers, writes the frame and reads one line. Results come back
' through the shared ExcaptionCd and ErrorCode fields, which callers read after the call returns;
' OldAddress and strPart1 are shared state that each call overwrites.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO.Ports
Imports system.Object
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports System.DateTime
Imports System.Single
Partial Module ModMT500Protocol
    '--Device DETAILS
    '--
    '--Segment2====3WD----
    '--
    '--Segment3====5WD----
    '--
    '-- COMMON VARIODS ARE
    '--
    Public Sub WriteSegment2_MoveingAvg(ByVal strAdd As String, ByVal MovAvg As String, ByVal ComPort As SerialPort)
        ' Writes the moving-average setting. MovAvg must be an integer string, because CInt runs
        ' before the Try and a non-numeric value throws to the caller without setting ExcaptionCd.
        Dim strValue, strchksum, Hexastring, strcmd As String
        strValue = Hex(CInt(MovAvg))
        ExcaptionCd = 0
        ErrorCode = 0
        ' Left-pads the hex value to four digits, e.g. MovAvg "20" gives Hex 14 and then "0014". A
        ' value that needs more than four hex digits passes through unpadded and makes the frame
        ' longer.
        If Len(strValue) = 1 Then
            strValue = "000" & strValue
        ElseIf Len(strValue) = 2 Then
            strValue = "00" & strValue
        ElseIf Len(strValue) = 3 Then
            strValue = "0" & strValue
        Else
            strValue = strValue
        End If
        ' OldAddress keeps the caller's decimal address, so the cache selection after the reply
        ' compares against PyroAdd1/PyroAdd2 in that form rather than in the hex form built next.
        OldAddress = strAdd
        ' The address becomes two hex digits: "10" gives "A" and then "0A", while "26" gives "1A".
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' The frame body is the address, "WD", the code 0202 that distinguishes this setting from
        ' the others in the module, "01", then the four-digit value.
        strData = strAdd + "WD020201" + strValue
        ' HexString is called before the checksum line, which reads totstrvalue rather than this
        ' return value, so keep the two in this order.
        Hexastring = HexString(strData)
        ' The checksum is the second and third hex characters of totstrvalue plus 3, e.g. 500
        ' becomes 503 = 1F7 and yields "F7". A sum below 256, such as 203 = CB, leaves the single
        ' character "B".
        strchksum = Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        ' The sent frame is STX, the body, ETX, the checksum, then a NUL character.
        strcmd = New String(Chr(&H2) & strData & Chr(&H3) & strchksum) + Chr(0)
        strPart1 = ""
        ExcaptionCd = 0
        ErrorCode = 0
        Try
            ' Clearing both buffers first makes ReadLine return this device's reply rather than
            ' bytes left over from an earlier exchange.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)
            ' ReadLine blocks until the port's NewLine text arrives or ReadTimeout elapses; a
            ' timeout ends in ExcaptionCd = 3.
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) = True Then
                ' The cache is updated only on acknowledgement. An address matching neither
                ' PyroAdd1 nor PyroAdd2 is written to the device but cached nowhere.
                Select Case OldAddress
                    Case PyroAdd1
                        MovAvg_Dev1 = MovAvg
                    Case PyroAdd2
                        MovAvg_Dev2 = MovAvg
                End Select
            Else
                Try
                    ' On a rejected reply the last character is taken as the device error number.
                    ' A non-digit raises InvalidCastException and an empty reply makes Mid start
                    ' at 0 and raise ArgumentException; both are swallowed, leaving ErrorCode at
                    ' 0.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch InvalidCastEx As InvalidCastException
                Catch ArgumentEx As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch UnauthorizedEx As UnauthorizedAccessException
            ' ExcaptionCd codes are 1 for access denied to the port, 2 for a port that is not open
            ' or otherwise in an invalid state, and 3 for a read timeout; other exception types
            ' propagate.
            ExcaptionCd = 1
        Catch InvalidOpEx As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutEx As System.TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
    Public Sub WriteSegment2_BBDet(ByVal strAdd As String, ByVal BBDet As String, ByVal ComPort As SerialPort)
        Dim strValue, strchksum, Hexastring, strcmd As String
        ' The black-body value is scaled by ten before encoding, so "1.5" becomes 15, hex F,
        ' padded to "000F". CInt rounds to nearest with ties to even, so any further decimals are
        ' lost.
        strValue = Hex(CInt(CDbl(BBDet) * 10))
        ExcaptionCd = 0
        ErrorCode = 0
        If Len(strValue) = 1 Then
            strValue = "000" & strValue
        ElseIf Len(strValue) = 2 Then
            strValue = "00" & strValue
        ElseIf Len(strValue) = 3 Then
            strValue = "0" & strValue
        Else
            strValue = strValue
        End If
        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' Uses the same frame layout as the moving-average write, with code 0203.
        strData = strAdd + "WD020301" + strValue
        Hexastring = HexString(strData)
        strchksum = Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        strcmd = New String(Chr(&H2) & strData & Chr(&H3) & strchksum) + Chr(0)
        strPart1 = ""
        ExcaptionCd = 0
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)

            strPart1 = ComPort.ReadLine

            If CheckAcknowledgement(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        ' The cached value is the caller's original text, not the scaled integer
                        ' that was sent.
                        BBodyDet_Dev1 = BBDet
                    Case PyroAdd2
                        BBodyDet_Dev2 = BBDet
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch InvalidCastEx As InvalidCastException
                Catch ArgumentEx As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch UnauthorizedEx As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch InvalidOpEx As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutEx As System.TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
    ''' <summary>
    ''' Sends the colour-mode switch chosen in a combo box. The combo text is compared against
    ''' SingleColor and TwoColor, and that same text is what gets cached on success.
    ''' </summary>
    Public Sub WriteSegment2_SensorTSwitch(ByVal strAdd As String, ByVal cmbSensor As ComboBox, ByVal ComPort As SerialPort)
        Dim strchksum, Hexastring, strcmd As String
        Dim strNewSensorSwitch, SetText As String
        SetText = "" : strNewSensorSwitch = ""
        If cmbSensor.Text = SingleColor Then
            SetText = cmbSensor.Text
            ' Hex of the string "0000" converts it to the number 0 and returns "0", which the
            ' padding below restores to "0000"; "0001" likewise ends as "0001".
            strNewSensorSwitch = Hex("0000")
        ElseIf cmbSensor.Text = TwoColor Then
            SetText = cmbSensor.Text
            strNewSensorSwitch = Hex("0001")
        End If
        ' When the text matches neither mode, the value stays empty and falls through to the Else
        ' branch. The frame then goes out with no value digits, and SetText stays empty.
        If Len(strNewSensorSwitch) = 1 Then
            strNewSensorSwitch = "000" & strNewSensorSwitch
        ElseIf Len(strNewSensorSwitch) = 2 Then
            strNewSensorSwitch = "00" & strNewSensorSwitch
        ElseIf Len(strNewSensorSwitch) = 3 Then
            strNewSensorSwitch = "0" & strNewSensorSwitch
        Else
            strNewSensorSwitch = strNewSensorSwitch
        End If
        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' Uses code 0204 with the same layout as the other segment 2 writes.
        strData = strAdd + "WD020401" + strNewSensorSwitch
        Hexastring = HexString(strData)
        strchksum = Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        strcmd = New String(Chr(&H2) & strData & Chr(&H3) & strchksum) + Chr(0)
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        ColourFlag_Dev1 = SetText
                    Case PyroAdd2
                        ColourFlag_Dev2 = SetText
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch InvalidCastEx As InvalidCastException
                Catch ArgumentEx As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch UnauthorizedEx As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch InvalidOpEx As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutEx As System.TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Sends peak-picker on or off from the combo's SelectedIndex, 0 or 1. Any other index,
    ''' including -1 for no selection, leaves the value empty, as in the sensor switch.
    ''' </summary>
    Public Sub WriteSegment3_PPEnableDisable(ByVal strAdd As String, ByVal cmbPPicker As ComboBox, ByVal ComPort As SerialPort)
        Dim strchksum, Hexastring, strcmd As String
        Dim strNewPPicker As String
        strNewPPicker = ""
        If cmbPPicker.SelectedIndex = 0 Then
            ' As in the sensor switch, Hex turns "0000" into "0" and "0001" into "1" before the
            ' padding below.
            strNewPPicker = Hex("0000")
        ElseIf cmbPPicker.SelectedIndex = 1 Then
            strNewPPicker = Hex("0001")
        End If
        If Len(strNewPPicker) = 1 Then
            strNewPPicker = "000" & strNewPPicker
        ElseIf Len(strNewPPicker) = 2 Then
            strNewPPicker = "00" & strNewPPicker
        ElseIf Len(strNewPPicker) = 3 Then
            strNewPPicker = "0" & strNewPPicker
        Else
            strNewPPicker = strNewPPicker
        End If
        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd + "WD030001" + strNewPPicker
        Hexastring = HexString(strData)
        strchksum = Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        strcmd = New String(Chr(&H2) & strData & Chr(&H3) & strchksum) + Chr(0)
        strPart1 = ""
        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)
            ' A 200 ms pause precedes the read here, unlike the other writes, so the device has
            ' time before ReadLine starts waiting.
            Threading.Thread.Sleep(200)
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        ' The combo's display text, not its index, is what gets cached.
                        PeakOnOff_Dev1 = cmbPPicker.Text
                    Case PyroAdd2
                        PeakOnOff_Dev2 = cmbPPicker.Text
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch InvalidCastEx As InvalidCastException
                Catch ArgumentEx As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch UnauthorizedEx As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch InvalidOpEx As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutEx As System.TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Writes hysteresis with code 1800. The strData parameter starts as the value and is then
    ''' reused for the frame body, so the module-level strData that the other routines set is left
    ''' untouched here.
    ''' </summary>
    Public Sub WriteSegment23_Hysteresis(ByVal strAdd As String, ByVal strData As String, ByVal ComPort As SerialPort)
        ' HystValue keeps the original text for the cache, because strData is overwritten below.
        Dim HystValue As String = strData
        ' strItem1, ii, strchksum and strcmd are not declared locally, so this routine writes
        ' shared module variables that other code may also read.
        strItem1 = Hex(strData)
        If (Len(strItem1) = 1) Then
            strItem1 = "000" & strItem1
        ElseIf (Len(strItem1) = 2) Then
            strItem1 = "00" & strItem1
        ElseIf (Len(strItem1) = 3) Then
            strItem1 = "0" & strItem1
        Else
            strItem1 = strItem1
        End If
        OldAddress = strAdd
        ' The address is converted through ConvertDecimalToHexadecimal after CInt instead of Hex,
        ' so a non-numeric address throws before the Try.
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If (Len(strAdd) = 1) Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD180001" & strItem1

        ii = HexString(strData)
        strchksum = Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        strcmd = New String(Chr(&H2) & strData & Chr(&H3) & strchksum) + Chr(0)
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd, 0, strcmd.Length)
            ' Both branches wait 20 ms and then read a line, so Model does not change the
            ' exchange.
            If (Model = "Others") Then
                Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If
            If (CheckAcknowledgement(strPart1)) Then
                ' The value is stored only when the address matches Dev1.
                Select Case OldAddress
                    Case PyroAdd1
                        Hystersis_Dev1 = HystValue
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch InvalidCastEx As InvalidCastException
                Catch ArgumentEx As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch UnauthorizedEx As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch InvalidOpEx As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutEx As System.TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
    Public Sub WriteSegment3_PPTotSamples(ByVal strAdd As String, ByVal PPTotSamp As String, ByVal ComPort As SerialPort)
        Dim strValue, strchksum, Hexastring, strcmd As String
        ' Hex is applied directly to the string, which VB converts to a number first. A
        ' non-numeric total therefore throws here, outside the Try.
        strValue = Hex(PPTotSamp)
        If Len(strValue) = 1 Then
            strValue = "000" & strValue
        ElseIf Len(strValue) = 2 Then
            strValue = "00" & strValue
        ElseIf Len(strValue) = 3 Then
            strValue = "0" & strValue
        Else
            strValue = strValue
        End If
        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' Uses code 0301 with the same layout as the other writes.
        strData = strAdd + "WD030101" + strValue
        Hexastring = HexString(strData)
        strchksum = Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        strcmd = New String(Chr(&H2) & strData & Chr(&H3) & strchksum) + Chr(0)
        strPart1 = ""
        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        ' Only an acknowledged write updates the cached sample count for the
                        ' matching device.
                        PTotSampleNo_Dev1 = PPTotSamp
                    Case PyroAdd2
                        PTotSampleNo_Dev2 = PPTotSamp
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch InvalidCastEx As InvalidCastException
                Catch ArgumentEx As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch UnauthorizedEx As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch InvalidOpEx As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutEx As System.TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
    Public Sub WriteSegment3_PPAvgNum(ByVal strAdd As String, ByVal PPAvgNum As String, ByVal ComPort As SerialPort)
        Dim strValue, strchksum, Hexastring, strcmd As String
        ' As with the total samples, the string is converted by Hex, and a non-numeric value
        ' throws before the Try.
        strValue = Hex(PPAvgNum)
        If Len(strValue) = 1 Then
            strValue = "000" & strValue
        ElseIf Len(strValue) = 2 Then
            strValue = "00" & strValue
        ElseIf Len(strValue) = 3 Then
            strValue = "0" & strValue
        Else
            strValue = strValue
        End If
        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' Uses code 0302 and caches into PAvgNo_Dev1 or PAvgNo_Dev2 on acknowledgement.
        strData = strAdd + "WD030201" + strValue
        Hexastring = HexString(strData)
        strchksum = Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        strcmd = New String(Chr(&H2) & strData & Chr(&H3) & strchksum) + Chr(0)
        strPart1 = ""
        ExcaptionCd = 0
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        PAvgNo_Dev1 = PPAvgNum
                    Case PyroAdd2
                        PAvgNo_Dev2 = PPAvgNum
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch InvalidCastEx As InvalidCastException
                Catch ArgumentEx As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch UnauthorizedEx As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch InvalidOpEx As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutEx As System.TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

End Module
