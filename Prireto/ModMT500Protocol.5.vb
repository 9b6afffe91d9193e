' Reads parameter segments from up to two addressed instruments over a serial port, with one
' routine per segment or sub-block. Each routine turns the decimal address into two hex digits,
' builds an STX/ETX-framed read command whose two-character trailer comes from the shared
' totstrvalue, clears the input buffer, writes the frame and reads the reply. A reply that passes
' CheckMeterReceivedData is cut into fixed-position fields and stored in module-level variables;
' segments 3 and 4 pick those variables by address. Any other reply becomes an error code, an
' error message or a logged error string. All routines share the strPart1 to strPart3, strData and
' OldAddress globals, so two calls that overlap on different threads would overwrite each other's
' data.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars
Imports System.IO.Ports
Imports System.Data.OleDb


Partial Module ModMT500Protocol

    ''' <summary>
    ''' Sends the segment 3 read, which ends in 0006, and parses six 4-character fields starting at
    ''' reply positions 6, 10, 14, 18, 22 and 26. The results go to the _Dev1 or _Dev2 variables,
    ''' depending on which of PyroAdd1 or PyroAdd2 the address equals. An address matching neither
    ''' still sends the command and reads the reply, but stores nothing.
    ''' </summary>
    Sub Read_Segment3(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim receiveddata As String = ""
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        ' Keeps the decimal address text because strAdd is rewritten in hex below, and the Select
        ' Case compares the original form against PyroAdd1 and PyroAdd2.
        OldAddress = strAdd
        ' A one-character hex result, such as the one for address 5, is padded to "05" so the
        ' command address is always two characters long.
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' The command is the address, then RD, then the segment number 03, then 0006. For segments
        ' 3, 4, 5 and 8, the final two digits equal the number of fields parsed from the reply.
        strData = strAdd & "RD030006"
        Dim Bcc As String = HexString(strData)
        Dim DssipString As String
        ' The trailer is totstrvalue plus 3, in hex, with its first digit dropped. For example,
        ' 500 + 3 = 503 is hex 1F7, which gives "F7". A hex result of one character would leave
        ' the trailer empty.
        DssipString = Chr(2) & strData & Chr(3) & Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        ' The frame is copied and a NUL character is appended, so one extra character is written
        ' after the trailer.
        Dim DssipByteString As String = New String(DssipString.ToCharArray) & Chr(0)
        ' Cleared before the exchange, so a value left from an earlier call cannot be mistaken for
        ' this reply's error.
        ErrorCode = 0
        strPart1 = ""
        Try
            ' Drops stale bytes so that ReadLine sees only the reply to this command.
            ComPort.DiscardInBuffer()
            ComPort.Write(DssipByteString.ToCharArray, 0, DssipByteString.Length)
            ' Blocks until a newline arrives or the port's read timeout expires. A timeout raises
            ' TimeoutException and is recorded as ExcaptionCd 3.
            strPart1 = ComPort.ReadLine()
            If CheckMeterReceivedData(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        ' Only 0001 and 0000 change the flag. Any other text leaves the previous
                        ' value in place.
                        If Mid(strPart1, 6, 4) = "0001" Then
                            PeakOnOff_Dev1 = 1
                        ElseIf Mid(strPart1, 6, 4) = "0000" Then
                            PeakOnOff_Dev1 = 0
                        End If
                        PTotSampleNo_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                        PAvgNo_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4))
                        PDelayNo_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4))
                        ' Dev1 stores the start type as the four-character text. An unrecognised
                        ' value keeps the earlier setting.
                        If Mid$(strPart1, 22, 4) = "0000" Then
                            PTypeStart_Dev1 = "0000"
                        ElseIf Mid$(strPart1, 22, 4) = "0001" Then
                            PTypeStart_Dev1 = "0001"
                        ElseIf Mid$(strPart1, 22, 4) = "0002" Then
                            PTypeStart_Dev1 = "0002"
                        End If
                        ' The converted value is compared with "0" and "1" under loose typing. It
                        ' is stored back as "0000" or "0001", and any other value leaves
                        ' PHolderValue unchanged.
                        If ConvertHexadecimalToDecimal(Mid$(strPart1, 26, 4)) = "0" Then
                            PHolderValue_Dev1 = "0000"
                        ElseIf ConvertHexadecimalToDecimal(Mid$(strPart1, 26, 4)) = "1" Then
                            PHolderValue_Dev1 = "0001"
                        End If
                    Case PyroAdd2
                        If Mid(strPart1, 6, 4) = "0001" Then
                            PeakOnOff_Dev2 = 1
                        ElseIf Mid(strPart1, 6, 4) = "0000" Then
                            PeakOnOff_Dev2 = 0
                        End If
                        PTotSampleNo_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                        PAvgNo_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4))
                        PDelayNo_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4))
                        If Mid$(strPart1, 22, 4) = "0000" Then
                            ' For device 2, the start type is stored as the number 0, 1 or 2, not
                            ' as the four-character text used for device 1.
                            PTypeStart_Dev2 = 0
                        ElseIf Mid$(strPart1, 22, 4) = "0001" Then
                            PTypeStart_Dev2 = 1
                        ElseIf Mid$(strPart1, 22, 4) = "0002" Then
                            PTypeStart_Dev2 = 2
                        End If
                        If ConvertHexadecimalToDecimal(Mid$(strPart1, 26, 4)) = "0" Then
                            PHolderValue_Dev2 = "0000"
                        ElseIf ConvertHexadecimalToDecimal(Mid$(strPart1, 26, 4)) = "1" Then
                            PHolderValue_Dev2 = "0001"
                        End If


                End Select
            Else
                Try
                    ' The last character of a rejected reply is taken as the numeric error code. A
                    ' non-digit raises InvalidCastException. An empty reply makes Mid start at 0
                    ' and raise ArgumentException. Both are swallowed, so ErrorCode stays 0 in
                    ' those cases.
                    ErrorCode = CInt(Mid$(strPart1, Len(strPart1), 1))
                Catch InvCastExcp As InvalidCastException
                Catch ArgExcp As ArgumentException
                End Try
            End If
            ' Both buffers are cleared after each exchange so that leftover bytes do not reach the
            ' next command.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp As UnauthorizedAccessException
            ' ExcaptionCd is only set here and never reset, so a code from an earlier failure
            ' survives later successful calls. Exceptions other than these three propagate to the
            ' caller.
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ' SerialPort raises InvalidOperationException when the port is not open.
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
    ''' <summary>
    ''' Reads segment 4 and stores two fields, each divided by 1000, in Emiss_Dev1 and
    ''' EmissSlope_Dev1, or Emiss_Dev2 and EmissSlope_Dev2 for PyroAdd2.
    ''' </summary>
    Sub Read_Segment4(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim receiveddata As String = ""
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        OldAddress = strAdd
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' Segment 04 with count 0002 matches the two 4-character fields read at positions 6 and
        ' 10.
        strData = strAdd & "RD040002"
        Dim Bcc As String = HexString(strData)
        Dim DssipString As String
        DssipString = Chr(2) & strData & Chr(3) & Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        Dim DssipByteString As String = New String(DssipString.ToCharArray) & Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try

            ComPort.DiscardInBuffer()
            ComPort.Write(DssipByteString.ToCharArray, 0, DssipByteString.Length)
            ' Gives the device 20 ms before ReadLine starts waiting. The read timeout still bounds
            ' the total wait.
            System.Threading.Thread.Sleep(20)
            strPart1 = ComPort.ReadLine()
            If CheckMeterReceivedData(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        ' Scaled by 1000, so a converted value of 950 is stored as 0.95.
                        Emiss_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4)) / 1000
                        EmissSlope_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4)) / 1000
                    Case PyroAdd2
                        Emiss_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4)) / 1000
                        EmissSlope_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4)) / 1000
                End Select
            Else
                Try
                    ' Same rule as segment 3: the last character is the error code, and a
                    ' non-digit or empty reply leaves ErrorCode at 0.
                    ErrorCode = CInt(Mid$(strPart1, Len(strPart1), 1))
                Catch InvCastExcp As InvalidCastException
                Catch ArgExcp As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
    ''' <summary>
    ''' Reads the single field of segment 5 into Signal_Gainfact, whatever the address. Nothing here
    ''' catches exceptions, so port errors and conversion failures reach the caller.
    ''' </summary>
    Sub Read_Segment5(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim receiveddata As String = ""
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD050001"
        Dim Bcc As String = HexString(strData)
        Dim DssipString As String
        DssipString = Chr(2) & strData & Chr(3) & Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        Dim DssipByteString As String = New String(DssipString.ToCharArray) & Chr(0)
        ' From here on the reply is collected with non-blocking ReadExisting calls after fixed
        ' sleeps, instead of ReadLine. Only bytes that arrived within the waits are seen.
        ComPort.DiscardInBuffer()
        ComPort.Write(DssipByteString.ToCharArray, 0, DssipByteString.Length)
        System.Threading.Thread.Sleep(20)
        receiveddata = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        ' An empty first read gets one more 20 ms wait before the length check.
        If receiveddata = "" Then
            System.Threading.Thread.Sleep(20)
            receiveddata = ComPort.ReadExisting()
        End If
        ' A reply whose trimmed length is under 14 is treated as partial. Two further reads, each
        ' after 10 ms, are appended; the second read runs only if the text is still under 14
        ' characters. The recheck uses the untrimmed length.
        If Microsoft.VisualBasic.Len(Trim(receiveddata)) < 14 Then
            strPart1 = ""
            strPart2 = ""
            strPart3 = ""
            strPart1 = receiveddata
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 & strPart2
            If Microsoft.VisualBasic.Len(strPart1) < 14 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 & strPart3
            If CheckMeterReceivedData(strPart1) = True Then
                ' The one 4-character field at position 6 is the whole payload.
                Signal_Gainfact = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
            Else
                ' ReadExisting keeps any line terminator, so the second-to-last character is used
                ' as the error code. A reply under two characters carries no code and is not
                ' shown.
                If Len(strPart1) > 1 Then
                    DisplayErrorMsg(Mid$(strPart1, Len(strPart1) - 1, 1))
                End If
            End If
        Else
            ' Here the reply is at least 14 characters long, so Len - 1 is a valid start and the
            ' error character can always be taken.
            If CheckMeterReceivedData(receiveddata) = True Then
                Signal_Gainfact = ConvertHexadecimalToDecimal(Mid(receiveddata, 6, 4))
            Else
                DisplayErrorMsg(Mid$(receiveddata, Len(receiveddata) - 1, 1))
            End If
        End If
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()

    End Sub

    ''' <summary>
    ''' Reads the first of four segment 7 sub-blocks, selected by the 00 after 07 in the command. It
    ''' stores a 4-character field in matrix_1 and an 8-character field in strGainFactor_Value1,
    ''' both as raw text. Gain2 to Gain4 repeat this with sub-blocks 01 to 03 and their own
    ''' variables.
    ''' </summary>
    Sub Read_Segment7_Gain1(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim receiveddata As String = ""
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD070001"
        Dim Bcc As String = HexString(strData)
        Dim DssipString As String
        DssipString = Chr(2) & strData & Chr(3) & Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        Dim DssipByteString As String = New String(DssipString.ToCharArray) & Chr(0)
        ComPort.DiscardInBuffer()
        ComPort.Write(DssipByteString.ToCharArray, 0, DssipByteString.Length)
        System.Threading.Thread.Sleep(20)
        receiveddata = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        If receiveddata = "" Then
            System.Threading.Thread.Sleep(20)
            receiveddata = ComPort.ReadExisting()
        End If
        ' A reply of 32 characters or more counts as complete. A shorter one is topped up by up to
        ' two more 10 ms reads, as in segment 5.
        If Microsoft.VisualBasic.Len(Trim(receiveddata)) < 32 Then
            strPart1 = ""
            strPart2 = ""
            strPart3 = ""
            strPart1 = receiveddata
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 & strPart2
            If Microsoft.VisualBasic.Len(strPart1) < 32 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 & strPart3
            If CheckMeterReceivedData(strPart1) = True Then
                ' The fields are kept as hex text without conversion. Mid returns a shorter string
                ' if the reply ends early.
                matrix_1 = Mid$(strPart1, 6, 4)
                strGainFactor_Value1 = Mid$(strPart1, 10, 8)

            Else
                ' The raw rejected reply is placed in the shared ErrString before
                ' WriteErrorDataToFile is called, so ErrString must be set first.
                ErrString = strPart1
                WriteErrorDataToFile()
            End If
        Else
            If CheckMeterReceivedData(receiveddata) = True Then
                matrix_1 = Mid$(receiveddata, 6, 4)
                strGainFactor_Value1 = Mid$(receiveddata, 10, 8)
            Else
                ErrString = receiveddata
                WriteErrorDataToFile()
            End If
        End If
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
    End Sub

    ''' <summary>
    ''' Same exchange as Gain1, for sub-block 01, filling matrix_2 and strGainFactor_Value2.
    ''' </summary>
    Sub Read_Segment7_Gain2(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim receiveddata As String = ""
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD070101"
        Dim Bcc As String = HexString(strData)
        Dim DssipString As String
        DssipString = Chr(2) & strData & Chr(3) & Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        Dim DssipByteString As String = New String(DssipString.ToCharArray) & Chr(0)
        ComPort.DiscardInBuffer()
        ComPort.Write(DssipByteString.ToCharArray, 0, DssipByteString.Length)
        System.Threading.Thread.Sleep(20)
        receiveddata = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        If receiveddata = "" Then
            System.Threading.Thread.Sleep(20)
            receiveddata = ComPort.ReadExisting()
        End If
        If Microsoft.VisualBasic.Len(Trim(receiveddata)) < 32 Then
            strPart1 = ""
            strPart2 = ""
            strPart3 = ""
            strPart1 = receiveddata
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 & strPart2
            If Microsoft.VisualBasic.Len(strPart1) < 32 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 & strPart3
            If CheckMeterReceivedData(strPart1) = True Then
                matrix_2 = Mid$(strPart1, 6, 4)
                strGainFactor_Value2 = Mid$(strPart1, 10, 8)

            Else
                ErrString = strPart1
                WriteErrorDataToFile()
            End If
        Else
            If CheckMeterReceivedData(receiveddata) = True Then
                matrix_2 = Mid$(receiveddata, 6, 4)
                strGainFactor_Value2 = Mid$(receiveddata, 10, 8)
            Else
                ErrString = receiveddata
                WriteErrorDataToFile()
            End If
        End If
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
    End Sub

    ''' <summary>
    ''' Same exchange as Gain1, for sub-block 02, filling matrix_3 and strGainFactor_Value3.
    ''' </summary>
    Sub Read_Segment7_Gain3(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim receiveddata As String = ""
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD070201"
        Dim Bcc As String = HexString(strData)
        Dim DssipString As String
        DssipString = Chr(2) & strData & Chr(3) & Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        Dim DssipByteString As String = New String(DssipString.ToCharArray) & Chr(0)
        ComPort.DiscardInBuffer()
        ComPort.Write(DssipByteString.ToCharArray, 0, DssipByteString.Length)
        System.Threading.Thread.Sleep(20)
        receiveddata = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        If receiveddata = "" Then
            System.Threading.Thread.Sleep(20)
            receiveddata = ComPort.ReadExisting()
        End If
        If Microsoft.VisualBasic.Len(Trim(receiveddata)) < 32 Then
            strPart1 = ""
            strPart2 = ""
            strPart3 = ""
            strPart1 = receiveddata
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 & strPart2
            If Microsoft.VisualBasic.Len(strPart1) < 32 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 & strPart3
            If CheckMeterReceivedData(strPart1) = True Then
                matrix_3 = Mid$(strPart1, 6, 4)
                strGainFactor_Value3 = Mid$(strPart1, 10, 8)

            Else
                ErrString = strPart1
                WriteErrorDataToFile()
            End If
        Else
            If CheckMeterReceivedData(receiveddata) = True Then
                matrix_3 = Mid$(receiveddata, 6, 4)
                strGainFactor_Value3 = Mid$(receiveddata, 10, 8)
            Else
                ErrString = receiveddata
                WriteErrorDataToFile()
            End If
        End If
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
    End Sub
    ''' <summary>
    ''' Same exchange as Gain1, for sub-block 03, filling matrix_4 and strGainFactor_Value4.
    ''' </summary>
    Sub Read_Segment7_Gain4(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim receiveddata As String = ""
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD070301"
        Dim Bcc As String = HexString(strData)
        Dim DssipString As String
        DssipString = Chr(2) & strData & Chr(3) & Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        Dim DssipByteString As String = New String(DssipString.ToCharArray) & Chr(0)
        ComPort.DiscardInBuffer()
        ComPort.Write(DssipByteString.ToCharArray, 0, DssipByteString.Length)
        System.Threading.Thread.Sleep(20)
        receiveddata = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        If receiveddata = "" Then
            System.Threading.Thread.Sleep(20)
            receiveddata = ComPort.ReadExisting()
        End If
        If Microsoft.VisualBasic.Len(Trim(receiveddata)) < 32 Then
            strPart1 = ""
            strPart2 = ""
            strPart3 = ""
            strPart1 = receiveddata
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 & strPart2
            If Microsoft.VisualBasic.Len(strPart1) < 32 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 & strPart3
            If CheckMeterReceivedData(strPart1) = True Then
                matrix_4 = Mid$(strPart1, 6, 4)
                strGainFactor_Value4 = Mid$(strPart1, 10, 8)

            Else
                ErrString = strPart1
                WriteErrorDataToFile()
            End If
        Else
            If CheckMeterReceivedData(receiveddata) = True Then
                matrix_4 = Mid$(receiveddata, 6, 4)
                strGainFactor_Value4 = Mid$(receiveddata, 10, 8)
            Else
                ErrString = receiveddata
                WriteErrorDataToFile()
            End If
        End If
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()

    End Sub
    ''' <summary>
    ''' Reads segment 8, keeps the whole accepted reply in strCalibString and cuts three 8-character
    ''' text fields from it at positions 6, 14 and 22 into strVout, strTamb and strStatusCode. A
    ''' reply needs at least 29 characters for the last field to be complete. Like segments 5 and 7,
    ''' it has no exception handling of its own.
    ''' </summary>
    Sub Read_Segment8(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim receiveddata As String = ""
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD080003"
        Dim Bcc As String = HexString(strData)
        Dim DssipString As String
        DssipString = Chr(2) & strData & Chr(3) & Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        Dim DssipByteString As String = New String(DssipString.ToCharArray) & Chr(0)
        ComPort.DiscardInBuffer()
        ComPort.Write(DssipByteString.ToCharArray, 0, DssipByteString.Length)
        System.Threading.Thread.Sleep(20)
        receiveddata = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        If receiveddata = "" Then
            System.Threading.Thread.Sleep(20)
            receiveddata = ComPort.ReadExisting()
        End If
        ' The same 32-character threshold as segment 7 decides whether extra reads are needed.
        If Microsoft.VisualBasic.Len(Trim(receiveddata)) < 32 Then
            strPart1 = ""
            strPart2 = ""
            strPart3 = ""
            strPart1 = receiveddata
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 & strPart2
            If Microsoft.VisualBasic.Len(strPart1) < 32 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 & strPart3
            If CheckMeterReceivedData(strPart1) = True Then
                strCalibString = ""
                ' The full reply text is kept alongside the three fields cut from it.
                strCalibString = strPart1
                strVout = Mid$(strPart1, 6, 8)
                strTamb = Mid$(strPart1, 14, 8)
                strStatusCode = Mid$(strPart1, 22, 8)
            Else
                ErrString = strPart1
                WriteErrorDataToFile()
            End If
        Else
            If CheckMeterReceivedData(receiveddata) = True Then
                strCalibString = ""
                strCalibString = receiveddata
                strVout = Mid$(receiveddata, 6, 8)
                strTamb = Mid$(receiveddata, 14, 8)
                strStatusCode = Mid$(receiveddata, 22, 8)
            Else
                ' A rejected reply is logged through ErrString and WriteErrorDataToFile, and the
                ' previous field values are left as they were.
                ErrString = receiveddata
                WriteErrorDataToFile()
            End If
        End If
        ' The buffers are cleared on every path, including after a rejected reply.
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
    End Sub

End Module
