Imports System.IO.Ports
Imports System.Threading

Partial Module ModMT500Protocol

    'Cmd 09 - Calibration Coefficient

    Public Sub Read_Segment9_Lamda2(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)

        ExcaptionCd = 0
        ' CInt runs before the Try, so a non-numeric address throws to the caller and ExcaptionCd
        ' stays 0. Address 10 becomes "A" and then "0A".
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" + strAdd
        ' Address 10 gives "0ARD090101".
        strData = strAdd + "RD090101" 'Read, CMD09, Dlength 01, Indexold 01
        ii = HexString(strData)
        ' Two digits come out only when the value has three hex digits (256 to 4095). For 421 (1A5
        ' hex) the result is "A5", but for 165 (A5 hex) Mid gives only "5". The 3 is the value of
        ' the ETX character Chr(3).
        strchksum = Mid$(Hex(CInt(totstrvalue + 3)), 2, 2)
        ' The frame is STX, data, ETX, the two checksum characters, then NUL.
        strcmd = Chr(2) + strData + Chr(3) + strchksum + Chr(0)

        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.Write(strcmd)

            If (Model = "Others") = True Then
                ' ReadLine then waits for the port's NewLine or ReadTimeout. A timeout gives
                ' ExcaptionCd 3, and a closed port gives 2.
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            ' Data starts at character 6 of the reply, and each value is 8 hex characters (one
            ' dword).
            If CheckMeterReceivedData(strPart1) Then 'Check Receive Data
                strLamda2_Dev1 = ""
                Select Case strAdd
                    Case PyroAdd1
                        strLamda2_Dev1 = Mid(strPart1, 6, 8)
                    Case PyroAdd2
                        strLamda2_Dev2 = Mid(strPart1, 6, 8)
                End Select
            Else
                ' Only a digit as the last character converts to Integer. Any other character
                ' raises InvalidCastException and an empty reply raises ArgumentException, and
                ' none of the Catch clauses handle either.
                ErrorCode = Mid(strPart1, Len(strPart1), 1) 'Error Code from device
            End If
            ' These are skipped when an exception is thrown, so bytes left after a failed read
            ' stay queued for the next command.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    Public Sub Read_Segment9_CalibSCoeff1(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" + strAdd
        strData = strAdd + "RD090201" 'Read, CMD09, Dlength 01, Indexold 02
        ii = HexString(strData)
        strchksum = Mid$(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum + Chr(0)

        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.Write(strcmd)

            If (Model = "Others") = True Then
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) Then 'Check Receive Data
                strCalibS_Coeff_1 = ""
                Select Case strAdd
                    Case PyroAdd1
                        strCalibS_Coeff_1 = Mid(strPart1, 6, 8)
                    Case PyroAdd2
                        ' For the second device the value is taken from the first dword position
                        ' (characters 6 to 13).
                        strCalibS_Coeff_1 = Mid(strPart1, 6, 8)
                End Select
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1) 'Error Code from device
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    Public Sub Read_Segment9_CalibSCoeff2(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" + strAdd
        strData = strAdd + "RD090301" 'Read, CMD09, Dlength 01, Indexold 03
        ii = HexString(strData)
        strchksum = Mid$(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum + Chr(0)

        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.Write(strcmd)

            If (Model = "Others") = True Then
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) Then 'Check Receive Data
                strCalibS_Coeff_2 = ""
                Select Case strAdd
                    Case PyroAdd1
                        strCalibS_Coeff_2 = Mid(strPart1, 6, 8)
                    Case PyroAdd2
                        strCalibS_Coeff_2 = Mid(strPart1, 6, 8)
                End Select
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1) 'Error Code from device
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    'Cmd 10 - Coefficient Polynomial corection
    '	Cmd 0A PARAMETER VALUE
    '	IDX	:	DESCRIPTION	:	UNIT	:	TYPE	:	LENGTH	:	MIN	:	MAX	:	RESERVED (FOR A10 always 00)
    '		04	:	COEFF_POLY_A0	:		:	dword	:	03	:	00000000	:	FFFFFFFF	:	First 4 bytes hexadecimal data (e.g. 14 00 00 00 -> value is 00000014 in Hex)
    '		05	:	...	:	:	dword	:	03	:	00000000	:	FFFFFFFF	:	Second 4 bytes hexadecimal data
    '		06	:	COEFF_POLY_A9	:	:	dword	:	03	:	00000000	:	FFFFFFFF	:	Third 4 bytes hexadecimal data
    Public Sub Read_Segment10_CoefficientofPolynomial_Part1(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" + strAdd
        ' Indices 00, 04 and 08 with lengths 4, 4 and 2 cover A0 to A9. Each Part routine fills
        ' only its own fields, so the three may run in any order.
        strData = strAdd + "RD0A0004"   'CMD 0A, Idx byte 00 04, Data len 04
        ii = HexString(strData)
        strchksum = Mid$(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum + Chr(0)

        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.Write(strcmd)

            If (Model = "Others") = True Then
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) Then 'Check Receive Data
                ' The table above gives the byte order: 14 00 00 00 on the line means 00000014. A
                ' reply too short for all four values gives short or empty strings from Mid, not
                ' an error.
                strCoeff_poly_A0 = SwapString(Mid(strPart1, 6, 8))
                strCoeff_poly_A1 = SwapString(Mid(strPart1, 14, 8))
                strCoeff_poly_A2 = SwapString(Mid(strPart1, 22, 8))
                strCoeff_poly_A3 = SwapString(Mid(strPart1, 30, 8))

            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1) 'Error Code from device
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1

        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    Public Sub Read_Segment10_CoefficientofPolynomial_Part2(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" + strAdd
        strData = strAdd + "RD0A0404" 'CMD 0A, Idx byte 04 04, Data len 04
        ii = HexString(strData)
        strchksum = Mid$(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum + Chr(0)

        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.Write(strcmd)

            If (Model = "Others") = True Then
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) Then 'Check Receive Data
                strCoeff_poly_A4 = SwapString(Mid(strPart1, 6, 8))
                strCoeff_poly_A5 = SwapString(Mid(strPart1, 14, 8))
                strCoeff_poly_A6 = SwapString(Mid(strPart1, 22, 8))
                strCoeff_poly_A7 = SwapString(Mid(strPart1, 30, 8))

            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1) 'Error Code from device
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    Public Sub Read_Segment10_CoefficientofPolynomial_Part3(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" + strAdd
        strData = strAdd + "RD0A0802" 'CMD 0A, Idx byte 08 02, Data len 02
        ii = HexString(strData)
        strchksum = Mid$(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum + Chr(0)

        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.Write(strcmd)

            If (Model = "Others") = True Then
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) Then 'Check Receive Data
                strCoeff_poly_A8 = SwapString(Mid(strPart1, 6, 8))
                strCoeff_poly_A9 = SwapString(Mid(strPart1, 14, 8))

            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1) 'Error Code from device
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    'SEGMENT 11
    '    TC/TCR CORRECTION PARAMETERS
    'This command reads out the correction value for the thermocouple/thermocouple reference
    'sensor temperature and wavelength/spectral range change. It performs only for readout of
    'the device.
    'NOTE: This command was only applicable for T10D-SH and T35D-SH. Command 13 is used for
    '      T10A-SH and T35A-SH.
    'CMD 0B PARAMETER VALUE
    'IDX DESCRIPTION UNIT TYPE LENGTH MIN MAX RESERVED (FOR A11 always 00)
    '00	TC_CORRECTION_COEFF_Alpha(Temp) 	1/°C	dword	03	FF800000	7F7FFFFF	First 4 bytes hexadecimal data (e.g. 14000000 -> value is 00000014 in Hex)
    '01     ...                             	1/°C	dword	03	FF800000	7F7FFFFF	Second 4 bytes hexadecimal data
    '02     TC_CORRECTION_COEFF_Alpha(Wave)	    	dword	03	FF800000	7F7FFFFF	Third 4 bytes hexadecimal data

    Public Sub Read_Segment11(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)

        strRecdValue = ""
        ExcaptionCd = 0
        ErrorCode = 0

        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" + strAdd
        ' Index 00 with length 02 returns Alpha1 and Alpha2 in one reply.
        strData = strAdd + "RD0B0002" 'Read, CMD0B, Dlength 02, Indexold 00
        ii = HexString(strData)
        strchksum = Mid$(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum + Chr(0)

        Try
            ' This drops late bytes from an earlier command, so ReadLine gets this reply.
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd)

            If (Model = "Others") = True Then
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) Then 'Check Receive Data
                ' These are stored as received, without SwapString, unlike the segment 10
                ' coefficients.
                strTCCoeff_Alpha1 = Mid(strPart1, 6, 8)
                strTCCoeff_Alpha2 = Mid(strPart1, 14, 8)
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1) 'Error Code from device
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1

        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    Public Sub Read_Segment11_Part2(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)

        strRecdValue = ""
        ExcaptionCd = 0
        ErrorCode = 0

        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" + strAdd
        ' Index 01 with length 01 returns only the second value.
        strData = strAdd + "RD0B0101" 'Read, CMD0B, Dlength 01, Indexold 01
        ii = HexString(strData)
        strchksum = Mid$(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum + Chr(0)

        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd)

            If (Model = "Others") = True Then
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) Then 'Check Receive Data
                ' This overwrites the Alpha2 set by Read_Segment11, so whichever routine runs last
                ' decides the value.
                strTCCoeff_Alpha2 = Mid(strPart1, 6, 8)
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1) 'Error Code from device
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1

        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    '	CHECKSUM / MODEL NO / SN NO
    '	CMD 0D OBJECT
    '	IDX	:	DESCRIPTION :	TYPE :	LENGTH :	MIN :	MAX :	RESERVED (FOR A13 always 00)
    '		00	:	CHECKSUM	:	word	:	02	:	0000	:	FFFF
    '		01	:	DEVICE_SN	:	word	:	02	:	0000	:	FFFF
    '	CMD 0D PARAMETER
    '	IDX	:	DESCRIPTION :	TYPE :	LENGTH :	MIN :	MAX :	RESERVED (FOR A13 always 00)
    '		00	:	CHECKSUM	:	word	:	02	:	0000	:	FFFF
    '		01	:	DEVICE_SN	:	word	:	02	:	0000	:	FFFF
    Public Sub Read_Segment13_Chksum_SensorModelNo(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" + strAdd
        strData = strAdd + "RD0D0001"   'CMD 0D, Idx byte 00 01, Data len 01
        ii = HexString(strData)
        strchksum = Mid$(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum + Chr(0)
        ' This local hides the module field strPart1, which keeps the reply of the previous
        ' command.
        Dim strPart1 As String = ""
        ErrorCode = 0
        Try
            ComPort.Write(strcmd)

            If (Model = "Others") = True Then
                ' This command waits only 20 or 150 ms, against 500 ms elsewhere, and the delay
                ' depends on Model.
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(150)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) Then 'Check Receive Data
                ' Four hex characters hold one word, 0000 to FFFF per the table.
                strChksum_SMNum = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1) 'Error Code from device
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        Catch ex As System.IO.IOException
            ' An IOException is reported with the same code as a timeout.
            ExcaptionCd = 3
        End Try
    End Sub
End Module
