' Polls instruments over a serial port with a framed ASCII request-and-reply exchange, and checks
' each reply before taking values from it. Each Read_Segment0 routine converts the device address
' to hex text padded to at least two characters and appends a read command. It frames this as STX,
' data, ETX, a two-character checksum and a trailing Chr(0), writes it, waits 20 ms, reads one
' line and passes it to CheckMeterReceivedData, which recomputes the checksum the same way.
' Results are not returned but left in module-level variables: the readings, ErrorCode taken from
' a rejected reply, and ExcaptionCd recording a caught port exception. Both codes are reset on
' every read, so a caller must inspect them after each call and before the next.
Option Strict Off
Option Explicit On
Imports System.IO.Ports
Imports System.Threading
Partial Module ModMT500Protocol
    ''' <summary>
    ''' Returns True only when the reply starts with STX, has ETX as its third-to-last character,
    ''' and the two characters after the first ETX equal the recomputed checksum. Every other path
    ''' reaches End Function without a Return and so yields False. That includes a reply of one or
    ''' two characters, where Mid gets a start below 1 and the ArgumentException is swallowed.
    ''' </summary>
    Function CheckMeterReceivedData(ByVal strRecdStr) As Boolean
        strSTX = 2
        strETX = 3
        strACK = 6
        strNAK = 15

        If Mid(CStr(strRecdStr), 1, 1) = Chr(2) Then
            Try
                If Mid(CStr(strRecdStr), Len(strRecdStr) - 2, 1) = Chr(3) Then
                    Dim str_oldstr, str_toStr As String
                    'check string validity
                    FindEtxPos = InStr(strRecdStr, Chr(3))
                    Dim strStxPos As Integer
                    strStxPos = InStr(strRecdStr, Chr(2))
                    ' The first character is STX, so the start is 2 and the length FindEtxPos - 2
                    ' covers exactly the characters between STX and the first ETX; for
                    ' STX,"01RD",ETX,"xx", FindEtxPos is 6 and the payload is "01RD".
                    str_toStr = Mid$(strRecdStr, strStxPos + 1, FindEtxPos - 2)

                    ' A second leading STX is dropped so it is not counted in the checksum.
                    If Mid(str_toStr, 1, 1) = Chr(2) Then
                        str_toStr = Mid(str_toStr, 2, Len(str_toStr))
                    End If

                    'Add all the values of the string in asci format
                    str_oldstr = HexString(str_toStr)
                    'add CRC value 03 to asci string
                    'totStrValue = strvalue comes from HexString() function
                    strChkSum_RecdString = Mid(Hex(totstrvalue + &H3), 2, 2)
                    If strChkSum_RecdString = Mid(CStr(strRecdStr), FindEtxPos + 1, 2) Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf Mid(CStr(strRecdStr), 1, 1) = Chr(15) Then
                    Return False
                End If
            Catch expss As InvalidCastException
            Catch exrr As ArgumentException
            End Try
        End If
    End Function


    ''' <summary>
    ''' Shows the message for status codes 1 to 14 from the matching strStatusCd_ variable. With
    ''' Option Strict Off, each comparison converts the string to a number, so a non-numeric code
    ''' raises an exception that is swallowed, and any other number shows nothing.
    ''' </summary>
    Sub DisplayStatusMsg_old(ByVal strStCD As String)
        Try
            If strStCD = 1 Then
                MsgBox(strStatusCd_1, MsgBoxStyle.Critical)
            ElseIf strStCD = 2 Then
                MsgBox(strStatusCd_2, MsgBoxStyle.Critical)
            ElseIf strStCD = 3 Then
                MsgBox(strStatusCd_3, MsgBoxStyle.Critical)
            ElseIf strStCD = 4 Then
                MsgBox(strStatusCd_4, MsgBoxStyle.Critical)
            ElseIf strStCD = 5 Then
                MsgBox(strStatusCd_5, MsgBoxStyle.Critical)
            ElseIf strStCD = 6 Then
                MsgBox(strStatusCd_6, MsgBoxStyle.Critical)
            ElseIf strStCD = 7 Then
                MsgBox(strStatusCd_7, MsgBoxStyle.Critical)
            ElseIf strStCD = 8 Then
                MsgBox(strStatusCd_8, MsgBoxStyle.Critical)
            ElseIf strStCD = 9 Then
                MsgBox(strStatusCd_9, MsgBoxStyle.Critical)
            ElseIf strStCD = 10 Then
                MsgBox(strStatusCd_10, MsgBoxStyle.Critical)
            ElseIf strStCD = 11 Then
                MsgBox(strStatusCd_11, MsgBoxStyle.Critical)
            ElseIf strStCD = 12 Then
                MsgBox(strStatusCd_12, MsgBoxStyle.Critical)
            ElseIf strStCD = 13 Then
                MsgBox(strStatusCd_13, MsgBoxStyle.Critical)
            ElseIf strStCD = 14 Then
                MsgBox(strStatusCd_14, MsgBoxStyle.Critical)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for codes 1 to 7 and the ErrCode messages; other numbers show nothing and a
    ''' non-numeric code is swallowed.
    ''' </summary>
    Sub DisplayErrorMsg(ByVal strErrCD As String)
        Try
            If strErrCD = 1 Then
                MsgBox(ErrCode1, MsgBoxStyle.Critical)
            ElseIf strErrCD = 2 Then
                MsgBox(ErrCode2, MsgBoxStyle.Critical)
            ElseIf strErrCD = 3 Then
                MsgBox(ErrCode3, MsgBoxStyle.Critical)
            ElseIf strErrCD = 4 Then
                MsgBox(ErrCode4, MsgBoxStyle.Critical)
            ElseIf strErrCD = 5 Then
                MsgBox(ErrCode5, MsgBoxStyle.Critical)
            ElseIf strErrCD = 6 Then
                MsgBox(ErrCode6, MsgBoxStyle.Critical)
            ElseIf strErrCD = 7 Then
                MsgBox(ErrCode7, MsgBoxStyle.Critical)
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Reads a temperature and stores it in PyroTemp_Dev1 or PyroTemp_Dev2, depending on whether
    ''' the original address equals PyroAdd1 or PyroAdd2; any other address stores nothing.
    ''' </summary>
    Sub Read_Segment0_Tempeature(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strNewCheckSum, strString As String
        Dim data As String = ""
        Dim Readings As String = ""
        Dim Str_OutputString As String

        ' The PyroIntTemp variables are cleared here, not the PyroTemp ones this routine writes,
        ' so PyroTemp keeps its previous value whenever the reply is rejected, the status is
        ' non-zero or the reading is zero.
        PyroIntTemp_Dev1 = ""
        PyroIntTemp_Dev2 = ""
        ExcaptionCd = 0

        ' OldAddress keeps the unconverted address because the Select Case below compares that
        ' form, not the hex text, with PyroAdd1 and PyroAdd2.
        OldAddress = strAdd
        strAdd = ConvertDecimalToHexadecimal(strAdd)
        ' Pads a single hex digit to two characters, e.g. "A" becomes "0A"; longer results are
        ' sent as they are.
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        '-----Start for Pyro----------------------------------------
        strData = strAdd & "RD" & "000002"
        strString = HexString(strData)
        'add CRC value 03 to asci string
        'totStrValue = strvalue comes from HexString() function
        strNewCheckSum = Mid(Hex(totstrvalue + 3), 2, 2)

        ' The checksum here follows the same rule CheckMeterReceivedData applies to replies.
        Str_OutputString = Chr(2) & strData & Chr(3) & strNewCheckSum & Chr(0)
        ErrorCode = 0
        strPart1 = ""
        Try
            ' Clearing the input buffer first stops a stale reply from an earlier request being
            ' read as the answer to this one.
            ComPort.DiscardInBuffer()
            ComPort.Write(Str_OutputString.ToCharArray, 0, Str_OutputString.Length)
            ' The pause gives the device time to answer; ReadLine then blocks until the port's
            ' NewLine arrives, or raises TimeoutException if a ReadTimeout is set and expires.
            Thread.Sleep(20)
            strPart1 = ComPort.ReadLine()

            If CheckMeterReceivedData(strPart1) Then

                Select Case OldAddress
                    Case PyroAdd1
                        ' Characters 6 to 9 of the reply hold the reading and 10 to 13 a status
                        ' value; a non-zero status leaves the stored temperature untouched.
                        strStatusCd = ConvertHexadecimalToDecimal(Mid(strPart1, 6 + 4, 4))
                        If strStatusCd > 0 Then
                        Else
                            Readings = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                            If Val(Readings) > 0 Then
                                ' 273 is subtracted from the converted reading, e.g. a converted
                                ' 1280 is stored as 1007; a reading of 0 is skipped and the old
                                ' value kept.
                                PyroTemp_Dev1 = CDbl(Readings) - 273
                            End If
                        End If
                    Case PyroAdd2
                        strStatusCd = ConvertHexadecimalToDecimal(Mid(strPart1, 6 + 4, 4))
                        If strStatusCd > 0 Then
                        Else
                            Readings = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                            If Val(Readings) > 0 Then
                                PyroTemp_Dev2 = CDbl(Readings) - 273
                            End If
                        End If
                End Select
            Else
                Try

                    ' The last character of a rejected reply becomes the error code. A non-digit
                    ' raises InvalidCastException and leaves ErrorCode at 0. An empty reply makes
                    ' Mid start at 0 and raise ArgumentException, which is also swallowed.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))

                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If

            ' Both buffers are emptied so bytes left from this exchange cannot be read as the next
            ' reply.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp As UnauthorizedAccessException
            ' Port exceptions are recorded instead of raised: 1 for UnauthorizedAccessException, 2
            ' for InvalidOperationException, 3 for a timeout or IOException; any other exception
            ' type reaches the caller.
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        Catch ex As System.IO.IOException
            ExcaptionCd = 3
        End Try

        '---------------------End for Pyro------------------------------------------------

    End Sub
    ''' <summary>
    ''' Sends command 000601 and stores the converted characters 6 to 9 unchanged in
    ''' PyroIntTemp_Dev1, Dev2 or Dev3 by matching the original address against PyroAdd1 to
    ''' PyroAdd3. Unlike the temperature read, it has no status check and no offset.
    ''' </summary>
    Sub Read_Segment0_InternalTemp(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strNewCheckSum, strString As String
        Dim data As String = ""
        Dim Readings As String = ""
        Dim Str_OutputString As String

        PyroIntTemp_Dev1 = ""
        PyroIntTemp_Dev2 = ""

        OldAddress = strAdd
        ' Hex converts the address string through an implicit numeric conversion, so "12" becomes
        ' "C" and then "0C"; a non-numeric address fails here, before the Try, so the exception
        ' reaches the caller.
        strAdd = Hex(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        '-----Start for Pyro----------------------------------------
        strData = strAdd & "RD" & "000601"
        strString = HexString(strData)
        'add CRC value 03 to asci string
        'totStrValue = strvalue comes from HexString() function
        strNewCheckSum = Mid(Hex(totstrvalue + 3), 2, 2)

        Str_OutputString = Chr(2) & strData & Chr(3) & strNewCheckSum & Chr(0)
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(Str_OutputString.ToCharArray, 0, Str_OutputString.Length)

            Thread.Sleep(20)
            strPart1 = ComPort.ReadLine()

            If CheckMeterReceivedData(strPart1) Then
                Select Case OldAddress
                    Case PyroAdd1
                        PyroIntTemp_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                    Case PyroAdd2
                        PyroIntTemp_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                    Case PyroAdd3
                        PyroIntTemp_Dev3 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                End Select
            Else
                Try
                    ' As in the temperature read, a digit at the end of a rejected reply becomes
                    ' ErrorCode.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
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

        '---------------------End for Pyro------------------------------------------------

    End Sub
    ''' <summary>
    ''' Command 000602 returns two values in one reply: characters 6 to 9 are stored unchanged as
    ''' PyroIntTemp, and 10 to 13 are divided by 10 as HeadTemp, e.g. a converted 253 becomes 25.3.
    ''' The device is chosen by matching the original address against PyroAdd1 to PyroAdd3.
    ''' </summary>
    Sub Read_Segment0_InternalTemp_HeadTemp(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strNewCheckSum, strString As String
        Dim data As String = ""
        Dim Readings As String = ""
        Dim Str_OutputString As String

        PyroIntTemp_Dev1 = ""
        PyroIntTemp_Dev2 = ""


        OldAddress = strAdd
        strAdd = Hex(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        '-----Start for Pyro----------------------------------------
        strData = strAdd & "RD" & "000602"
        strString = HexString(strData)
        'add CRC value 03 to asci string
        'totStrValue = strvalue comes from HexString() function
        strNewCheckSum = Mid(Hex(totstrvalue + 3), 2, 2)

        ' Here + joins text the same way & does, so this frame is built like those of the other
        ' reads.
        Str_OutputString = Chr(2) & strData & Chr(3) + strNewCheckSum + Chr(0)
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(Str_OutputString.ToCharArray, 0, Str_OutputString.Length)

            Thread.Sleep(20)
            strPart1 = ComPort.ReadLine()

            If CheckMeterReceivedData(strPart1) Then
                Select Case OldAddress
                    Case PyroAdd1
                        PyroIntTemp_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        HeadTemp_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6 + 4, 4)) / 10
                    Case PyroAdd2
                        PyroIntTemp_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        HeadTemp_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 6 + 4, 4)) / 10
                    Case PyroAdd3
                        PyroIntTemp_Dev3 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        HeadTemp_Dev3 = ConvertHexadecimalToDecimal(Mid(strPart1, 6 + 4, 4)) / 10
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ' As in the other internal reads, an IOException is not caught and propagates.
            ExcaptionCd = 3
        End Try

        '---------------------End for Pyro------------------------------------------------
    End Sub
    ''' <summary>
    ''' Sends the same 000601 request as Read_Segment0_InternalTemp but picks the target variable
    ''' from strDevNo, 1 to 3, instead of comparing the address; any other number stores nothing.
    ''' </summary>
    Sub Read_Segment0_InternalTemp_new(ByVal strDevNo As Integer, ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strNewCheckSum, strString As String
        Dim data As String = ""
        Dim Readings As String = ""
        Dim Str_OutputString As String

        ' Only Dev1 and Dev2 are cleared before the read, so PyroIntTemp_Dev3 keeps its previous
        ' value if this read is rejected or fails.
        PyroIntTemp_Dev1 = ""
        PyroIntTemp_Dev2 = ""

        OldAddress = strAdd
        strAdd = Hex(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        '-----Start for Pyro----------------------------------------
        strData = strAdd & "RD" & "000601"
        strString = HexString(strData)
        'add CRC value 03 to asci string
        'totStrValue = strvalue comes from HexString() function
        strNewCheckSum = Mid(Hex(totstrvalue + 3), 2, 2)

        Str_OutputString = Chr(2) & strData & Chr(3) & strNewCheckSum & Chr(0)
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(Str_OutputString.ToCharArray, 0, Str_OutputString.Length)

            Thread.Sleep(20)
            strPart1 = ComPort.ReadLine()

            If CheckMeterReceivedData(strPart1) Then
                If strDevNo = 1 Then
                    PyroIntTemp_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                ElseIf strDevNo = 2 Then
                    PyroIntTemp_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                ElseIf strDevNo = 3 Then
                    PyroIntTemp_Dev3 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))

                End If
            Else
                Try
                    ' A digit at the end of a rejected reply becomes ErrorCode, as in the other
                    ' reads.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp As UnauthorizedAccessException
            ' Same exception codes as the other reads; an IOException is not caught and reaches
            ' the caller.
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        End Try

        '---------------------End for Pyro------------------------------------------------

    End Sub

End Module
