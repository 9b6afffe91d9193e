' Sends write commands to devices on a serial line, each method storing one setting at a device
' address given as a decimal string. Every method follows the same exchange. It turns the address
' into hex and pads a single digit with a zero, then joins it with a fixed command text and the
' value. It runs HexString and takes a checksum from the shared totstrvalue, frames the text
' between character codes 2 and 3, purges both port buffers, writes, waits and reads the reply. An
' acknowledged reply makes the method copy the sent value into module-level state, mostly chosen
' by matching the hex address against PyroAdd1 to PyroAdd4; otherwise a one-digit error code is
' taken from the reply, shown through DisplayErrorMsg by the earlier methods and left in ErrorCode
' and ExcaptionCd by the last two. The methods share strPart1, strPart2 and strPart3 as reply
' buffers, so two exchanges must not run at once.
Option Strict Off
Option Explicit On
Imports System.IO.Ports
Imports Microsoft.Office.Interop
Partial Module ModMT500Protocol
    ''' <summary>
    ''' Writes a gain value with command text WD0701010000 to the device at strAdd. On
    ''' acknowledgement strGainFactor_Value2 receives the whole sent text, which starts with the
    ''' padded hex address and the command text, not just the value passed in.
    ''' </summary>
    Sub WriteSegment7_Gain2(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String)
        Dim strCRC16, strSumCheck, streData As String
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        ' Pads a one-digit hex address to two characters, as "A" to "0A"; longer results are kept
        ' as they are.
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = (strAdd) & "WD0701010000" & strData
        strCRC16 = HexString((strData))
        ' The checksum is the second and third hex digits of totstrvalue + 3. For example 1234 + 3
        ' = 1237, Hex gives "4D5" and Mid keeps "D5". A sum under 256 has at most two hex digits,
        ' so Mid then returns one character or none.
        strSumCheck = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        ' The frame is character code 2, the command text, character code 3, the checksum and a
        ' trailing character code 0.
        streData = Chr(2) & (strData) & Chr(3) & (strSumCheck) & Chr(0)
        ' Both buffers are purged first so the reply read below cannot mix with bytes left from an
        ' earlier exchange.
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
        ComPort.Write(streData.ToCharArray, 0, streData.Length)
        ' ReadExisting does not wait for data, so the device gets 20 ms to answer before the first
        ' read.
        System.Threading.Thread.Sleep(20)
        Dim strValue As String
        strValue = ComPort.ReadExisting()
        ' A trimmed reply under 5 characters counts as partial. Up to two more reads, 10 ms and
        ' then 5 ms later, are appended into the shared strPart1, and the third read is made only
        ' if the total is still under 6 characters.
        If Len(Trim(strValue)) < 5 Then
            strPart1 = strValue
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 6 Then
                System.Threading.Thread.Sleep(5)
                strPart3 = ComPort.ReadExisting()
            Else
                ' Clearing strPart3 keeps text from an earlier call from being appended when the
                ' second read already gave 6 or more characters.
                strPart3 = ""
            End If
            strPart1 = strPart1 + strPart3
            If CheckAcknowledgement(CStr(strPart1)) Then
                strGainFactor_Value2 = strData
            Else
                ' On Error Resume Next covers only the conversion below. If the character is not
                ' a digit, CInt fails silently and no error code is displayed.
                On Error Resume Next
                ErrCd = CInt(Mid(strPart1, Len(strPart1) - 1, 1))
                Dim blnCodeRead As Boolean = (Err.Number = 0)
                ' Normal error handling is restored so any failure after this point is raised
                ' again.
                On Error GoTo 0
                If blnCodeRead Then DisplayErrorMsg(CStr(ErrCd))
            End If
        Else
            If CheckAcknowledgement(CStr(strValue)) Then
                strGainFactor_Value2 = strData
            Else
                ' The error code is the character before the last. For example, a 7-character
                ' reply gives Mid(strValue, 6, 1), its sixth character. No error trap is active
                ' here, so a non-digit there makes CInt throw out of this method.
                ErrCd = CInt(Mid(strValue, Len(strValue) - 1, 1))
                DisplayErrorMsg(CStr(ErrCd))
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same exchange as WriteSegment7_Gain2 with command text WD0700210000; an acknowledged reply
    ''' stores the whole sent text in strGainFactor_Value3.
    ''' </summary>
    Sub WriteSegment7_Gain3(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String)
        Dim strCRC16, strSumCheck, streData As String
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = (strAdd) & "WD0700210000" & strData
        strCRC16 = HexString((strData))
        strSumCheck = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        streData = Chr(2) & (strData) & Chr(3) & (strSumCheck) & Chr(0)
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
        ComPort.Write(streData.ToCharArray, 0, streData.Length)
        System.Threading.Thread.Sleep(20)
        Dim strValue As String
        strValue = ComPort.ReadExisting()
        If Len(Trim(strValue)) < 5 Then
            strPart1 = strValue
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 6 Then
                System.Threading.Thread.Sleep(5)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 + strPart3
            If CheckAcknowledgement(CStr(strPart1)) Then
                strGainFactor_Value3 = strData
            Else
                ' The trap stays on to the end of the method and also covers DisplayErrorMsg. If
                ' CInt fails, ErrCd keeps whatever value it held before this call.
                On Error Resume Next
                ErrCd = CInt(Mid(strPart1, Len(strPart1) - 1, 1))
                DisplayErrorMsg(CStr(ErrCd))
            End If
        Else
            If CheckAcknowledgement(CStr(strValue)) Then
                strGainFactor_Value3 = strData
            Else
                ErrCd = CInt(Mid(strValue, Len(strValue) - 1, 1))
                DisplayErrorMsg(CStr(ErrCd))
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same exchange as WriteSegment7_Gain2 with command text WD0700310000; an acknowledged reply
    ''' stores the whole sent text in strGainFactor_Value4.
    ''' </summary>
    Sub WriteSegment7_Gain4(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String)
        Dim strCRC16, strSumCheck, streData As String
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = (strAdd) & "WD0700310000" & strData
        strCRC16 = HexString((strData))
        strSumCheck = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        streData = Chr(2) & (strData) & Chr(3) & (strSumCheck) & Chr(0)
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
        ComPort.Write(streData.ToCharArray, 0, streData.Length)
        System.Threading.Thread.Sleep(20)
        Dim strValue As String
        strValue = ComPort.ReadExisting()
        If Len(Trim(strValue)) < 5 Then
            strPart1 = strValue
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 6 Then
                System.Threading.Thread.Sleep(5)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 + strPart3
            If CheckAcknowledgement(CStr(strPart1)) Then
                strGainFactor_Value4 = strData
            Else
                On Error Resume Next
                ErrCd = CInt(Mid(strPart1, Len(strPart1) - 1, 1))
                DisplayErrorMsg(CStr(ErrCd))
            End If
        Else
            If CheckAcknowledgement(CStr(strValue)) Then
                strGainFactor_Value4 = strData
            Else
                ErrCd = CInt(Mid(strValue, Len(strValue) - 1, 1))
                DisplayErrorMsg(CStr(ErrCd))
            End If
        End If

    End Sub
    ''' <summary>
    ''' Writes the seven module-level strings strCoeff_poly_A0 to strCoeff_poly_A6 in one command
    ''' with text WD0A0007, so they must be set before the call. The outcome goes to SwithStatus,
    ''' which is True only on acknowledgement.
    ''' </summary>
    Sub WriteSegment10_Coefficient_of_polynomials(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strCRC16, strSumCheck, streData As String
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        ' strData is neither a parameter nor a local here, so this assigns a variable declared
        ' outside the method and leaves the full command text in it after the call.
        strData = strAdd & "WD0A0007" & strCoeff_poly_A0 & strCoeff_poly_A1 & strCoeff_poly_A2 & strCoeff_poly_A3 & strCoeff_poly_A4 & strCoeff_poly_A5 & strCoeff_poly_A6
        strCRC16 = HexString((strData))
        strSumCheck = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        streData = Chr(2) & (strData) & Chr(3) & (strSumCheck) & Chr(0)
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
        ComPort.Write(streData.ToCharArray, 0, streData.Length)
        ' The device gets 2 seconds before the first read. Here a trimmed reply under 7 characters
        ' triggers the follow-up reads, which wait 100 ms and then 10 ms.
        System.Threading.Thread.Sleep(2000)
        Dim strValue As String
        strValue = ComPort.ReadExisting()

        If Len(Trim(strValue)) < 7 Then
            strPart1 = strValue
            System.Threading.Thread.Sleep(100)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 6 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            Else
                strPart3 = ""
            End If
            strPart1 = strPart1 + strPart3
            If CheckAcknowledgement(CStr(strPart1)) Then
                SwithStatus = True
            Else
                SwithStatus = False
                On Error Resume Next
                ErrCd = CInt(Mid(strPart1, Len(strPart1) - 1, 1))
                DisplayErrorMsg(CStr(ErrCd))
            End If
        Else
            If CheckAcknowledgement(CStr(strValue)) Then
                SwithStatus = True
            Else
                SwithStatus = False
                ErrCd = CInt(Mid(strValue, Len(strValue) - 1, 1))
                DisplayErrorMsg(CStr(ErrCd))
            End If
        End If


    End Sub
    ''' <summary>
    ''' Writes a model number with command text WD0E0001, followed by two characters of code 20. It
    ''' is kept in strSModelNumber only when the padded hex address equals PyroAdd1; an
    ''' acknowledgement from any other address stores nothing.
    ''' </summary>
    Sub WriteSegment14_SModel(ByVal strAdd As String, ByVal ModelNo As String, ByVal ComPort As SerialPort)
        Dim strCRC16, strSumCheck, streData As String
        strAdd = ConvertDecimalToHexadecimal(CDbl(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD0E0001" & ModelNo & Chr(20) & Chr(20)
        strCRC16 = HexString((strData))
        strSumCheck = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        streData = Chr(2) & (strData) & Chr(3) & (strSumCheck) & Chr(0)
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
        ComPort.Write(streData.ToCharArray, 0, streData.Length)
        ' The device gets 500 ms before the first read, and a trimmed reply under 6 characters
        ' triggers the follow-up reads.
        System.Threading.Thread.Sleep(500)
        Dim strValue As String
        strValue = ComPort.ReadExisting()

        If Len(Trim(strValue)) < 6 Then
            strPart1 = strValue
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 6 Then
                System.Threading.Thread.Sleep(5)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 + strPart3
            If CheckAcknowledgement(CStr(strPart1)) Then
                ' strAdd now holds the padded hex text, so the match against PyroAdd1 compares
                ' that form.
                Select Case strAdd
                    Case PyroAdd1
                        strSModelNumber = ModelNo
                    Case Else
                End Select
            Else
                ' With 0 or 1 characters, Len - 1 would be below 1, which Mid rejects, so no code
                ' is shown for such a reply.
                If Len(strPart1) > 1 Then
                    ErrCd = CInt(Mid(strPart1, Len(strPart1) - 1, 1))
                    DisplayErrorMsg(CStr(ErrCd))
                End If
            End If
        Else
            If CheckAcknowledgement(CStr(strValue)) Then
                Select Case strAdd
                    Case PyroAdd1
                        strSModelNumber = ModelNo
                    Case Else
                End Select
            Else
                ErrCd = CInt(Mid(strValue, Len(strValue) - 1, 1))
                DisplayErrorMsg(CStr(ErrCd))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Switches the laser setting from the cmbLaser selection with command text WD0F0001. On
    ''' acknowledgement it records the combo text in strLaserCntrl_1 to strLaserCntrl_4 by address.
    ''' </summary>
    Sub WriteSegment15_LaserCntrl(ByVal strAdd As String, ByVal cmbLaser As ComboBox, ByVal ComPort As SerialPort)
        Dim strCRC16, strSumCheck, streData As String
        Dim strOption As String = ""
        If cmbLaser.SelectedIndex = 0 Then
            ' Hex converts the string to the number 1 and returns "1", which the padding below
            ' widens to "0001". Index 1 likewise yields "0" and then "0000".
            strOption = Hex("0001")
        ElseIf cmbLaser.SelectedIndex = 1 Then
            strOption = Hex("0000")
        End If
        ' With any other selection, such as none, strOption stays empty, matches none of these
        ' lengths and is sent as an empty value.
        If Len(strOption) = 1 Then
            strOption = "000" & strOption
        ElseIf Len(strOption) = 2 Then
            strOption = "00" & strOption
        ElseIf Len(strOption) = 3 Then
            strOption = "0" & strOption
        Else
            strOption = strOption
        End If

        strAdd = ConvertDecimalToHexadecimal(CDbl(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD0F0001" & strOption
        strCRC16 = HexString((strData))
        strSumCheck = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        streData = Chr(2) & (strData) & Chr(3) & (strSumCheck) & Chr(0)
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
        ComPort.Write(streData.ToCharArray, 0, streData.Length)
        System.Threading.Thread.Sleep(500)
        Dim strValue As String
        strValue = ComPort.ReadExisting()
        If Len(Trim(strValue)) < 6 Then
            strPart1 = strValue
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 6 Then
                System.Threading.Thread.Sleep(5)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 + strPart3
            ' An address matching none of PyroAdd1 to PyroAdd4 is acknowledged but records
            ' nothing.
            If CheckAcknowledgement(CStr(strPart1)) Then
                Select Case strAdd
                    Case PyroAdd1
                        strLaserCntrl_1 = cmbLaser.Text
                    Case PyroAdd2
                        strLaserCntrl_2 = cmbLaser.Text
                    Case PyroAdd3
                        strLaserCntrl_3 = cmbLaser.Text
                    Case PyroAdd4
                        strLaserCntrl_4 = cmbLaser.Text

                End Select
            Else
                If Len(strPart1) > 1 Then
                    ErrCd = CInt(Mid(strPart1, Len(strPart1) - 1, 1))
                    DisplayErrorMsg(CStr(ErrCd))
                End If
            End If
        Else
            If CheckAcknowledgement(CStr(strValue)) Then
                Select Case strAdd
                    Case PyroAdd1
                        strLaserCntrl_1 = cmbLaser.Text
                    Case PyroAdd2
                        strLaserCntrl_2 = cmbLaser.Text
                    Case PyroAdd3
                        strLaserCntrl_3 = cmbLaser.Text
                    Case PyroAdd4
                        strLaserCntrl_4 = cmbLaser.Text
                End Select
            Else
                ErrCd = CInt(Mid(strValue, Len(strValue) - 1, 1))
                DisplayErrorMsg(CStr(ErrCd))
            End If

        End If

    End Sub


    ''' <summary>
    ''' Sets the output range from index 0, 1 or 2 of cmbOutput with command text WD0F0101. It
    ''' reports through ErrorCode and ExcaptionCd instead of displaying a message, and on
    ''' acknowledgement stores the combo text in strOutput_mA_1 to strOutput_mA_4.
    ''' </summary>
    Sub WriteSegment15_OutputRange(ByVal strAdd As String, ByVal cmbOutput As ComboBox, ByVal ComPort As SerialPort)
        Dim strCRC16, strSumCheck, streData As String
        Dim strOption As String = ""
        strPart1 = ""
        strPart2 = ""
        Dim strValue As String = ""
        If cmbOutput.SelectedIndex = 0 Then
            strOption = Hex("0000")
        ElseIf cmbOutput.SelectedIndex = 1 Then
            strOption = Hex("0001")
        ElseIf cmbOutput.SelectedIndex = 2 Then
            strOption = Hex("0002")
        End If
        If Len(strOption) = 1 Then
            strOption = "000" & strOption
        ElseIf Len(strOption) = 2 Then
            strOption = "00" & strOption
        ElseIf Len(strOption) = 3 Then
            strOption = "0" & strOption
        Else
            strOption = strOption
        End If
        ' Under Option Strict Off, Hex converts the decimal address string directly: "12" becomes
        ' "C" and then "0C".
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD0F0101" & strOption
        strCRC16 = HexString((strData))
        strSumCheck = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        streData = Chr(2) & (strData) & Chr(3) & (strSumCheck) & Chr(0)
        ' Both result codes are reset so the caller sees only this call's outcome: ErrorCode from
        ' the reply and ExcaptionCd from a caught port exception.
        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(streData.ToCharArray, 0, streData.Length)
            System.Threading.Thread.Sleep(500)
            ' ReadLine blocks until the port's NewLine text arrives or ReadTimeout passes, and a
            ' timeout goes to the TimeoutException handler. The returned text excludes the NewLine
            ' characters.
            strValue = ComPort.ReadLine()
            If CheckAcknowledgement(CStr(strValue)) Then
                Select Case strAdd
                    Case PyroAdd1
                        strOutput_mA_1 = cmbOutput.Text
                    Case PyroAdd2
                        strOutput_mA_2 = cmbOutput.Text
                    Case PyroAdd3
                        strOutput_mA_3 = cmbOutput.Text
                    Case PyroAdd4
                        strOutput_mA_4 = cmbOutput.Text
                End Select
            Else
                ' Here the error code is the last character of the returned line, not the one
                ' before it as in the methods above.
                ErrorCode = CInt(Mid(strValue, Len(strValue), 1))

            End If
            ' The buffers are purged again so leftover reply bytes do not reach the next exchange;
            ' this runs only when no exception was raised.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ' The exception codes are 1 for denied access to the port, 2 for an invalid port
            ' operation such as using a closed port, and 3 for a read timeout.
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    ''' <summary>
    ''' Same exchange as WriteSegment15_OutputRange with command text WD0F0301 and two options:
    ''' index 0 sends "0000" and index 1 sends "0001". An acknowledgement stores the combo text in
    ''' Comm_Dev1 to Comm_Dev4 by address.
    ''' </summary>
    Sub WriteSegment15_COMM_MODE(ByVal strAdd As String, ByVal cmbOutput As ComboBox, ByVal ComPort As SerialPort)
        Dim strCRC16, strSumCheck, streData As String
        Dim strOption As String = ""
        strPart1 = ""
        strPart2 = ""
        Dim strValue As String = ""
        If cmbOutput.SelectedIndex = 0 Then
            strOption = Hex("0000")
        ElseIf cmbOutput.SelectedIndex = 1 Then
            strOption = Hex("0001")
        End If
        If Len(strOption) = 1 Then
            strOption = "000" & strOption
        ElseIf Len(strOption) = 2 Then
            strOption = "00" & strOption
        ElseIf Len(strOption) = 3 Then
            strOption = "0" & strOption
        Else
            strOption = strOption
        End If
        ' The address string is converted with Hex directly, as in WriteSegment15_OutputRange,
        ' rather than through ConvertDecimalToHexadecimal.
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD0F0301" & strOption
        strCRC16 = HexString((strData))
        strSumCheck = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        streData = Chr(2) & (strData) & Chr(3) & (strSumCheck) & Chr(0)
        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(streData.ToCharArray, 0, streData.Length)
            System.Threading.Thread.Sleep(500)
            strValue = ComPort.ReadLine()
            If CheckAcknowledgement(CStr(strValue)) Then
                Select Case strAdd
                    Case PyroAdd1
                        Comm_Dev1 = cmbOutput.Text
                    Case PyroAdd2
                        Comm_Dev2 = cmbOutput.Text
                    Case PyroAdd3
                        Comm_Dev3 = cmbOutput.Text
                    Case PyroAdd4
                        Comm_Dev4 = cmbOutput.Text
                End Select
            Else
                ' The last character of the line becomes ErrorCode; nothing is displayed, so the
                ' caller must check it.
                ErrorCode = CInt(Mid(strValue, Len(strValue), 1))

            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch ex As UnauthorizedAccessException
            ' Same exception codes as WriteSegment15_OutputRange, so callers can handle both
            ' methods the same way.
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
End Module
