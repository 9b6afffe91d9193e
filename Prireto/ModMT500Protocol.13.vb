' Builds write commands for a device on a serial port, sends them, and checks the device's
' one-character acknowledgement; helper functions handle the hex conversion and the frame
' checksum. Each write pads the device address and a value to fixed-width hex and joins them with
' a command code. It then calls HexString, which leaves the sum of the characters' codes in the
' shared totstrvalue, and the caller turns that sum into the checksum. The frame is STX, data,
' ETX, two checksum characters and NUL, and a reply counts as accepted only when it starts with
' ACK (character 6). On acceptance the chosen setting is copied into shared module state;
' otherwise an error character from near the end of the reply goes into shared ErrCd or ErrorCode.
' Shared variables such as strData, strPart1 to strPart3 and totstrvalue are overwritten by every
' call, so two writes running at once would mix their values.
Imports System.IO.Ports
Partial Module ModMT500Protocol
#Region " VARIABLES "

#End Region ' VARIABLES

#Region " CHAPTER 7 : Write Commands "

    ''' <summary>
    ''' Writes the lock-flash-memory setting with command "WD100001"; the combo text is saved in
    ''' strLF_Memory only when the write is acknowledged and the hex address equals PyroAdd1.
    ''' </summary>
    Public Sub WriteSegment16_LockFlashMem(ByVal strAdd As String, ByVal cmbLFMem As ComboBox, ByVal ComPort As SerialPort)

        Dim strExeStr As String
        Dim strChkSumStr As String
        Dim strHexStr As String

        Dim strStringData As String = ""
        Dim RecdString As String
        Dim strRecCheckAck As Boolean

        Dim ChkStr As String

        'Converted text loading to its corresponding code.
        If cmbLFMem.SelectedIndex = 0 Then
            ' Hex of the text "0001" converts it to the number 1 and yields "1", which the padding
            ' below widens to "0001". Any other selection leaves the field empty.
            strStringData = Hex("0001")
        End If

        'Appends zeroes as per the string length 
        If Len(strStringData) = 1 Then
            strStringData = "000" + strStringData
        ElseIf Len(strStringData) = 2 Then
            strStringData = "00" + strStringData
        ElseIf Len(strStringData) = 3 Then
            strStringData = "0" + strStringData
        Else
            strStringData = strStringData
        End If

        ' The address arrives as decimal text and leaves as hex, e.g. "26" becomes "1A" and "1"
        ' stays "1", which is padded to "01" next.
        strAdd = ConvertDecimalToHexadecimal(CDbl(strAdd))

        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If

        'Implement the Write_Memspace query
        strData = strAdd + "WD100001" + strStringData

        'Implement the HexString() Procedure 
        strExeStr = HexString(strData)

        'Calculates the Checksum 
        strChkSumStr = Mid(Hex(totstrvalue + 3), 2, 2)
        strHexStr = Chr(2) + strData + Chr(3) + strChkSumStr + Chr(0)

        'Flush the content in buffer
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()

        'Write the query to the Serial Port
        ComPort.Write(strHexStr.ToCharArray(), 0, strHexStr.Length)
        ' The fixed 500 ms wait gives the device time to reply, since ReadExisting does not block
        ' and returns only what has already arrived.
        Threading.Thread.Sleep(500)

        'Receive the response against the query
        RecdString = ComPort.ReadExisting()

        'Check the Recieved Response as Acknowledgement
        If Len(Trim(RecdString)) < 6 Then
            strPart1 = RecdString
            Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 6 Then
                Threading.Thread.Sleep(5)
                strPart3 = ComPort.ReadExisting()
                strPart1 = strPart1 + strPart3
            End If
            strRecCheckAck = CheckAcknowledgement(strPart1)

            If strRecCheckAck = True Then
                ChkStr = strAdd
                Select Case ChkStr
                    Case PyroAdd1
                        strLF_Memory = cmbLFMem.Text
                    Case Else
                        'Do nothing
                End Select
            Else
                ' The error code is the character second from the end. Math.Max keeps the start at
                ' 1 when fewer than two characters arrived, and Mid then returns that single
                ' character or an empty string.
                ErrCd = Mid(strPart1, Math.Max(Len(strPart1) - 1, 1), 1)
                DisplayErrorMsg(ErrCd)
            End If
        Else
            strRecCheckAck = CheckAcknowledgement(RecdString)
            If strRecCheckAck = True Then
                ChkStr = strAdd
                Select Case ChkStr
                    Case PyroAdd1
                        strLF_Memory = cmbLFMem.Text
                    Case Else
                        'Do nothing
                End Select
            Else
                ' Here the reply has at least six characters, so the position second from the end
                ' is always valid.
                ErrCd = Mid(RecdString, Len(RecdString) - 1, 1)
                DisplayErrorMsg(ErrCd)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Follows the same flow as the flash-lock write but uses command "WD100101": entry 0 sends
    ''' "0000", entry 1 sends "0001", and an acknowledged write to PyroAdd1 stores the combo text in
    ''' strSetReset_EEPROM.
    ''' </summary>
    Public Sub WriteSegment16_SetResetEEPROM(ByVal strAdd As String, ByVal cmbSetEEPROM As ComboBox, ByVal ComPort As SerialPort)


        Dim strExeStr As String
        Dim strChkSumStr As String
        Dim strHexStr As String

        Dim strStringData As String = ""
        Dim RecdString As String
        Dim strRecCheckAck As Boolean

        Dim ChkStr As String

        'Converted text loading to its corresponding code.
        If cmbSetEEPROM.SelectedIndex = 0 Then
            ' "0000" converts to 0 and Hex gives "0", so the padding yields "0000"; an index
            ' beyond 1 leaves an empty field, which the padding below does not fill.
            strStringData = Hex("0000")
        ElseIf cmbSetEEPROM.SelectedIndex = 1 Then
            strStringData = Hex("0001")
        End If

        'Appends zeroes as per the string length 
        If Len(strStringData) = 1 Then
            strStringData = "000" + strStringData
        ElseIf Len(strStringData) = 2 Then
            strStringData = "00" + strStringData
        ElseIf Len(strStringData) = 3 Then
            strStringData = "0" + strStringData
        Else
            strStringData = strStringData
        End If

        strAdd = ConvertDecimalToHexadecimal(CDbl(strAdd))

        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If

        'Implement the Write_Memspace query
        strData = strAdd + "WD100101" + strStringData

        'Implement the HexString() Procedure 
        strExeStr = HexString(strData)

        'Calculates the Checksum 
        strChkSumStr = Mid(Hex(totstrvalue + 3), 2, 2)
        strHexStr = Chr(2) + strData + Chr(3) + strChkSumStr + Chr(0)

        'Flush the content in buffer
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()

        'Write the query to the Serial Port
        ComPort.Write(strHexStr.ToCharArray(), 0, strHexStr.Length)
        Threading.Thread.Sleep(500)

        'Receive the response against the query
        RecdString = ComPort.ReadExisting()

        'Check the Recieved Response as Acknowledgement
        If Len(Trim(RecdString)) < 6 Then
            strPart1 = RecdString
            Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 6 Then
                Threading.Thread.Sleep(5)
                strPart3 = ComPort.ReadExisting()
                strPart1 = strPart1 + strPart3
            End If
            strRecCheckAck = CheckAcknowledgement(strPart1)

            If strRecCheckAck = True Then
                ChkStr = strAdd
                Select Case ChkStr
                    Case PyroAdd1
                        strSetReset_EEPROM = cmbSetEEPROM.Text
                    Case Else
                        'Do nothing
                End Select
            Else
                ErrCd = Mid(strPart1, Math.Max(Len(strPart1) - 1, 1), 1)
                DisplayErrorMsg(ErrCd)
            End If
        Else
            strRecCheckAck = CheckAcknowledgement(RecdString)
            If strRecCheckAck = True Then
                ChkStr = strAdd
                Select Case ChkStr
                    Case PyroAdd1
                        strSetReset_EEPROM = cmbSetEEPROM.Text
                    Case Else
                        'Do nothing
                End Select
            Else
                ErrCd = Mid(RecdString, Len(RecdString) - 1, 1)
                DisplayErrorMsg(ErrCd)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches the device mode with command "WD120001" and a four-digit hex mode number. The
    ''' outcome is reported through shared variables: Flag_SwitchMode and ModeNo on success,
    ''' ErrorCode on a refused reply, and ExcaptionCd for port failures.
    ''' </summary>
    Public Sub WriteSegment18_SwitchPyrometerMode(ByVal strAdd As String, ByVal strMode As String, ByVal ComPort As SerialPort, ByVal frmName As Form)
        ' Reset first so that a caller reading ExcaptionCd afterwards sees only this call's
        ' failure, with 0 meaning none.
        ExcaptionCd = 0
        Dim strExeStr As String
        Dim strChkSumStr As String
        Dim strHexStr As String
        ' strData here is local, so this method leaves the shared frame body used by the other
        ' writes untouched.
        Dim strData As String
        Dim strValue As String
        Dim strStringData As String = ""

        Dim RecdString As String = ""
        Dim ChkString As String = ""
        Dim ChkAdd As String = ""

        ' strMode must be whole-number text; e.g. "12" gives "C", which is padded to "000C".
        strValue = Hex(CInt(strMode))

        If Len(strValue) = 1 Then
            strValue = "000" + strValue
        ElseIf Len(strValue) = 2 Then
            strValue = "00" + strValue
        ElseIf Len(strValue) = 3 Then
            strValue = "0" + strValue
        Else
            strValue = strValue
        End If

        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))

        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If

        strData = strAdd + "WD120001" + strValue
        strExeStr = HexString(strData)

        strChkSumStr = Mid(Hex(totstrvalue + 3), 2, 2)
        strHexStr = Chr(2) + strData + Chr(3) + strChkSumStr + Chr(0)
        ErrorCode = 0
        ChkAdd = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strHexStr.ToCharArray(), 0, strHexStr.Length)
            ' Unlike the other writes, this blocks until a newline arrives or the port's read
            ' timeout expires; a timeout raises TimeoutException and sets ExcaptionCd to 3.
            ChkAdd = ComPort.ReadLine()
            If CheckAcknowledgement(ChkAdd) = True Then
                ModeNo = strMode
                Flag_SwitchMode = True
            Else
                SwithStatus = False
                ' Here the error code is the last character of the reply, not the second from the
                ' end as in the segment 16 writes.
                ErrorCode = Mid(ChkAdd, Len(ChkAdd), 1)
                Flag_SwitchMode = False
            End If
            ' Clears any bytes left after the line so the next command starts with empty buffers.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch errUnauthorized As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch errInvalidOp As InvalidOperationException
            ExcaptionCd = 2
        Catch errTimeOut As TimeoutException
            ExcaptionCd = 3
        Catch errIO As IO.IOException
            ExcaptionCd = 3
        End Try

    End Sub


    ''' <summary>
    ''' strRecdStr has no declared type, so it arrives as an Object and is treated as text by Mid
    ''' and Len.
    ''' </summary>
    Public Function CheckRecdString(ByVal strRecdStr) As Boolean
        ' With errors resumed, a reply of one or two characters gives Mid a start below 1; the
        ' assignment then fails and the result stays False.
        On Error Resume Next
        strSTX = 2
        strETX = 3
        strACK = 6
        strNAK = 15

        ' A reply starting with STX returns True when ETX is third from the end. Every other
        ' reply returns False.
        If (Mid(strRecdStr, 1, 1) = Chr(2)) Then
            CheckRecdString = (Mid(strRecdStr, (Len(strRecdStr) - 2), 1) = Chr(3))
        ElseIf (Mid(strRecdStr, 1, 1) = Chr(15)) Then
            Exit Function
        Else
            CheckRecdString = False

        End If

    End Function

    ''' <summary>
    ''' Returns True only when the first character is Chr(6); an empty reply gives an empty Mid
    ''' result and so False. Each call also resets the shared control-character variables.
    ''' </summary>
    Public Function CheckAcknowledgement(ByVal strRecdStr As String) As Boolean
        strSTX = 2
        strETX = 3
        strACK = 6
        strNAK = 15

        If (Mid(strRecdStr, 1, 1) = Chr(6)) Then
            Return True
        Else
            Return False
        End If

    End Function

    'Descripiton : This function converts each character of the input string to hexadecimal and calculates the checksum.
    'Inputs      : Input Strings
    Public Function HexString(ByVal EvalString) As String
        ' Returns Nothing; its real output is totstrvalue, the sum of the character codes of the
        ' trimmed input, reset to 0 at the start of each call. E.g. "01" gives 48 + 49 = 97.
        Dim Len_Decipher, i As Integer
        Dim j, BinStr, HexStr As String

        HexStr = ""
        totstrvalue = 0
        j = 0

        EvalString = Trim(EvalString)
        Len_Decipher = Len(EvalString)

        For i = 1 To Len_Decipher
            ' Each code is turned into hex text, and CheckSum turns those two digits back into the
            ' number that is added to the total.
            BinStr = Hex(Asc(Mid(EvalString, i, 1)))
            HexStr = HexStr + " " + Hex(Asc(Mid(EvalString, i, 1)))
            totstrvalue = totstrvalue + CheckSum(BinStr)
        Next i

        Len_Decipher = Nothing
        i = Nothing
        HexStr = Nothing
        BinStr = Nothing
        j = Nothing
        Return Nothing
    End Function

    ''' <summary>
    ''' Hex rounds a fractional value to a whole number before converting, e.g. 26 gives "1A"; the
    ''' address builders above use this to turn decimal address text into hex.
    ''' </summary>
    Public Function ConvertDecimalToHexadecimal(ByVal Value As Double) As String
        Return Hex(Value)
    End Function

    ''' <summary>
    ''' Builds the hex text by repeated division by 16, storing each remainder digit least
    ''' significant first and reversing them at the end; 0 gives "0" because the loop body runs
    ''' once.
    ''' </summary>
    Public Function ConvertDecimalToHexadecimalold(ByVal Value As Double) As String

        'Converting a decimal number to a hexadecimal number
        Dim i As Integer
        Dim SixValue As Double
        Dim RevNumber As Double
        Dim CovNumber As Integer
        Dim CovAlphaNo As String()
        Dim Dcpoint As Integer
        Dim OutputVal As String

        Dim CovNoToStr As String

        SixValue = Value
        Do
            RevNumber = CDbl(SixValue / 16)

            ' Invariant culture fixes the decimal separator as a period whatever the system
            ' locale, so the fraction test behaves the same on every machine.
            Dcpoint = InStr(RevNumber.ToString(System.Globalization.CultureInfo.InvariantCulture), ".")
            If Dcpoint > 0 Then
                ' Dropping the quotient's fraction gives integer division. For 300: 300 / 16 =
                ' 18.75 becomes 18, and the remainder 12 becomes "C".
                RevNumber = Fix(RevNumber)
            End If

            ' The remainder uses the value before division; for 300 the digits collect as "C",
            ' "2", "1".
            CovNumber = CInt(SixValue Mod 16)

            ReDim Preserve CovAlphaNo(i)
            CovAlphaNo(i) = NoToHex(CovNumber)

            i = i + 1
            SixValue = RevNumber
        Loop While (RevNumber > 0)


        ' Reading the array from the top index down puts the most significant digit first, so 300
        ' reads back as "12C".
        For i = UBound(CovAlphaNo) To 0 Step -1
            OutputVal = OutputVal & CovAlphaNo(i)
        Next

        CovNoToStr = OutputVal

        SixValue = 0
        RevNumber = 0
        CovNumber = 0
        i = 0
        OutputVal = Nothing
        Return CovNoToStr


    End Function

    ''' <summary>
    ''' Walks from the last character, weighting each digit by 16 to the power of its distance from
    ''' the end. E.g. "1A" gives 10 + 1×16 = 26, returned as "26". Empty input gives "0", and
    ''' characters that are not hex digits count as 0 through HexToNo.
    ''' </summary>
    Public Function ConvertHexadecimalToDecimal(ByVal BinVal As String) As String

        'ConverHex to Decimal
        Dim TwoValue As Double
        Dim HexDigit As Double
        Dim CovHex As String
        Dim i As Integer
        Dim HexStrLen As Integer
        HexStrLen = Len(BinVal)

        For i = 0 To (HexStrLen - 1)
            'Take each digit and convert into corresponding decimal number
            HexDigit = HexToNo(Mid(BinVal, HexStrLen - i, 1))

            'then multiply by the weight of the power of 16 , corresponding to that digit position
            'and accumulate into Decimal value

            TwoValue = TwoValue + (HexDigit * (16 ^ (i)))
        Next i


        ' Assigning the Double to a String turns it into decimal text.
        CovHex = TwoValue

        TwoValue = 0
        HexDigit = 0
        i = 0
        HexStrLen = 0
        Return CovHex

    End Function

    ''' <summary>
    ''' Digits are returned through implicit text-to-Integer conversion; any other input matches no
    ''' case and returns the Integer default 0.
    ''' </summary>
    Public Function HexToNo(ByVal i As String) As Integer
        Select Case i
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                Return i
            Case "A", "a"
                Return 10
            Case "B", "b"
                Return 11
            Case "C", "c"
                Return 12
            Case "D", "d"
                Return 13
            Case "E", "e"
                Return 14
            Case "F", "f"
                Return 15
        End Select

    End Function

    ''' <summary>
    ''' Values 0 to 9 come back as their digit text; values outside 0 to 15 match no case and return
    ''' Nothing.
    ''' </summary>
    Public Function NoToHex(ByVal i As Integer) As String
        Select Case i
            Case 0 To 9
                Return i
            Case 10
                Return "A"
            Case 11
                Return "B"
            Case 12
                Return "C"
            Case 13
                Return "D"
            Case 14
                Return "E"
            Case 15
                Return "F"
        End Select

    End Function
