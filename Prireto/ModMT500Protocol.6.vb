' Each public routine asks one addressed device on a serial port for one numbered data segment and
' copies fixed-width fields of the reply into module-level variables. Every request frame is built
' the same way: the decimal address becomes two hex characters, followed by "RD", the segment and
' a four-character field, wrapped in STX/ETX with a two-character checksum and a trailing NUL.
' Replies are read in one of two ways. Read_Segment9, 14 and 15 use a blocking ReadLine inside a
' Try that maps port exceptions to ExcaptionCd; the other routines poll ReadExisting with short
' sleeps until enough characters arrive. All routines write shared state such as strData, strPart1
' to strPart3 and OldAddress, so two of them must not run at the same time.
Imports System.IO.Ports
Imports System.Threading
Imports System.IO

Partial Module ModMT500Protocol

    ''' <summary>
    ''' Reads segment 09 and, for a matching address, stores two wavelength fields and two
    ''' calibration fields; on a bad reply it sets ErrorCode instead.
    ''' </summary>
    Public Sub Read_Segment9(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strResp, strCmd, strChkSum As String
        Dim TempString As String = ""
        ' The decimal form is kept before strAdd is overwritten with hex, because the Select below
        ' compares it against PyroAdd1 to PyroAdd3.
        OldAddress = strAdd

        strAdd = ConvertDecimalToHexadecimal(strAdd)

        ' Pads to two hex characters, e.g. address 5 gives "5" then "05", while 26 gives "1A" and
        ' is left alone.
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD090003"
        strResp = HexString(strData)
        ' Hex of totstrvalue plus 3 is cut to its second and third characters, e.g. a sum of &H1A7
        ' gives "1A7" and then "A7".
        strChkSum = Mid(Hex(CInt(totstrvalue + &H3)), 2, 2)
        ' Frame layout is STX (&H2), data, ETX (&H3), checksum, then NUL (&H0).
        strCmd = (Chr(&H2) & strData & Chr(&H3) & strChkSum) + Chr(&H0)
        strPart1 = ""

        ErrorCode = 0
        Try
            ' Stale input is dropped first so that ReadLine returns only the reply to this
            ' command.
            ComPort.DiscardInBuffer()
            ComPort.Write(strCmd.ToCharArray(), 0, strCmd.Length)
            Thread.Sleep(20)

            ' ReadLine waits for a newline or the port's ReadTimeout; a timeout lands in the catch
            ' that sets ExcaptionCd to 3.
            strPart1 = ComPort.ReadLine()
            If CheckMeterReceivedData(strPart1) Then
                ' If the address matches none of the three cases, a valid reply is read but
                ' nothing is stored.
                Select Case OldAddress
                    Case PyroAdd1
                        ' Fields are 8 characters wide and start at positions 6, 14, 22 and 30, so
                        ' the first spans characters 6 to 13.
                        strLamda1_Dev1 = Mid(strPart1, 6, 8)
                        strLamda2_Dev1 = Mid(strPart1, 14, 8)
                        ' The calibration variables are shared by all three addresses, so each
                        ' read overwrites the previous device's values.
                        strCalibS_Coeff_1 = Mid(strPart1, 22, 8)
                        strCalibS_Coeff_2 = Mid(strPart1, 30, 8)

                    Case PyroAdd2
                        strLamda1_Dev2 = Mid(strPart1, 6, 8)
                        strLamda2_Dev2 = Mid(strPart1, 14, 8)
                        strCalibS_Coeff_1 = Mid(strPart1, 22, 8)
                        strCalibS_Coeff_2 = Mid(strPart1, 30, 8)

                    Case PyroAdd3
                        strLamda1_Dev3 = Mid(strPart1, 6, 8)
                        strLamda2_Dev3 = Mid(strPart1, 14, 8)
                        strCalibS_Coeff_1 = Mid(strPart1, 22, 8)
                        strCalibS_Coeff_2 = Mid(strPart1, 30, 8)

                End Select

            Else
                Try
                    ' The last character is taken as a numeric code. A non-digit raises
                    ' InvalidCastException and an empty reply makes Mid start at 0, raising
                    ' ArgumentException; both are swallowed and ErrorCode stays 0.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch InvalCast As InvalidCastException
                Catch ArgEx As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch unauth_ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch Inval_Exp As InvalidOperationException
            ExcaptionCd = 2
        Catch timo_Exp As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Reads segment 0A, seven 8-character polynomial coefficients. Input is not discarded before
    ''' writing, so leftover bytes would be prepended to the reply.
    ''' </summary>
    Public Sub Read_Segment10(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strResp, strCmd, strChkSum, strRecdValue As String

        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD0A0007"
        strResp = HexString(strData)
        strChkSum = Mid(Hex(CInt(totstrvalue + &H3)), 2, 2)
        strCmd = (Chr(&H2) & strData & Chr(&H3) & strChkSum) + Chr(&H0)

        ComPort.Write(strCmd.ToCharArray(), 0, strCmd.Length)
        ' The first read waits 500 ms, far longer than the other polled segments, before taking
        ' whatever has arrived.
        Thread.Sleep(500)
        strRecdValue = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        ' A reply shorter than 64 trimmed characters gets up to two more reads. For example, 40
        ' characters then 30 more gives 70, so the third read is skipped.
        If Len(Trim(strRecdValue)) < 64 Then
            strPart1 = strRecdValue
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 64 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            End If
            ' strPart3 was reset to empty above, so appending it when the third read was skipped
            ' adds nothing.
            strPart1 = strPart1 + strPart3
            If CheckMeterReceivedData(strPart1) Then
                ' Each 8-character field, starting at 6 plus 8 times k for k from 0 to 6, goes
                ' through SwapString before storing; the last field ends at character 61.
                strCoeff_poly_A0 = SwapString(Mid(strPart1, 6, 8))
                strCoeff_poly_A1 = SwapString(Mid(strPart1, 14, 8))
                strCoeff_poly_A2 = SwapString(Mid(strPart1, 22, 8))
                strCoeff_poly_A3 = SwapString(Mid(strPart1, 30, 8))
                strCoeff_poly_A4 = SwapString(Mid(strPart1, 38, 8))
                strCoeff_poly_A5 = SwapString(Mid(strPart1, 46, 8))
                strCoeff_poly_A6 = SwapString(Mid(strPart1, 54, 8))
            Else
                ' The error code is the second-to-last character. The Len check keeps Mid's start
                ' position at 1 or more.
                If Len(strPart1) > 1 Then DisplayErrorMsg(Mid(strPart1, Len(strPart1) - 1, 1))
            End If
        Else

            ' The whole reply arrived in the first read, so it is checked directly.
            If CheckMeterReceivedData(strRecdValue) Then
                strCoeff_poly_A0 = SwapString(Mid(strRecdValue, 6, 8))
                strCoeff_poly_A1 = SwapString(Mid(strRecdValue, 14, 8))
                strCoeff_poly_A2 = SwapString(Mid(strRecdValue, 22, 8))
                strCoeff_poly_A3 = SwapString(Mid(strRecdValue, 30, 8))
                strCoeff_poly_A4 = SwapString(Mid(strRecdValue, 38, 8))
                strCoeff_poly_A5 = SwapString(Mid(strRecdValue, 46, 8))
                strCoeff_poly_A6 = SwapString(Mid(strRecdValue, 54, 8))
            Else
                DisplayErrorMsg(Mid(strRecdValue, Len(strRecdValue) - 1, 1))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads segment 0B, two 8-character coefficient fields, and logs and reports a bad reply.
    ''' </summary>
    Public Sub Read_Segment11(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strResp, strCmd, strChkSum As String
        Dim strRecdValue As String = ""

        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD0B0002"
        strResp = HexString(strData)
        strChkSum = Mid(Hex(CInt(totstrvalue + &H3)), 2, 2)
        strCmd = (Chr(&H2) & strData & Chr(&H3) & strChkSum) + Chr(&H0)
        ' Discarding before the write keeps stale bytes from joining this reply.
        ComPort.DiscardInBuffer()
        ComPort.Write(strCmd.ToCharArray(), 0, strCmd.Length)

        Thread.Sleep(20)
        strRecdValue = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        ' If nothing has arrived after 20 ms, waits once more before deciding the reply is short.
        If strRecdValue = "" Then
            System.Threading.Thread.Sleep(20)
            strRecdValue = ComPort.ReadExisting()
        End If

        ' 32 characters is this segment's expected reply length; shorter replies go through the
        ' extra reads below.
        If Len(Trim(strRecdValue)) < 32 Then
            strPart1 = ""
            strPart2 = ""
            strPart3 = ""
            strPart1 = strRecdValue
            Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 32 Then
                Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            End If

            strPart1 = strPart1 + strPart3
            If CheckMeterReceivedData(strPart1) Then
                strTCCoeff_Alpha1 = Mid(strPart1, 6, 8)
                strTCCoeff_Alpha2 = Mid(strPart1, 14, 8)
            Else
                ' WriteErrorDataToFile takes no argument and is called only after ErrString holds
                ' the bad reply; the reply is then also shown through DisplayErrorMsg.
                ErrString = strPart1
                WriteErrorDataToFile()
                If Len(strPart1) > 1 Then DisplayErrorMsg(Mid(strPart1, Len(strPart1) - 1, 1))
            End If

        Else
            If CheckMeterReceivedData(strRecdValue) Then
                strTCCoeff_Alpha1 = Mid(strRecdValue, 6, 8)
                strTCCoeff_Alpha2 = Mid(strRecdValue, 14, 8)
            Else
                ErrString = strRecdValue
                WriteErrorDataToFile()
                DisplayErrorMsg(Mid(strRecdValue, Len(strRecdValue) - 1, 1))
            End If
        End If


        ' Both buffers are cleared after parsing so that leftovers cannot reach the next command's
        ' reply.
        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
    End Sub

    ''' <summary>
    ''' Reads segment 0C, two 4-character hex fields converted to decimal; it uses the same polling
    ''' as Read_Segment11 but with a 25-character threshold.
    ''' </summary>
    Public Sub Read_Segment12(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strResp, strCmd, strChkSum As String
        Dim strRecdValue As String = ""
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""

        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD0C0002"
        strResp = HexString(strData)
        strChkSum = Mid(Hex(CInt(totstrvalue + &H3)), 2, 2)
        strCmd = (Chr(&H2) & strData & Chr(&H3) & strChkSum) + Chr(&H0)
        ComPort.DiscardInBuffer()
        ComPort.Write(strCmd.ToCharArray(), 0, strCmd.Length)

        Thread.Sleep(20)
        strRecdValue = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        If strRecdValue = "" Then
            System.Threading.Thread.Sleep(20)
            strRecdValue = ComPort.ReadExisting()
        End If

        If Len(Trim(strRecdValue)) < 25 Then
            strPart1 = ""
            strPart2 = ""
            strPart3 = ""
            strPart1 = strRecdValue
            Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 25 Then
                Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            End If

            strPart1 = strPart1 + strPart3

            If CheckMeterReceivedData(strPart1) Then
                ' Fields are 4 hex characters at positions 6 and 10, passed through
                ' ConvertHexadecimalToDecimal before storing.
                strChksum_GFT = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                strChksum_Lamda_C = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
            Else
                DisplayErrorMsg(Mid(strPart1, Len(strPart1) - 1, 1))
            End If

        Else
            If CheckMeterReceivedData(strRecdValue) Then
                strChksum_GFT = ConvertHexadecimalToDecimal(Mid(strRecdValue, 6, 4))
                strChksum_Lamda_C = ConvertHexadecimalToDecimal(Mid(strRecdValue, 10, 4))
            Else
                DisplayErrorMsg(Mid(strRecdValue, Len(strRecdValue) - 1, 1))
            End If
        End If


        ComPort.DiscardInBuffer()
        ComPort.DiscardOutBuffer()
    End Sub

    ''' <summary>
    ''' Reads segment 0D, two 8-character fields. Like Read_Segment10, it writes without discarding
    ''' input first.
    ''' </summary>
    Public Sub Read_Segment13(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strResp, strCmd, strChkSum, strRecdValue As String

        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD0D0002"
        strResp = HexString(strData)
        strChkSum = Mid(Hex(CInt(totstrvalue + &H3)), 2, 2)
        strCmd = (Chr(&H2) & strData & Chr(&H3) & strChkSum) + Chr(&H0)

        ComPort.Write(strCmd.ToCharArray(), 0, strCmd.Length)
        Thread.Sleep(20)
        strRecdValue = ComPort.ReadExisting()
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        ' Two different limits apply: the extra reads start when the first read is under 64
        ' characters, but the third read happens only while the total is under 32.
        If Len(Trim(strRecdValue)) < 64 Then
            strPart1 = strRecdValue
            System.Threading.Thread.Sleep(10)
            strPart2 = ComPort.ReadExisting()
            strPart1 = strPart1 + strPart2
            If Len(strPart1) < 32 Then
                System.Threading.Thread.Sleep(10)
                strPart3 = ComPort.ReadExisting()
            End If
            strPart1 = strPart1 + strPart3
            If CheckMeterReceivedData(strPart1) Then
                strChksum_SMNum = Mid(strPart1, 6, 8)
                strChksum_Coeff_Poly = Mid(strPart1, 14, 8)
            Else
                DisplayErrorMsg(Mid(strPart1, Len(strPart1) - 1, 1))
            End If

        Else
            If CheckMeterReceivedData(strRecdValue) Then
                strChksum_SMNum = Mid(strRecdValue, 6, 8)
                strChksum_Coeff_Poly = Mid(strRecdValue, 14, 8)
            Else
                DisplayErrorMsg(Mid(strRecdValue, Len(strRecdValue) - 1, 1))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads segment 0E, a 10-character field starting at position 6, using a blocking ReadLine
    ''' with exceptions mapped to ExcaptionCd.
    ''' </summary>
    Public Sub Read_Segment14(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strResp, strCmd, strChkSum As String
        OldAddress = strAdd
        ' Hex converts the numeric string directly, e.g. "12" gives "C", which is then padded to
        ' "0C".
        strAdd = Hex(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD0E0001"

        strResp = HexString(strData)

        strChkSum = Mid(Hex(CInt(totstrvalue + &H3)), 2, 2)
        strCmd = (Chr(&H2) & strData & Chr(&H3) & strChkSum) + Chr(&H0)
        Try
            ComPort.DiscardInBuffer()
            ' Waits 200 ms after discarding and before writing, then 100 ms after writing, before
            ' the blocking read.
            Thread.Sleep(200)
            ComPort.Write(strCmd.ToCharArray(), 0, strCmd.Length)
            Thread.Sleep(100)
            strPart1 = ""

            strPart1 = ComPort.ReadLine()
            If CheckMeterReceivedData(strPart1) Then
                strSModelNumber = Mid(strPart1, 6, 10)
            Else
                DisplayErrorMsg(Mid(strPart1, Len(strPart1) - 1, 1))
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch unauth_ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch Inval_Exp As InvalidOperationException
            ExcaptionCd = 2
        Catch timo_Exp As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Reads segment 0F for up to four addresses. The working values strRecdValue, ii, strchksum
    ''' and strcmd are module-level rather than local, so they keep this call's values afterwards.
    ''' </summary>
    Public Sub Read_Segment15(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)
        strRecdValue = ""
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""
        OldAddress = strAdd
        strAdd = ConvertDecimalToHexadecimal(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "RD0F0002"
        ii = HexString(strData)
        strchksum = Mid(Hex(CInt(totstrvalue + &H3)), 2, 2)
        strcmd = (Chr(&H2) & strData & Chr(&H3) & strchksum) + Chr(&H0)
        ErrorCode = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd.ToCharArray(), 0, strcmd.Length)
            Thread.Sleep(200)
            strPart1 = ComPort.ReadLine()
            If CheckMeterReceivedData(strPart1) Then
                ' Matches on the decimal form of the address, as Read_Segment9 does.
                Select Case OldAddress
                    Case PyroAdd1
                        ' Two 4-character hex fields at positions 6 and 10 are converted to
                        ' decimal and stored per device.
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))

                    Case PyroAdd2
                        strLaserCntrl_2 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        strOutput_mA_2 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))

                    Case PyroAdd3
                        strLaserCntrl_3 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        strOutput_mA_3 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))

                    Case PyroAdd4
                        strLaserCntrl_4 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        strOutput_mA_4 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))

                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch InvalCast As InvalidCastException
                Catch ArgEx As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch unauth_ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch Inval_Exp As InvalidOperationException
            ExcaptionCd = 2
        Catch timo_Exp As TimeoutException
            ExcaptionCd = 3
        Catch eoor_exp As IOException
            ' An IOException is given the same code, 3, as a timeout.
            ExcaptionCd = 3
        End Try
    End Sub


End Module
