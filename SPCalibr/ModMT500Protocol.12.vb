' Builds write commands for addressed devices on a serial line, one method per parameter block:
' polynomial coefficients, temperature-correction alphas, a model number, laser control and output
' range. Each method turns the decimal address into a two-character hex field, appends a fixed
' command text and the value fields, and wraps the result as STX, data, ETX, a two-character
' checksum and NUL. It then writes the frame, waits, reads one reply line and checks it with
' CheckAcknowledgement. The methods share module-level state such as strcmd, strchksum, strPart1,
' ii and totstrvalue, which every call overwrites. They report through ExcaptionCd, ErrorCode and,
' in some methods, SwithStatus or per-device fields, so calls must run one at a time and be read
' back straight after.
Partial Module ModMT500Protocol

    ''' <summary>
    ''' Sends coefficients A4 to A7 in one frame; they are concatenated exactly as passed, so the
    ''' caller must supply them already in their final text form.
    ''' </summary>
    Public Sub WriteSegment10_Coefficient_of_polynomials_Part2(ByVal strAdd As String, ByVal ComPort As IO.Ports.SerialPort, ByVal strA4 As String, ByVal strA5 As String, ByVal strA6 As String, ByVal strA7 As String, ByVal frmName As Form)
        ' Reset so the caller can tell after return whether a caught exception set code 1, 2 or 3.
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        ' A one-character address is left-padded to keep the address field two characters wide,
        ' e.g. "5" becomes "05".
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD0A0404" & strA4 & strA5 & strA6 & strA7
        ' The checksum on the next line is built from totstrvalue as it stands right after this
        ' call, so keep the two lines together and in this order.
        ii = HexString(strData)
        ' Takes the second and third hex digits of totstrvalue plus 3, e.g. 0x1A5 gives "1A5" and
        ' so "A5"; a sum below 0x100 such as "A5" yields only "5".
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        ' Frame is STX, data, ETX, checksum, then a NUL character.
        strcmd = Chr(&H2) & strData & Chr(&H3) & strchksum & Chr(&H0)
        strPart1 = ""

        ErrorCode = 0

        Try
            ' Clearing both buffers first stops leftover bytes from an earlier exchange being read
            ' as this command's reply.
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
            port.Write(strcmd.ToCharArray, 0, strcmd.Length)
            ' Both branches wait 2000 ms before reading.
            If Model = "Others" Then
                Threading.Thread.Sleep(2000)
                ' ReadLine blocks until the port's NewLine arrives or its ReadTimeout expires; a
                ' timeout ends up as ExcaptionCd 3.
                strPart1 = port.ReadLine
            Else
                System.Threading.Thread.Sleep(2000)
                strPart1 = port.ReadLine
            End If
            ' SwithStatus is set in both outcomes, so after a normal return it always reflects
            ' this reply.
            If CheckAcknowledgement(strPart1) Then
                SwithStatus = True
            Else
                SwithStatus = False
                ' Uses the character just before the last one of the reply, e.g. "XY4Z" gives "4".
                ErrorCode = Mid(strPart1, Len(strPart1) - 1, 1)
            End If
            ' Cleared again so the next command starts with empty buffers.
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
    ''' <summary>
    ''' Same sequence as the Part2 method, but for the two coefficients A8 and A9.
    ''' </summary>
    Public Sub WriteSegment10_Coefficient_of_polynomials_Part3(ByVal strAdd As String, ByVal ComPort As IO.Ports.SerialPort, ByVal strA8 As String, ByVal strA9 As String, ByVal frmName As Form)
        ExcaptionCd = 0

        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD0A0802" & strA8 & strA9
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(&H2) & strData & Chr(&H3) & strchksum & Chr(&H0)
        strPart1 = ""
        ' Cleared so a successful reply leaves ErrorCode at 0.
        ErrorCode = 0
        Try
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
            port.Write(strcmd.ToCharArray, 0, strcmd.Length)
            If Model = "Others" Then
                Threading.Thread.Sleep(2000)
                strPart1 = port.ReadLine
            Else
                System.Threading.Thread.Sleep(2000)
                strPart1 = port.ReadLine
            End If
            If CheckAcknowledgement(strPart1) Then
                SwithStatus = True
            Else
                SwithStatus = False
                ErrorCode = Mid(strPart1, Len(strPart1) - 1, 1)
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
    ''' <summary>
    ''' Sends one value after the address and command text; strData is the parameter here, so the
    ''' value and the built data field both live in it.
    ''' </summary>
    Public Sub WriteSegment11_TempCorr_Alpha1(ByVal strAdd As String, ByVal ComPort As IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD0B0001" & strData
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(&H2) & strData & Chr(&H3) & strchksum & Chr(&H0)
        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            ' The wait differs by model: 1000 ms for "Others", 8000 ms otherwise.
            If Model = "Others" Then
                Threading.Thread.Sleep(1000)
                strPart1 = ComPort.ReadLine
            Else
                System.Threading.Thread.Sleep(8000)
                strPart1 = ComPort.ReadLine
            End If
            ' The empty success branch leaves ErrorCode at 0 and sets nothing else; only a failed
            ' acknowledgement changes it.
            If CheckAcknowledgement(strPart1) Then
            Else
                ' Takes the reply's last character; if this assignment raises
                ' InvalidCastException, the handler below reports it as code 3, the same as a
                ' timeout.
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        Catch excap As InvalidCastException
            ExcaptionCd = 3
        End Try
    End Sub
    ''' <summary>
    ''' Same flow and timing as the Alpha1 method, differing only in the fixed command text.
    ''' </summary>
    Public Sub WriteSegment11_TempCorr_Alpha2(ByVal strAdd As String, ByVal ComPort As IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD0B0101" & strData
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(&H2) & strData & Chr(&H3) & strchksum & Chr(&H0)
        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            If Model = "Others" Then
                Threading.Thread.Sleep(1000)
                strPart1 = ComPort.ReadLine
            Else
                System.Threading.Thread.Sleep(8000)
                strPart1 = ComPort.ReadLine
            End If
            If CheckAcknowledgement(strPart1) Then
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        Catch excap As InvalidCastException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Writes a model number and, when acknowledged, records it for device 1 or 2.
    ''' </summary>
    Public Sub WriteSegment14_SModel(ByVal strAdd As String, ByVal ModelNo As String, ByVal ComPort As IO.Ports.SerialPort, ByVal frmName As Form)
        Dim Status, ReadStatus, CheckStatus As String
        ExcaptionCd = 0
        Status = "" : ReadStatus = "" : CheckStatus = ""
        strAdd = ConvertDecimalToHexadecimal(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD0E0001" & ModelNo
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(&H2) & strData & Chr(&H3) & strchksum & Chr(&H0)
        ReadStatus = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)

            If Model = "Others" Then
                ' A short 20 ms wait for "Others", 500 ms otherwise.
                Threading.Thread.Sleep(20)
                ReadStatus = ComPort.ReadLine
            Else
                System.Threading.Thread.Sleep(500)
                ReadStatus = ComPort.ReadLine
            End If
            If CheckAcknowledgement(ReadStatus) Then
                ' strAdd is compared after conversion and padding, so PyroAdd1 and PyroAdd2 only
                ' match in that two-character form; other addresses are written but not recorded.
                Select Case strAdd
                    Case PyroAdd1
                        strSModelNumber_Dev1 = ModelNo
                    Case PyroAdd2
                        strSModelNumber_Dev2 = ModelNo
                End Select
            Else
                ErrorCode = (Mid(ReadStatus, Len(ReadStatus), 1))
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        Catch exp As IO.IOException
            ExcaptionCd = 3
        End Try
    End Sub


    ''' <summary>
    ''' Sends a laser-control value as four hex digits and stores it per device on success.
    ''' </summary>
    Public Sub WriteSegment15_LaserCntrl(ByVal strAdd As String, ByVal strData As String, ByVal ComPort As IO.Ports.SerialPort, ByVal frmName As Form)
        ExcaptionCd = 0
        ' Hex converts the numeric text, e.g. "300" gives "12C", which the padding below turns
        ' into "012C".
        strItem1 = Hex(strData)
        If Len(strItem1) = 1 Then
            strItem1 = "000" & strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" & strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" & strItem1
        Else
            strItem1 = strItem1
        End If
        strAdd = ConvertDecimalToHexadecimal(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD0F0001" & strItem1
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(&H2) & strData & Chr(&H3) & strchksum & Chr(&H0)
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            ' No wait for "Others"; ReadLine alone then waits for the reply.
            If Model = "Others" Then
            Else
                System.Threading.Thread.Sleep(500)
            End If
            strPart1 = ""
            ErrorCode = 0
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) Then
                Select Case strAdd
                    Case PyroAdd1
                        ' strData now holds the whole data field built above (address, command
                        ' text and value), and that is what gets stored, not the original input.
                        strLaserCntrl_1 = strData
                    Case PyroAdd2
                        strLaserCntrl_2 = strData
                    Case PyroAdd3
                        strLaserCntrl_3 = strData
                    Case PyroAdd4
                        strLaserCntrl_4 = strData
                End Select
            Else
                ErrorCode = (Mid(strPart1, Len(strPart1), 1))
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
    ''' <summary>
    ''' Sends an output-range code taken from a number rather than a combo box, and records nothing
    ''' per device.
    ''' </summary>
    Public Sub WriteSegment15_OutputRange_TwoWire(ByVal strAdd As String, ByVal cmbOutput As Double, ByVal ComPort As IO.Ports.SerialPort, ByVal frmName As Form)
        ExcaptionCd = 0
        ' Hex rounds the Double to a whole number first, e.g. 4 gives "4" and then "0004".
        strItem1 = Hex(CDbl(cmbOutput))
        If Len(strItem1) = 1 Then
            strItem1 = "000" & strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" & strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" & strItem1
        Else
            strItem1 = strItem1
        End If
        strAdd = ConvertDecimalToHexadecimal(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD0F0101" & strItem1 ''Output Range

        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(&H2) & strData & Chr(&H3) & strchksum & Chr(&H0)
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            ' 20 ms for "Others", 4000 ms otherwise.
            If Model = "Others" Then
                Threading.Thread.Sleep(20)
            Else
                System.Threading.Thread.Sleep(4000)
            End If
            ' The acknowledgement checked is the single reply line read from ComPort below.
            strPart1 = ""
            ErrorCode = 0
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) Then
            Else
                ErrorCode = (Mid(strPart1, Len(strPart1), 1))
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same command text as the TwoWire method, but picks the code from the combo box
    ''' index and records the selected text per device.
    ''' </summary>
    Public Sub WriteSegment15_OutputRange(ByVal strAdd As String, ByVal cmbOutput As ComboBox, ByVal ComPort As IO.Ports.SerialPort, ByVal frmName As Form)
        ExcaptionCd = 0
        ' Indexes 0 to 4 map to codes 0 to 4, e.g. Hex("0003") gives "3", padded to "0003"; any
        ' other index, such as -1 when nothing is selected, leaves strItem1 as an earlier call set
        ' it.
        If cmbOutput.SelectedIndex = 0 Then
            strItem1 = Hex("0000")
        ElseIf cmbOutput.SelectedIndex = 1 Then
            strItem1 = Hex("0001")
        ElseIf cmbOutput.SelectedIndex = 2 Then
            strItem1 = Hex("0002")
        ElseIf cmbOutput.SelectedIndex = 3 Then
            strItem1 = Hex("0003")
        ElseIf cmbOutput.SelectedIndex = 4 Then
            strItem1 = Hex("0004")
        End If
        If Len(strItem1) = 1 Then
            strItem1 = "000" & strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" & strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" & strItem1
        Else
            strItem1 = strItem1
        End If
        strAdd = ConvertDecimalToHexadecimal(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD0F0101" & strItem1 ''Output Range

        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(&H2) & strData & Chr(&H3) & strchksum & Chr(&H0)
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            ' A fixed 500 ms wait, whatever Model is.
            System.Threading.Thread.Sleep(500)
            strPart1 = ""
            ErrorCode = 0
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) Then
                Select Case strAdd
                    Case PyroAdd1
                        ' Stores the combo text the user saw, not the hex code that was sent.
                        strOutput_mA_1 = cmbOutput.Text
                    Case PyroAdd2
                        strOutput_mA_2 = cmbOutput.Text
                    Case PyroAdd3
                        strOutput_mA_3 = cmbOutput.Text
                    Case PyroAdd4
                        strOutput_mA_4 = cmbOutput.Text
                End Select
            Else
                ErrorCode = (Mid(strPart1, Len(strPart1), 1))
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp As InvalidOperationException
            ExcaptionCd = 2
        Catch exp As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

End Module
