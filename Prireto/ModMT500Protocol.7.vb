' Polls MT500-protocol devices over a serial port for several register segments and copies the
' decoded replies into module-level variables. Each routine turns the decimal device address into
' two hex characters and appends a read command with a register and a word count. It frames that
' as STX, command, ETX, a two-character checksum taken from totstrvalue, and NUL, then writes it
' and waits briefly before reading. CheckMeterReceivedData validates each reply; hex fields at
' fixed character positions are then converted to decimal and stored per device address. The
' routines share strData, strPart1-3, ErrorCode, ExcaptionCd and OldAddress with the rest of the
' module, so the values left behind always belong to the most recent call.
Imports System.Threading
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.IO

Partial Module ModMT500Protocol

    'PART-IX (Absolute Addr :3150 to :31AF) ==> Page 52 (MT500 PROTOCOL)

    Public Sub Read_Segment15_old(ByVal strAdd As String, ByVal ComPort As SerialPort)
        ' Reads two words from register 0F using ReadExisting with short timed retries instead of
        ' ReadLine, and stores the laser-control and output-mA fields; reply errors go to
        ' DisplayErrorMsg rather than ErrorCode.
        Dim strNewData, strNewDataLength As String
        Dim str1 As String
        Dim strEO_Text As String
        strEO_Text = ""
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        ' The address arrives as decimal text, and CInt throws on non-numeric input. The padded
        ' hex form (e.g. 10 becomes "0A") is both sent and later matched against PyroAdd1-4.
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' Command body is address, "RD", register 0F and word count 0002.
        strData = strAdd & "RD0F0002"
        ' strNewData is not used afterwards; the checksum below is taken from the module-level
        ' totstrvalue, read right after this call.
        strNewData = HexString(strData)
        strNewDataLength = Hex(CInt(totstrvalue + 3))
        ' Keeps characters 2 and 3 of the hex text; for a three-digit result such as &H1A5 that is
        ' "A5", the low byte, while a two-digit result leaves only one character.
        strNewDataLength = Mid(strNewDataLength, 2, 2)
        str1 = Chr(&H2) & strData & Chr(&H3) & strNewDataLength
        str1 = str1 & Chr(&H0)
        ' Stale bytes are dropped before writing so the reads below see only this reply.
        ComPort.DiscardInBuffer()
        ComPort.Write(str1, 0, str1.Length)
        System.Threading.Thread.Sleep(20)
        strEO_Text = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""

        ' Nothing arrived within 20 ms, so one more 20 ms wait and read is tried.
        If strEO_Text = "" Then
            System.Threading.Thread.Sleep(20)
            strEO_Text = ComPort.ReadExisting()
        End If
        ' 25 characters counts as a complete reply; shorter text is topped up with up to two more
        ' reads 10 ms apart, and the third read happens only if the text is still short.
        If Not Len(Trim(strEO_Text)) >= 25 Then
            strPart1 = ""
            strPart2 = ""
            strPart3 = ""
            strPart1 = strEO_Text
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting
            strPart1 = strPart1 & strPart2
            If Not Len(strPart1) >= 25 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting
            End If
            strPart1 = strPart1 & strPart3
            ' Every PyroAdd case stores into the same _1 variables: characters 6-9 and 10-13 of
            ' the reply are two 4-digit hex words.
            If CheckMeterReceivedData(strPart1) = True Then
                Select Case strAdd
                    Case PyroAdd1
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid$(strPart1, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid$(strPart1, 10, 4))
                    Case PyroAdd2
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid$(strPart1, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid$(strPart1, 10, 4))
                    Case PyroAdd3
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid$(strPart1, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid$(strPart1, 10, 4))
                    Case PyroAdd4
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid$(strPart1, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid$(strPart1, 10, 4))
                End Select

            Else
                ' Passes the second-to-last reply character; Math.Max keeps the start at 1 so a
                ' reply of zero or one character does not make Mid throw.
                Call DisplayErrorMsg(Mid$(strPart1, Math.Max(Len(strPart1) - 1, 1), 1))
            End If
        Else
            If CheckMeterReceivedData(strEO_Text) = True Then
                Select Case strAdd
                    Case PyroAdd1
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid$(strEO_Text, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid$(strEO_Text, 10, 4))
                    Case PyroAdd2
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid$(strEO_Text, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid$(strEO_Text, 10, 4))
                    Case PyroAdd3
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid$(strEO_Text, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid$(strEO_Text, 10, 4))
                    Case PyroAdd4
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid$(strEO_Text, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid$(strEO_Text, 10, 4))
                End Select
            Else
                ' Here the trimmed reply is at least 25 characters, so Len - 1 is always a valid
                ' start.
                Call DisplayErrorMsg(Mid$(strEO_Text, Len(strEO_Text) - 1, 1))
            End If
        End If

        ' Both buffers are cleared so leftovers do not leak into the next command.
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
    End Sub

    ''' <summary>
    ''' Same exchange as Read_Segment15_old for register 10, two words. Only a device matching
    ''' PyroAdd1 gets strLF_Memory and strSetReset_EEPROM; any other address leaves them unchanged.
    ''' </summary>
    Public Sub Read_Segment16(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strNewData, strNewDataLength As String
        Dim str1 As String
        Dim strEO_Text As String
        strEO_Text = ""
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD100002"
        strNewData = HexString(strData)
        strNewDataLength = Hex(CInt(totstrvalue + 3))
        strNewDataLength = Mid(strNewDataLength, 2, 2)
        str1 = Chr(&H2) & strData & Chr(&H3) & strNewDataLength
        str1 = str1 & Chr(&H0)
        ComPort.DiscardInBuffer()
        ComPort.Write(str1, 0, str1.Length)
        System.Threading.Thread.Sleep(20)
        strEO_Text = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""

        If strEO_Text = "" Then
            System.Threading.Thread.Sleep(20)
            strEO_Text = ComPort.ReadExisting()
        End If
        If Not Len(Trim(strEO_Text)) >= 25 Then
            strPart1 = ""
            strPart2 = ""
            strPart3 = ""
            strPart1 = strEO_Text
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting
            strPart1 = strPart1 & strPart2
            If Not Len(strPart1) >= 25 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting
            End If
            strPart1 = strPart1 & strPart3
            If CheckMeterReceivedData(strPart1) = True Then
                Select Case strAdd
                    Case PyroAdd1
                        strLF_Memory = ConvertHexadecimalToDecimal(Mid$(strPart1, 6, 4))
                        strSetReset_EEPROM = ConvertHexadecimalToDecimal(Mid$(strPart1, 10, 4))
                End Select

            Else
                Call DisplayErrorMsg(Mid$(strPart1, Math.Max(Len(strPart1) - 1, 1), 1))
            End If
        Else
            If CheckMeterReceivedData(strEO_Text) = True Then
                Select Case strAdd
                    Case PyroAdd1
                        strLF_Memory = ConvertHexadecimalToDecimal(Mid$(strEO_Text, 6, 4))
                        strSetReset_EEPROM = ConvertHexadecimalToDecimal(Mid$(strEO_Text, 10, 4))
                End Select
            Else
                Call DisplayErrorMsg(Mid$(strEO_Text, Len(strEO_Text) - 1, 1))
            End If
        End If

        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
    End Sub

    ''' <summary>
    ''' Reads one word from register 11 at the offset given in str and stores an 8-character hex
    ''' field in strHghTemp. Failures are reported through ErrorCode and ExcaptionCd rather than a
    ''' message.
    ''' </summary>
    Public Sub Read_Segment17_HighTemperature(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal str As String)
        Dim strNewData, strNewDataLength As String
        Dim str1 As String
        Dim strEO_Text As String
        Dim strRegAdd As String
        strEO_Text = ""
        strRegAdd = ""
        ' Hex converts str to a number first, so it must be numeric text; e.g. "50" gives "32",
        ' and a value below 16 is padded to two characters.
        strRegAdd = Hex(str)
        If Len(strRegAdd) = 1 Then
            strRegAdd = "0" & strRegAdd
        End If
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' e.g. device 1 and offset 50 give "01RD113201".
        strData = strAdd & "RD11" & strRegAdd & "01"
        strNewData = HexString(strData)
        strNewDataLength = Hex(CInt(totstrvalue + 3))
        strNewDataLength = Mid(strNewDataLength, 2, 2)
        str1 = Chr(&H2) & strData & Chr(&H3) & strNewDataLength
        str1 = str1 & Chr(&H0)
        ' ErrorCode and strHghTemp are reset so a rejected reply leaves 0. ExcaptionCd is not
        ' reset here and keeps any earlier value unless an exception below sets it.
        ErrorCode = 0
        strPart1 = ""
        strHghTemp = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(str1, 0, str1.Length)
            System.Threading.Thread.Sleep(20)
            ' ReadLine blocks until the port's NewLine text arrives or ReadTimeout expires, which
            ' lands in the TimeoutException handler.
            strPart1 = ComPort.ReadLine
            If CheckMeterReceivedData(strPart1) = True Then
                Select Case strAdd
                    Case PyroAdd1
                        ' Eight hex characters starting at position 6 form one value.
                        strHghTemp = ConvertHexadecimalToDecimal(Mid$(strPart1, 6, 8))
                    Case PyroAdd2
                        strHghTemp = ConvertHexadecimalToDecimal(Mid$(strPart1, 6, 8))
                End Select
            Else
                Try
                    ' The last reply character is the error code. An empty reply makes Mid's start
                    ' 0 and raises ArgumentException, and a character that can't be converted to
                    ' ErrorCode's type raises InvalidCastException; both leave ErrorCode at 0.
                    ErrorCode = Mid$(strPart1, Len(strPart1), 1)
                Catch ex As InvalidCastException

                Catch ex2 As ArgumentException

                End Try
            End If
            ' Buffers are cleared only when no port exception occurred.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex1 As UnauthorizedAccessException
            ' 1 = port access denied, 2 = port not open or otherwise unusable, 3 = read timeout.
            ExcaptionCd = 1
        Catch ex1 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex1 As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Fixed-offset form of the register 11 read (offset 32 hex, one word) that stores its
    ''' 8-character field into strResetRecord.
    ''' </summary>
    Public Sub Read_Segment17_ResetRecord(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strNewData, strNewDataLength As String
        Dim str1 As String
        Dim strEO_Text As String
        strEO_Text = ""
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD113201"
        strNewData = HexString(strData)
        strNewDataLength = Hex(CInt(totstrvalue + 3))
        strNewDataLength = Mid(strNewDataLength, 2, 2)
        str1 = Chr(&H2) & strData & Chr(&H3) & strNewDataLength
        str1 = str1 & Chr(&H0)
        ErrorCode = 0
        strPart1 = ""
        ' strHghTemp, not strResetRecord, is cleared, so strResetRecord keeps its previous value
        ' if the reply is rejected or an exception occurs.
        strHghTemp = 0

        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(str1, 0, str1.Length)
            System.Threading.Thread.Sleep(20)
            strPart1 = ComPort.ReadLine
            If CheckMeterReceivedData(strPart1) = True Then
                Select Case strAdd
                    Case PyroAdd1
                        strResetRecord = ConvertHexadecimalToDecimal(Mid$(strPart1, 6, 8))
                    Case PyroAdd2
                        strResetRecord = ConvertHexadecimalToDecimal(Mid$(strPart1, 6, 8))
                End Select
            Else
                Try
                    ErrorCode = Mid$(strPart1, Len(strPart1), 1)
                Catch ex As InvalidCastException

                Catch ex2 As ArgumentException

                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex1 As UnauthorizedAccessException

            ExcaptionCd = 1
        Catch ex1 As InvalidOperationException

            ExcaptionCd = 2
        Catch ex1 As TimeoutException

            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Reads two words from register 13 and turns them into a software version string and a sensor
    ''' type for device 1 or 2.
    ''' </summary>
    Public Sub Read_Segment19_SWVer_SensorType(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strNewData, strNewDataLength As String
        Dim str1 As String
        Dim strEO_Text As String
        strEO_Text = ""
        strPart2 = ""
        strPart3 = ""
        ' The decimal address is kept so the Select below matches PyroAdd1/2 against the unpadded
        ' decimal text, not the padded hex form the earlier routines compare.
        OldAddress = strAdd
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD130002"
        strNewData = HexString(strData)
        strNewDataLength = Hex(CInt(totstrvalue + 3))
        strNewDataLength = Mid(strNewDataLength, 2, 2)
        str1 = Chr(&H2) & strData & Chr(&H3) & strNewDataLength
        str1 = str1 & Chr(&H0)
        strPart1 = ""
        ErrorCode = 0
        ' Both error indicators start at 0, so callers can test them after the call.
        ExcaptionCd = 0

        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(str1, 0, str1.Length)
            System.Threading.Thread.Sleep(20)
            strPart1 = ComPort.ReadLine
            If CheckMeterReceivedData(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        ' Reply characters "0419" become 1049, split into "10" and "49", giving
                        ' version "10.49"; a three-digit value such as 200 gives "20.0".
                        strSeprate1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        strSeprate2 = Mid(strSeprate1, 1, 2)
                        strSeprate3 = Mid(strSeprate1, 3, 2)
                        SWVer_Dev1 = Trim(strSeprate2) & "." & Trim(strSeprate3)
                        ' Types 1-3 are rewritten as four-digit text; any other value stays in its
                        ' converted form.
                        SensorType_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                        If SensorType_Dev1 = 1 Then
                            SensorType_Dev1 = "0001"
                        ElseIf SensorType_Dev1 = 2 Then
                            SensorType_Dev1 = "0002"
                        ElseIf SensorType_Dev1 = 3 Then
                            SensorType_Dev1 = "0003"
                        End If

                    Case PyroAdd2
                        strSeprate1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        strSeprate2 = Mid(strSeprate1, 1, 2)
                        strSeprate3 = Mid(strSeprate1, 3, 2)
                        SWVer_Dev2 = Trim(strSeprate2) & "." & Trim(strSeprate3)
                        SensorType_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                        If SensorType_Dev2 = 1 Then
                            SensorType_Dev2 = "0001"
                        ElseIf SensorType_Dev2 = 2 Then
                            SensorType_Dev2 = "0002"
                        ElseIf SensorType_Dev2 = 3 Then
                            SensorType_Dev2 = "0003"
                        End If


                End Select
            Else
                Try
                    ErrorCode = Mid$(strPart1, Len(strPart1), 1)
                Catch ex As InvalidCastException

                Catch ex1 As ArgumentException

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex1 As UnauthorizedAccessException

            ExcaptionCd = 1
        Catch ex1 As InvalidOperationException

            ExcaptionCd = 2
        Catch ex1 As TimeoutException

            ExcaptionCd = 3
        Catch ex As IO.IOException
            ' IO errors on the port are reported with the same code as a timeout.
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Reads one word from register 14 and stores a six-character hex field for device 1 or 2 as a
    ''' six-digit, zero-padded decimal serial number.
    ''' </summary>
    Public Sub Read_Segment20_SensorSrNo(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)
        Dim strNewData, strNewDataLength As String
        Dim str1 As String
        Dim strEO_Text As String
        strEO_Text = ""
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        OldAddress = strAdd
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD140001"
        strNewData = HexString(strData)
        strNewDataLength = Hex(CInt(totstrvalue + 3))
        strNewDataLength = Mid(strNewDataLength, 2, 2)
        str1 = Chr(&H2) & strData & Chr(&H3) & strNewDataLength
        str1 = str1 & Chr(&H0)

        strPart1 = ""
        ExcaptionCd = 0
        ErrorCode = 0

        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(str1, 0, str1.Length)
            System.Threading.Thread.Sleep(20)
            strPart1 = ComPort.ReadLine

            If CheckMeterReceivedData(strPart1) = True Then

                ' Matches on the original decimal address kept in OldAddress.
                Select Case OldAddress
                    Case PyroAdd1
                        ' e.g. "0004D2" converts to 1234 and is padded to "001234"; results of six
                        ' or more digits are kept as they are.
                        SensorSerialNo_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 6))
                        If Len(SensorSerialNo_Dev1) = 1 Then
                            SensorSerialNo_Dev1 = "00000" & SensorSerialNo_Dev1
                        ElseIf Len(SensorSerialNo_Dev1) = 2 Then
                            SensorSerialNo_Dev1 = "0000" & SensorSerialNo_Dev1
                        ElseIf Len(SensorSerialNo_Dev1) = 3 Then
                            SensorSerialNo_Dev1 = "000" & SensorSerialNo_Dev1
                        ElseIf Len(SensorSerialNo_Dev1) = 4 Then
                            SensorSerialNo_Dev1 = "00" & SensorSerialNo_Dev1
                        ElseIf Len(SensorSerialNo_Dev1) = 5 Then
                            SensorSerialNo_Dev1 = "0" & SensorSerialNo_Dev1
                        End If
                    Case PyroAdd2
                        SensorSerialNo_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 6))
                        If Len(SensorSerialNo_Dev2) = 1 Then
                            SensorSerialNo_Dev2 = "00000" & SensorSerialNo_Dev2
                        ElseIf Len(SensorSerialNo_Dev2) = 2 Then
                            SensorSerialNo_Dev2 = "0000" & SensorSerialNo_Dev2
                        ElseIf Len(SensorSerialNo_Dev2) = 3 Then
                            SensorSerialNo_Dev2 = "000" & SensorSerialNo_Dev2
                        ElseIf Len(SensorSerialNo_Dev2) = 4 Then
                            SensorSerialNo_Dev2 = "00" & SensorSerialNo_Dev2
                        ElseIf Len(SensorSerialNo_Dev2) = 5 Then
                            SensorSerialNo_Dev2 = "0" & SensorSerialNo_Dev2
                        End If

                End Select
            Else
                Try
                    ErrorCode = Mid$(strPart1, Len(strPart1), 1)
                Catch ex As InvalidCastException

                Catch ex1 As ArgumentException

                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException

            ExcaptionCd = 1
        Catch ex1 As InvalidOperationException

            ExcaptionCd = 2
        Catch ex1 As TimeoutException

            ExcaptionCd = 3
        Catch ex As IO.IOException
            ExcaptionCd = 3
        End Try
    End Sub

End Module
