' Sends single write commands to devices on a serial port and records the written value once the
' device acknowledges it. Each command is built the same way: the value is turned into hex and
' padded, the address is turned into hex and padded, and both are joined with a command code. The
' text is then framed with STX, ETX, two checksum digits and a null, written to the port, and the
' reply is checked with CheckAcknowledgement. On acknowledgement the value is copied into a
' per-device module variable, chosen by matching the caller's address against the PyroAdd
' constants. Most Subs report through shared module state (strPart1, ErrorCode, ExcaptionCd,
' OldAddress, strData), so a caller must read those before the next call overwrites them.
Option Strict Off
Option Explicit On

Imports System.IO.Ports
Imports System.Threading
Imports System.Math
Imports System.DateTime


Partial Module ModMT500Protocol


   
#Region "MT500 Write Functions "
   
    ''' <summary>
    ''' Writes PPDelayNum with command code WD030301. On acknowledgement it caches the value for
    ''' device 1 or 2; on refusal it sets ErrorCode, and on a port failure it sets ExcaptionCd.
    ''' </summary>
    Public Sub WriteSegment3_PPDelayNum(ByVal strAdd As String, ByVal PPDelayNum As String, ByVal ComPort As SerialPort)
        Dim cs As String
        Dim FinalCommandString As String
        Dim csd As String
        Dim tempvalue As String
        Dim temphex As String


        ' Hex converts the string through a number, so "300" gives "12C", which is padded to
        ' "012C". Values above FFFF keep all their digits, which makes the frame longer than four
        ' value digits.
        tempvalue = Hex(PPDelayNum)
        If Len(tempvalue) = 1 Then
            temphex = "000" & tempvalue
        ElseIf Len(tempvalue) = 2 Then
            temphex = "00" & tempvalue
        ElseIf Len(tempvalue) = 3 Then
            temphex = "0" & tempvalue
        Else
            temphex = tempvalue
        End If

        ' Keeps the caller's decimal address, because the Select Case below must compare the
        ' original address against PyroAdd1/PyroAdd2 after strAdd has been rewritten as hex.
        OldAddress = strAdd
        ' Address 12 becomes "C" and is padded to "0C". Addresses above 255 give three digits,
        ' which are sent as they are.
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' Frame body: two hex address digits, the command code, then the four value digits, e.g.
        ' "01WD030301012C".
        strData = strAdd & "WD030301" & temphex
        cs = HexString(strData)
        ' The checksum text is the second and third hex digits of totstrvalue + 3. For example,
        ' 0x1A5 gives Hex "1A5", and Mid(…, 2, 2) gives "A5". The added 3 equals the code of the
        ' Chr(&H3) byte placed after the data.
        csd = Mid(Hex(totstrvalue + 3), 2, 2)

        ' STX (0x02), body, ETX (0x03), two checksum characters, then a null byte.
        FinalCommandString = Chr(&H2) & strData & Chr(&H3) & csd & Chr(&H0)

        ' These shared results are cleared before the exchange, so stale values from a previous
        ' command cannot be read as this command's outcome.
        strPart1 = ""
        ErrorCode = 0
        ExcaptionCd = 0

        Try
            ' Clearing both buffers first keeps leftover bytes from an earlier exchange out of
            ' this reply.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write((FinalCommandString), 0, FinalCommandString.Length)
            ' ReadLine blocks until the port's NewLine arrives. If ReadTimeout passes first, the
            ' TimeoutException handler below sets ExcaptionCd to 3.
            strPart1 = ComPort.ReadLine()

            If (CheckAcknowledgement(strPart1) = True) Then
                ' An acknowledged write to an address matching neither constant updates no cache.
                Select Case OldAddress
                    Case PyroAdd1
                        PDelayNo_Dev1 = PPDelayNum
                    Case PyroAdd2
                        PDelayNo_Dev2 = PPDelayNum
                End Select

            Else
                Try
                    ' The refusal code is the reply's last character. A non-digit, or an empty
                    ' reply that makes Mid throw ArgumentException, sets ErrorCode to -1.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ie As InvalidCastException
                    ErrorCode = -1
                Catch pe As ArgumentException
                    ErrorCode = -1
                End Try
            End If
            ' Discarding again drops any bytes that followed the line just read.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch systemError As UnauthorizedAccessException

            ' 1 is access denied, 2 is an invalid operation such as a closed port, and 3 is a read
            ' timeout. Other exception types propagate to the caller.
            ExcaptionCd = 1
        Catch systemError As InvalidOperationException

            ExcaptionCd = 2
        Catch systemError As System.TimeoutException

            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Writes the combo box choice (index 0-2) with command code WD030401. On acknowledgement it
    ''' caches the box's displayed text, not its index.
    ''' </summary>
    Public Sub WriteSegment3_PPStartType(ByVal strAdd As String, ByVal cmbPPStartType As ComboBox, ByVal ComPort As SerialPort)
        Dim cs As String
        Dim FinalCommandString As String
        Dim csd As String
        Dim tempvalue As String
        Dim temphex As String = ""

        If (cmbPPStartType.SelectedIndex = 0) Then
            ' Hex of the text "0000" is "0", which is padded below to "0000", so indexes 0-2 send
            ' 0000-0002. Any other index, including -1, sends nothing and sets ErrorCode to -1.
            temphex = Hex("0000")
        ElseIf (cmbPPStartType.SelectedIndex = 1) Then
            temphex = Hex("0001")
        ElseIf (cmbPPStartType.SelectedIndex = 2) Then
            temphex = Hex("0002")
        Else
            ErrorCode = -1
            ExcaptionCd = 0
            Exit Sub
        End If

        If Len(temphex) = 1 Then
            temphex = "000" & temphex
        ElseIf Len(temphex) = 2 Then
            temphex = "00" & temphex
        ElseIf Len(temphex) = 3 Then
            temphex = "0" & temphex
        Else
            temphex = temphex
        End If

        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD030401" + temphex
        cs = HexString(strData)
        csd = Mid(Hex(totstrvalue + 3), 2, 2)
        FinalCommandString = Chr(&H2) & strData & Chr(&H3) & csd & Chr(&H0)

        ErrorCode = 0
        ExcaptionCd = 0

        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write((FinalCommandString), 0, FinalCommandString.Length)
            ' Waits 200 ms after writing before reading. ReadLine still blocks until a newline
            ' arrives or the timeout expires.
            Thread.Sleep(200)
            strPart1 = ComPort.ReadLine()
            If (CheckAcknowledgement(strPart1) = True) Then
                Select Case OldAddress
                    Case PyroAdd1
                        PTypeStart_Dev1 = cmbPPStartType.Text
                    Case PyroAdd2
                        PTypeStart_Dev2 = cmbPPStartType.Text
                End Select
            Else
                ' Here the handlers are empty, so an empty or non-digit reply leaves ErrorCode at
                ' 0, unlike WriteSegment3_PPDelayNum, which sets it to -1.
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ie As InvalidCastException

                Catch pe As ArgumentException

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch systemError As UnauthorizedAccessException

            ExcaptionCd = 1
        Catch systemError As InvalidOperationException

            ExcaptionCd = 2
        Catch systemError As System.TimeoutException

            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Writes a two-choice setting from cmbPPHolder with command code WD030501, caching the
    ''' selected text for device 1 or 2 on acknowledgement.
    ''' </summary>
    Public Sub WriteSegment3_PPHolder(ByVal strAdd As String, ByVal cmbPPHolder As ComboBox, ByVal ComPort As SerialPort)

        Dim cs As String
        Dim FinalCommandString As String
        Dim csd As String
        Dim tempvalue As String
        Dim temphex As String = ""


        ' Index 0 or 1 sends 0000 or 0001. Any other index sends nothing and sets ErrorCode to -1.
        If cmbPPHolder.SelectedIndex = 0 Then
            temphex = Hex("0000")
        ElseIf cmbPPHolder.SelectedIndex = 1 Then
            temphex = Hex("0001")
        Else
            ErrorCode = -1
            ExcaptionCd = 0
            Exit Sub
        End If

        If Len(temphex) = 1 Then
            temphex = "000" & temphex
        ElseIf Len(temphex) = 2 Then
            temphex = "00" & temphex
        ElseIf Len(temphex) = 3 Then
            temphex = "0" & temphex
        Else
            temphex = temphex
        End If

        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' The value always arrives here as "0000" or "0001", because the padding above lengthens
        ' the single Hex digit to four characters.
        strData = strAdd & "WD030501" + temphex

        cs = HexString(strData)
        csd = Mid(Hex(totstrvalue + 3), 2, 2)
        FinalCommandString = Chr(&H2) & strData & Chr(&H3) & csd & Chr(&H0)

        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write((FinalCommandString), 0, FinalCommandString.Length)
            Thread.Sleep(200)
            strPart1 = ComPort.ReadLine()
            ' As in the other Subs, a refusal takes its code from the reply's last character, and
            ' empty handlers leave ErrorCode at 0 when that character is not a digit.
            If (CheckAcknowledgement(strPart1) = True) Then
                Select Case OldAddress
                    Case PyroAdd1
                        PHolderValue_Dev1 = cmbPPHolder.Text
                    Case PyroAdd2
                        PHolderValue_Dev2 = cmbPPHolder.Text
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ie As InvalidCastException

                Catch pe As ArgumentException

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch systemError As UnauthorizedAccessException

            ExcaptionCd = 1
        Catch systemError As InvalidOperationException

            ExcaptionCd = 2
        Catch systemError As System.TimeoutException

            ExcaptionCd = 3
        End Try

    End Sub

    ''' <summary>
    ''' Writes an emissivity scaled by 1000 with command code WD040001, caching the caller's
    ''' original string for device 1 or 2.
    ''' </summary>
    Public Sub WriteSegment4_Emissivity(ByVal strAdd As String, ByVal Emiss As String, ByVal ComPort As SerialPort)
        Dim tempemiss As String
        Dim ua As String
        Dim temphex As String
        Dim cs As String
        Dim FinalCommandString As String
        Dim csd As String
        Dim tempvalue As String

        ' Under Option Strict Off the string is multiplied as a number. "0.95" gives 950, which is
        ' hex "3B6" and is sent as "03B6".
        tempvalue = Hex(Emiss * 1000)
        If Len(tempvalue) = 1 Then
            temphex = "000" & tempvalue
        ElseIf Len(tempvalue) = 2 Then
            temphex = "00" & tempvalue
        ElseIf Len(tempvalue) = 3 Then
            temphex = "0" & tempvalue
        Else
            temphex = tempvalue
        End If


        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' Command code WD040001 differs from the compensation write below, which uses WD1D0001 and
        ' a scale of 10.
        strData = strAdd & "WD040001" & temphex

        cs = HexString(strData)
        csd = Mid(Hex(totstrvalue + 3), 2, 2)
        FinalCommandString = Chr(&H2) & strData & Chr(&H3) & csd & Chr(&H0)

        strPart1 = ""
        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write((FinalCommandString), 0, FinalCommandString.Length)
            strPart1 = ComPort.ReadLine()
            If (CheckAcknowledgement(strPart1) = True) Then
                Select Case OldAddress
                    Case PyroAdd1
                        Emiss_Dev1 = Emiss
                    Case PyroAdd2
                        Emiss_Dev2 = Emiss
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ie As InvalidCastException

                Catch pe As ArgumentException

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch systemError As UnauthorizedAccessException

            ExcaptionCd = 1
        Catch systemError As InvalidOperationException

            ExcaptionCd = 2
        Catch systemError As System.TimeoutException

            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Writes a compensation emissivity scaled by 10 with command code WD1D0001. Unlike the other
    ''' Subs it can also cache for a third device address.
    ''' </summary>
    Public Sub WriteSegment4_Emissivity_comp(ByVal strAdd As String, ByVal Emiss As String, ByVal ComPort As SerialPort)
        Dim cs As String
        Dim FinalCommandString As String
        Dim csd As String
        Dim tempvalue As String
        Dim temphex As String

        ' "12.5" times 10 gives 125, which is hex "7D" and is sent as "007D".
        tempvalue = Hex(Emiss * 10)
        If Len(tempvalue) = 1 Then
            temphex = "000" & tempvalue
        ElseIf Len(tempvalue) = 2 Then
            temphex = "00" & tempvalue
        ElseIf Len(tempvalue) = 3 Then
            temphex = "0" & tempvalue
        Else
            temphex = tempvalue
        End If

        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD1D0001" & temphex

        cs = HexString(strData)
        csd = Mid(Hex(totstrvalue + 3), 2, 2)

        FinalCommandString = Chr(&H2) & strData & Chr(&H3) & csd & Chr(&H0)
        strPart1 = ""
        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write((FinalCommandString), 0, FinalCommandString.Length)
            strPart1 = ComPort.ReadLine()
            If (CheckAcknowledgement(strPart1) = True) Then
                ' Only this Sub matches PyroAdd3, so an acknowledged write to that address stores
                ' into Emiss_comp_Dev3.
                Select Case OldAddress
                    Case PyroAdd1
                        Emiss_comp_Dev1 = Emiss
                    Case PyroAdd2
                        Emiss_comp_Dev2 = Emiss
                    Case PyroAdd3
                        Emiss_comp_Dev3 = Emiss
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ie As InvalidCastException

                Catch pe As ArgumentException

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch systemError As UnauthorizedAccessException

            ExcaptionCd = 1
        Catch systemError As InvalidOperationException

            ExcaptionCd = 2
        Catch systemError As System.TimeoutException

            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Writes an emissivity slope scaled by 1000 with command code WD040101, caching the caller's
    ''' string for device 1 or 2 on acknowledgement.
    ''' </summary>
    Public Sub WriteSegment4_EmissivitySlope(ByVal strAdd As String, ByVal EmissSlope As String, ByVal ComPort As SerialPort)
        Dim tempEmissSlope As String
        Dim ua As String
        Dim temphex As String
        Dim cs As String
        Dim FinalCommandString As String
        Dim csd As String
        Dim tempvalue As String

        ' "0.002" times 1000 gives 2, which is sent as "0002". The scale matches the plain
        ' emissivity write.
        tempvalue = Hex(EmissSlope * 1000)
        If Len(tempvalue) = 1 Then
            temphex = "000" & tempvalue
        ElseIf Len(tempvalue) = 2 Then
            temphex = "00" & tempvalue
        ElseIf Len(tempvalue) = 3 Then
            temphex = "0" & tempvalue
        Else
            temphex = tempvalue
        End If

        OldAddress = strAdd
        strAdd = Hex(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD040101" & temphex

        cs = HexString(strData)
        csd = Mid(Hex(totstrvalue + 3), 2, 2)

        FinalCommandString = Chr(&H2) & strData & Chr(&H3) & csd & Chr(&H0)

        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write((FinalCommandString), 0, FinalCommandString.Length)
            strPart1 = ComPort.ReadLine()
            If (CheckAcknowledgement(strPart1) = True) Then
                Select Case OldAddress
                    Case PyroAdd1
                        EmissSlope_Dev1 = EmissSlope
                    Case PyroAdd2
                        EmissSlope_Dev2 = EmissSlope
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ie As InvalidCastException

                Catch pe As ArgumentException

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch systemError As UnauthorizedAccessException

            ExcaptionCd = 1
        Catch systemError As InvalidOperationException

            ExcaptionCd = 2
        Catch systemError As System.TimeoutException

            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Writes a gain value with command code WD0700010000 and caches it on acknowledgement. It
    ''' reads with ReadExisting instead of ReadLine, has no Try block, and reports a refusal through
    ''' ErrCd and DisplayErrorMsg instead of ErrorCode.
    ''' </summary>
    Public Sub WriteSegment7_Gain1(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String)
        Dim cs As String
        Dim final As String
        Dim csd As String
        ' The address goes through ConvertDecimalToHexadecimal, and a one-character result is
        ' padded to two.
        strAdd = ConvertDecimalToHexadecimal(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd

        ' strData is the parameter here, so the module-level strData is not changed. From this
        ' line on, the parameter holds the address and command code as well as the value.
        strData = strAdd & "WD0700010000" & strData

        cs = HexString(strData)
        csd = Mid(Hex(totstrvalue + 3), 2, 2)
        final = Chr(&H2) & strData & Chr(&H3) & csd & Chr(&H0)
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
        ComPort.Write((final), 0, final.Length)
        ' Waits 20 ms, then takes whatever bytes have arrived. strPart1 is local, so the module's
        ' strPart1 is not updated.
        System.Threading.Thread.Sleep(20)
        Dim strPart1 = ComPort.ReadExisting()
        ' A reply shorter than five non-blank characters is treated as partial. The code waits 10
        ' ms and appends more, then 5 ms and appends again if the total is still under six
        ' characters.
        If Len(Trim(strPart1)) < 5 Then
            Dim strPart2 As String
            Dim strPart3 As String
            strPart3 = ""
            strPart2 = ""
            strPart1 = strPart1
            Thread.Sleep(10)

            strPart2 = ComPort.ReadExisting()

            strPart1 = strPart1 & strPart2
            If Len(strPart1) < 6 Then
                Thread.Sleep(5)
                strPart3 = ComPort.ReadExisting()
            End If

            strPart1 = strPart1 & strPart3

            ' The cached gain value is the whole body built above, including address and command
            ' code, not only the caller's value.
            If CheckAcknowledgement(strPart1) = True Then
                strGainFactor_Value1 = strData
            Else
                ' From here on a failed parse is skipped, and no message is shown for it. The
                ' handler stays active to the end of the Sub.
                On Error Resume Next
                ' This path reads the code from the second-to-last character, where the other Subs
                ' use the last one.
                ErrCd = CInt(Mid(strPart1, Len(strPart1) - 1, 1))
                If Err.Number = 0 Then DisplayErrorMsg(ErrCd)
            End If
        Else
            If CheckAcknowledgement(strPart1) = True Then
                strGainFactor_Value1 = strData
            Else
                ' No error handler is active on this path, so a non-digit character at that
                ' position throws out of the Sub.
                ErrCd = CInt(Mid(strPart1, Len(strPart1) - 1, 1))
                DisplayErrorMsg(ErrCd)
            End If
        End If


    End Sub

#End Region

End Module
