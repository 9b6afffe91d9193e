' Builds framed write commands for a device at a given address, sends them over a serial port,
' reads one reply line and records the outcome in module-level state. Each routine turns the
' decimal address into a two-character field, appends a fixed command prefix and the caller's
' data, derives a checksum from totstrvalue after calling HexString, and wraps the result as
' Chr(2), payload, Chr(3), checksum, Chr(0). After writing, it pauses for a fixed time, reads the
' reply with ReadLine and passes it to CheckAcknowledgement. Callers then read ExcaptionCd for
' port exceptions, ErrorCode for a device refusal, and either a stored gain string or SwithStatus
' for success, all of which each call overwrites.
Imports System.IO.Ports
Imports System.Threading
Partial Module ModMT500Protocol

    ''' <summary>
    ''' Sends the data with the 0705 prefix field of the gain group; on acknowledgement the whole
    ''' unframed payload, address and prefix included, is kept in strGainFactor_Value6.
    ''' </summary>
    Public Sub WriteSegment7_Gain6(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String, ByVal frmName As Form)
        ' Cleared first so a code left by an earlier call is not read as this call's failure; 1, 2
        ' and 3 map to the exceptions caught below.
        ExcaptionCd = 0
        ' CInt runs outside the Try, so a non-numeric address throws to the caller instead of
        ' setting ExcaptionCd.
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        ' A single-character result gets a leading zero, for example "A" becomes "0A"; longer
        ' results are not shortened.
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        ' strData is reassigned, so from here on it holds address, prefix and caller data
        ' together, and that whole string is what gets stored on success.
        strData = strAdd & "WD0705010000" & strData

        ' The checksum on the next line reads the module-level totstrvalue right after this call,
        ' so these two steps must stay in this order.
        ii = HexString(strData)
        ' Adds 3, the character code of the Chr(3) end marker, and keeps characters 2 and 3 of the
        ' hex text; for example a sum of 418 gives 421, Hex "1A5", checksum "A5".
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = New String(Chr(2) & strData & Chr(3) & strchksum) & Chr(0)
        strPart1 = ""
        ' Reset so a device error code from a previous command does not survive a successful one.
        ErrorCode = 0
        Try
            ' Old bytes are dropped before sending so ReadLine below sees only the reply to this
            ' command.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length) 'Sending command
            ' Both branches wait 20 ms; ReadLine then blocks until the port's NewLine text
            ' arrives, or the read timeout raises TimeoutException, reported as 3.
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine() 'Accept respond
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine() 'Accept respond
            End If
            ' CheckAcknowledgement decides success from the reply text; on a refusal the last
            ' character of the reply is taken as the device error digit.
            If CheckAcknowledgement(strPart1) = True Then
                strGainFactor_Value6 = strData
            Else 'Error return 
                ' Only the final character is converted, so a reply ending in "4" sets ErrorCode
                ' to 4; a non-digit final character throws InvalidCastException, which is not
                ' among the types caught in this routine.
                ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
            End If

            ' Cleared again so leftover bytes of this reply cannot precede the next command's
            ' response.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException
            ' Exceptions other than the three listed here pass on to the caller unchanged.
            ExcaptionCd = 1
        Catch ex1 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex1 As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as WriteSegment7_Gain6 with prefix field 0706, storing into
    ''' strGainFactor_Value7 on acknowledgement.
    ''' </summary>
    Public Sub WriteSegment7_Gain7(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String, ByVal frmName As Form)
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD0706010000" & strData

        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = New String(Chr(2) & strData & Chr(3) & strchksum) & Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length) 'Sending command
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine() 'Accept respond
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine() 'Accept respond
            End If
            If CheckAcknowledgement(strPart1) = True Then
                strGainFactor_Value7 = strData
            Else 'Error return 
                ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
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
    ''' Same sequence as WriteSegment7_Gain6 with prefix field 0707, storing into
    ''' strGainFactor_Value8 on acknowledgement.
    ''' </summary>
    Public Sub WriteSegment7_Gain8(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String, ByVal frmName As Form)
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD0707010000" & strData

        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = New String(Chr(2) & strData & Chr(3) & strchksum) & Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length) 'Sending command
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine() 'Accept respond
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine() 'Accept respond
            End If
            If CheckAcknowledgement(strPart1) = True Then
                strGainFactor_Value8 = strData
            Else 'Error return 
                ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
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
    ''' Same sequence as WriteSegment7_Gain6 with prefix field 0708, storing into
    ''' strGainFactor_Value9 on acknowledgement.
    ''' </summary>
    Public Sub WriteSegment7_Gain9(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String, ByVal frmName As Form)
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD0708010000" & strData

        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = New String(Chr(2) & strData & Chr(3) & strchksum) & Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length) 'Sending command
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine() 'Accept respond
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine() 'Accept respond
            End If
            If CheckAcknowledgement(strPart1) = True Then
                strGainFactor_Value9 = strData
            Else 'Error return 
                ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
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
    ''' Uses the shorter prefix WD090001 ahead of the data and reports success through SwithStatus
    ''' instead of storing the payload.
    ''' </summary>
    Public Sub WriteSegment9_Lamda1(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String, ByVal frmName As Form)
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD090001" & strData
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = New String(Chr(2) & strData & Chr(3) & strchksum) & Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length) 'Sending command
            ' The wait depends on Model: 1000 ms when it is "Others", 8000 ms for any other value,
            ' before ReadLine is attempted.
            If Model = "Others" Then
                Thread.Sleep(1000)
                strPart1 = ComPort.ReadLine() 'Accept respond
            Else
                Thread.Sleep(8000)
                strPart1 = ComPort.ReadLine() 'Accept respond
            End If
            If CheckAcknowledgement(strPart1) = True Then
                ' SwithStatus is set on both outcomes, so once a reply has been read it reflects
                ' this call rather than an earlier one.
                SwithStatus = True
            Else
                SwithStatus = False
                ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex1 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex1 As TimeoutException
            ExcaptionCd = 3
        Catch ex1 As InvalidCastException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Same flow and timing as WriteSegment9_Lamda1, differing only in the prefix WD090101.
    ''' </summary>
    Public Sub WriteSegment9_Lamda2(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String, ByVal frmName As Form)
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD090101" & strData
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = New String(Chr(2) & strData & Chr(3) & strchksum) & Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length) 'Sending command
            If Model = "Others" Then
                Thread.Sleep(1000)
                strPart1 = ComPort.ReadLine() 'Accept respond
            Else
                Thread.Sleep(8000)
                strPart1 = ComPort.ReadLine() 'Accept respond
            End If
            If CheckAcknowledgement(strPart1) = True Then
                SwithStatus = True
            Else
                SwithStatus = False
                ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex1 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex1 As TimeoutException
            ExcaptionCd = 3
        Catch ex1 As InvalidCastException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Same flow and timing as WriteSegment9_Lamda1, sending the prefix WD090201 ahead of the data.
    ''' </summary>
    Public Sub WriteSegment9_CalibrationScaleCoefficient1(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String, ByVal frmName As Form)
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD090201" & strData
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = New String(Chr(2) & strData & Chr(3) & strchksum) & Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length) 'Sending command
            If Model = "Others" Then
                Thread.Sleep(1000)
                strPart1 = ComPort.ReadLine() 'Accept respond
            Else
                Thread.Sleep(8000)
                strPart1 = ComPort.ReadLine() 'Accept respond
            End If
            If CheckAcknowledgement(strPart1) = True Then
                SwithStatus = True
            Else
                SwithStatus = False
                ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex1 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex1 As TimeoutException
            ExcaptionCd = 3
        Catch ex1 As InvalidCastException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Same flow and timing as WriteSegment9_Lamda1, sending the prefix WD090301 ahead of the data.
    ''' </summary>
    Public Sub WriteSegment9_CalibrationScaleCoefficient2(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String, ByVal frmName As Form)
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD090301" & strData
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = New String(Chr(2) & strData & Chr(3) & strchksum) & Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length) 'Sending command
            If Model = "Others" Then
                Thread.Sleep(1000)
                strPart1 = ComPort.ReadLine() 'Accept respond
            Else
                Thread.Sleep(8000)
                strPart1 = ComPort.ReadLine() 'Accept respond
            End If
            If CheckAcknowledgement(strPart1) = True Then
                SwithStatus = True
            Else
                SwithStatus = False
                ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex1 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex1 As TimeoutException
            ExcaptionCd = 3
        Catch ex1 As InvalidCastException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Sends four caller-supplied strings in one command after prefix WD0A0004 and reports success
    ''' through SwithStatus.
    ''' </summary>
    Public Sub WriteSegment10_Coefficient_of_polynomials_Part1(ByVal strAdd As String, ByVal ComPort As SerialPort, _
                                            ByVal strA0 As String, ByVal strA1 As String, _
                                            ByVal strA2 As String, ByVal strA3 As String, _
                                            ByVal frmName As Form)
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        ' strData is not a parameter here, so the module-level variable is written; the four parts
        ' are joined with no padding or separators, so their lengths alone decide where each ends
        ' in the payload.
        strData = strAdd & "WD0A0004" & strA0 & strA1 & strA2 & strA3
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = New String(Chr(2) & strData & Chr(3) & strchksum) & Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
            port.Write(strcmd, 0, strcmd.Length) 'Sending command
            If Model = "Others" Then
                ' Waits 2000 ms whatever the value of Model.
                Thread.Sleep(2000)
                strPart1 = port.ReadLine() 'Accept respond
            Else
                Thread.Sleep(2000)
                strPart1 = port.ReadLine() 'Accept respond
            End If
            If CheckAcknowledgement(strPart1) = True Then
                SwithStatus = True
            Else
                SwithStatus = False
                ' A non-digit final character throws InvalidCastException here, which is not among
                ' the caught types.
                ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex1 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex1 As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

End Module