#End Region

#Region " CHAPTER 2 : Procedures For Calculating Checksum"
    'Descripiton : This function used to calculate checksum for the given hex input string.
    'Inputs      : Input Hex String
    'outputs     : Decimal value 
    Public Function CheckSum(ByVal strChkSum) As Long
        ' Reads the first two characters of a hex string as a byte value, first digit times 16
        ' plus second, e.g. "57" gives 87. The digit values are held as text and converted back to
        ' numbers in the multiplication.
        Dim strTemp3, strTemp4 As String
        Dim strTemp31, strTemp41 As String

        strTemp3 = Mid(strChkSum, 1, 1)

        Select Case strTemp3
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                strTemp31 = Int(strTemp3)
            Case "A", "a"
                strTemp31 = 10
            Case "B", "b"
                strTemp31 = 11
            Case "C", "c"
                strTemp31 = 12
            Case "D", "d"
                strTemp31 = 13
            Case "E", "e"
                strTemp31 = 14
            Case "F", "f"
                strTemp31 = 15
        End Select
        strTemp4 = Mid(strChkSum, 2, 1)
        Select Case strTemp4
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                strTemp41 = Int(strTemp4)
            Case "A", "a"
                strTemp41 = 10
            Case "B", "b"
                strTemp41 = 11
            Case "C", "c"
                strTemp41 = 12
            Case "D", "d"
                strTemp41 = 13
            Case "E", "e"
                strTemp41 = 14
            Case "F", "f"
                strTemp41 = 15
        End Select

        CheckSum = strTemp31 * 16 + strTemp41

        Return CheckSum

    End Function
#End Region


End Module
