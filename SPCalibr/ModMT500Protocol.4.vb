' Queries a serial instrument for one segment at a time and stores the parsed reply in
' module-level variables. Each Sub builds a read command from the device address and a fixed
' segment code. It appends a two-character checksum taken from totstrvalue after HexString runs
' over the command text, frames the result between STX and ETX, and writes it to the given
' SerialPort. After a fixed pause it reads one reply line. A reply accepted by
' CheckMeterReceivedData is sliced by character position; a rejected one sets ErrorCode, and port
' exceptions set ExcaptionCd. Callers read results and both codes from shared state after each
' call, so two calls must not run at once.
Option Strict Off
Option Explicit On
Partial Module ModMT500Protocol

    ''' <summary>
    ''' Reads segment 2 and, for device 1 only, sets ColourFlag_Dev1 from the converted field at
    ''' positions 22 to 25. A field converting to neither 0 nor 1 leaves the flag unchanged, and
    ''' other device numbers parse nothing.
    ''' </summary>
    Public Sub Read_Segment2_UsingBaudRate_new(ByVal strDevNo As Integer, _
                                           ByVal strAdd As String, _
                                           ByVal strBaudRate As Integer, _
                                           ByVal ComPort As System.IO.Ports.SerialPort)

        Dim strHex As String = ""
        Dim strCheckSum As String
        Dim strMessage As String


        strPart1 = "" : strPart2 = ""
        strPart3 = ""

        ' OldAddress keeps the decimal address text as passed in, before it is rewritten as hex
        ' below.
        OldAddress = strAdd
        ' With Option Strict Off, Hex converts the address string to a number first, so "12"
        ' becomes "C" and is padded below to "0C". A non-numeric address throws here, outside the
        ' Try, so the exception reaches the caller.
        strAdd = Hex(strAdd)

        ' Only a single digit is padded; addresses of 256 and above give three hex digits and a
        ' longer command.
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        strData = strAdd & "RD020005"

        '*** calculating the checksum for a command

        strHex = HexString(strData)
        ' The checksum is the second and third hex digits of totstrvalue + 3, which relies on
        ' HexString having just run on strData. For example, 0x1A0 + 3 = 0x1A3 gives "1A3" and the
        ' checksum "A3".
        strCheckSum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        ' Write sends the full string length, so the trailing Chr(0) goes out as part of the
        ' frame.
        strMessage = STX & strData & ETX & strCheckSum & Chr(0)
        strPart1 = ""
        ' Both status codes are reset so a caller never sees codes left from an earlier read.
        ExcaptionCd = 0
        ErrorCode = 0
        Try
            ' Clearing stale input first keeps an old or partial reply from being read as the
            ' answer to this command.
            ComPort.DiscardInBuffer()
            ComPort.Write(strMessage, 0, strMessage.Length)

            ' The pause before ReadLine is longer at 9600 baud. Any other rate sends the command
            ' but reads nothing, leaving strPart1 empty.
            If strBaudRate = 19200 Then
                Threading.Thread.Sleep(20)
                ' ReadLine blocks until the port's NewLine arrives or ReadTimeout expires; a
                ' timeout lands in the TimeoutException handler as ExcaptionCd 3.
                strPart1 = ComPort.ReadLine()

            ElseIf strBaudRate = 9600 Then
                Threading.Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) = True Then
                If strDevNo = 1 Then
                    If ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) = "0" Then
                        ColourFlag_Dev1 = 0 'F
                    ElseIf ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) = "1" Then
                        ColourFlag_Dev1 = 1 'c
                    End If

                End If
            Else
                Try
                    ' The last character of a rejected reply is taken as a numeric error code. A
                    ' non-digit raises InvalidCastException, and an empty reply makes Mid's start
                    ' 0 and raises ArgumentException. Both leave ErrorCode at 0.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If

            ' Discarding both buffers after parsing stops leftover bytes from reaching the next
            ' command. An exception above skips this step.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex1 As UnauthorizedAccessException
            ' ExcaptionCd 1 means access to the port was refused, 2 an invalid port state such as
            ' a closed port, and 3 a timeout or, in this Sub only, an I/O error.
            ExcaptionCd = 1
        Catch ex2 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex3 As System.TimeoutException
            ExcaptionCd = 3
        Catch ex4 As System.IO.IOException
            ExcaptionCd = 3
        End Try

    End Sub
    ''' <summary>
    ''' Reads segment 4 and, for device 1 only, converts the four-character fields at positions 6
    ''' and 10 and divides each by 1000. For example, a field converting to 950 gives 0.95.
    ''' </summary>
    Public Sub Read_Segment4_UsingBaudRate_new(ByVal strDevNo As Integer, _
                                           ByVal strAdd As String, _
                                           ByVal strBaudRate As Integer, _
                                           ByVal ComPort As System.IO.Ports.SerialPort)

        Dim strHex As String = ""
        Dim strCheckSum As String
        Dim strMessage As String

        strPart1 = "" : strPart2 = ""
        strPart3 = ""

        OldAddress = strAdd
        strAdd = Hex(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        strData = strAdd & "RD040002"

        '*** calculating the checksum for a command

        strHex = HexString(strData)
        strCheckSum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        strMessage = STX & strData & ETX & strCheckSum & Chr(0)
        strPart1 = "" : ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strMessage, 0, strMessage.Length)

            If strBaudRate = 19200 Then
                Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()

            ElseIf strBaudRate = 9600 Then
                Threading.Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) = True Then
                If strDevNo = 1 Then
                    Emiss_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4)) / 1000

                    ' The slope field starts right after the emissivity field, so both rely on the
                    ' reply keeping the same layout up to position 13.
                    EmissSlope_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4)) / 1000

                End If
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex2 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex3 As System.TimeoutException
            ' This Sub has no IOException handler, so an I/O error during the exchange propagates
            ' to the caller instead of setting ExcaptionCd.
            ExcaptionCd = 3
        End Try

    End Sub

    ''' <summary>
    ''' Reads segment 28 (1C in the command). For device 1 only, the fields at positions 6 and 10
    ''' are kept as raw four-character text in SPC_1 and SPC_2, with no numeric conversion.
    ''' </summary>
    Public Sub Read_Segment28_UsingBaudRate_new(ByVal strDevNo As Integer, _
                                           ByVal strAdd As String, _
                                           ByVal strBaudRate As Integer, _
                                           ByVal ComPort As System.IO.Ports.SerialPort)

        Dim strHex As String = ""
        Dim strCheckSum As String
        Dim strMessage As String


        strPart1 = "" : strPart2 = ""
        strPart3 = ""

        OldAddress = strAdd
        strAdd = Hex(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' The command's last digit depends on Model: 2 for "Others", 1 otherwise. The slicing
        ' below is the same either way, so only the first two fields are used.
        If Model = "Others" Then
            strData = strAdd & "RD1C0002"
        Else
            strData = strAdd & "RD1C0001"
        End If


        '*** calculating the checksum for a command

        strHex = HexString(strData)

        strCheckSum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        strMessage = STX & strData & ETX & strCheckSum & Chr(0)
        strPart1 = "" : ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strMessage, 0, strMessage.Length)

            If strBaudRate = 19200 Then
                Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()

            ElseIf strBaudRate = 9600 Then
                ' At 9600 baud this read waits a full second, the longest pause in the module.
                Threading.Thread.Sleep(1000)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) = True Then
                If strDevNo = 1 Then

                    SPC_1 = Mid(strPart1, 6, 4)
                    SPC_2 = Mid(strPart1, 10, 4)

                End If
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex2 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex3 As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    ''' <summary>
    ''' Reads segment 5 and stores the converted field at positions 6 to 9 in Signal_Gainfact. It
    ''' takes no device number, and its pause depends on Model (20 ms for "Others", 100 ms
    ''' otherwise) rather than on baud rate.
    ''' </summary>
    Public Sub Read_Segment5(ByVal strAdd As String, _
                             ByVal ComPort As System.IO.Ports.SerialPort, _
                             ByVal frmName As System.Windows.Forms.Form)

        Dim strHex As String = ""
        Dim strCheckSum As String
        Dim strMessage As String

        strPart1 = "" : strPart2 = ""
        strPart3 = ""

        ExcaptionCd = 0
        ' CInt runs before the Try, so a non-numeric address throws to the caller. This reader
        ' converts through ConvertDecimalToHexadecimal and does not record OldAddress.
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        strData = strAdd & "RD050001"
        '*** calculating the checksum for a command

        strHex = HexString(strData)

        strCheckSum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        strMessage = STX & strData & ETX & strCheckSum & Chr(0)
        strPart1 = "" : ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strMessage, 0, strMessage.Length)

            If Model = "Others" Then
                Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Threading.Thread.Sleep(100)
                strPart1 = ComPort.ReadLine()
            End If


            If CheckMeterReceivedData(strPart1) = True Then

                'Reading for Signal Gain Factor Dev.1 ,ie, The 6th to 9th position (1 Based Indexing).
                Signal_Gainfact = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))

            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If

            ' The buffers are cleared after parsing here too, so the next segment read starts with
            ' an empty input queue.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex2 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex3 As System.TimeoutException
            ExcaptionCd = 3
        End Try


    End Sub

    ''' <summary>
    ''' Reads the first gain entry with command RD070001. The four characters at positions 6 to 9 go
    ''' unconverted into matrix_1. The eight characters at 10 to 17 pass through SwapString, then
    ''' ConvertHexToSingle, into strGainFactor_Value1.
    ''' </summary>
    Public Sub Read_Segment7_Gain1(ByVal strAdd As String, _
                                   ByVal ComPort As System.IO.Ports.SerialPort)


        ' Gain1 clears its own outputs on the next line, so a failed read leaves matrix_1 and
        ' strGainFactor_Value1 empty.
        ExcaptionCd = 0
        'Setting All the variables to 0
        strRecdValue = "" : strGainFactor_Value1 = "" : matrix_1 = ""

        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        strData = strAdd & "RD070001"
        '*** calculating the checksum for a command

        ii = HexString(strData)
        ' The checksum rule matches the segment readers, but the result goes to the shared
        ' strchksum and strcmd rather than locals.
        strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        strcmd = STX & strData & ETX & strchksum & Chr(0)
        strPart1 = "" : ErrorCode = 0
        Try

            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)

            ' Both branches wait 20 ms, so Model does not change timing for the gain reads.
            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) = True Then

                matrix_1 = Mid(strPart1, 6, 4)
                ' The eight-character field must reach SwapString in full. A reply shorter than 17
                ' characters gives Mid a shorter string, and the conversion then works on fewer
                ' digits.
                strGainFactor_Value1 = ConvertHexToSingle(SwapString(Mid(strPart1, 10, 8)))

            Else
                'To check the exception is Device disabled or invalid command.
                'Device disabled ->1,
                'Invalid Command ->2,
                'Device not responding -Special Condition.
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try

            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()


        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex2 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex3 As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub


    ''' <summary>
    ''' Same exchange as Gain1 with command RD070101, filling matrix_2 and strGainFactor_Value2.
    ''' These are not cleared first, so a rejected or failed read keeps their previous values.
    ''' </summary>
    Public Sub Read_Segment7_Gain2(ByVal strAdd As String, _
                                   ByVal ComPort As System.IO.Ports.SerialPort)


        'Setting All the variables to 0
        strRecdValue = "" : ExcaptionCd = 0


        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        strData = strAdd & "RD070101"
        '*** calculating the checksum for a command

        ii = HexString(strData)
        strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        strcmd = STX & strData & ETX & strchksum & Chr(0)
        strPart1 = "" : ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)

            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) = True Then
                matrix_2 = Mid(strPart1, 6, 4)
                strGainFactor_Value2 = ConvertHexToSingle(SwapString(Mid(strPart1, 10, 8)))

            Else
                Try
                    ' A digit here is kept in ErrorCode, and the caller must check it, because
                    ' strGainFactor_Value2 may still hold an earlier reading.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex2 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex3 As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    ''' <summary>
    ''' Same exchange as Gain1 with command RD070201, filling matrix_3 and strGainFactor_Value3. As
    ''' in Gain2, those outputs keep their old values when the read fails.
    ''' </summary>
    Public Sub Read_Segment7_Gain3(ByVal strAdd As String, _
                                   ByVal ComPort As System.IO.Ports.SerialPort)


        'Setting All the variables to 0
        strRecdValue = ""
        ExcaptionCd = 0

        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        strData = strAdd & "RD070201"
        '*** calculating the checksum for a command

        ii = HexString(strData)
        strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        strcmd = STX & strData & ETX & strchksum & Chr(0)
        strPart1 = "" : ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)

            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) = True Then

                matrix_3 = Mid(strPart1, 6, 4)
                ' The gain value is stored only when CheckMeterReceivedData accepts the whole
                ' reply; partial replies never reach this conversion.
                strGainFactor_Value3 = ConvertHexToSingle(SwapString(Mid(strPart1, 10, 8)))

            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex2 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex3 As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub


    ''' <summary>
    ''' Same exchange as Gain1 with command RD070301, filling matrix_4 and strGainFactor_Value4.
    ''' Their previous values survive a failed read.
    ''' </summary>
    Public Sub Read_Segment7_Gain4(ByVal strAdd As String, _
                                    ByVal ComPort As System.IO.Ports.SerialPort)

        'Setting All the variables to 0
        strRecdValue = ""

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' The four gain reads differ only in the two digits after RD07 (00 to 03) and in which
        ' matrix and gain variables they fill.
        strData = strAdd & "RD070301"
        '*** calculating the checksum for a command

        ii = HexString(strData)
        strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        ' strPart1 and ErrorCode are cleared in this read before sending.
        strcmd = STX & strData & ETX & strchksum & Chr(0)
        strPart1 = "" : ErrorCode = 0

        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)

            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) = True Then

                matrix_4 = Mid(strPart1, 6, 4)
                strGainFactor_Value4 = ConvertHexToSingle(SwapString(Mid(strPart1, 10, 8)))

            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If

            ' Clearing both buffers here leaves the port empty for whichever read the caller
            ' issues next.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch ex1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex2 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex3 As System.TimeoutException
            ' A timeout leaves strPart1 empty and the gain outputs untouched, so ExcaptionCd 3 is
            ' the only sign this read failed.
            ExcaptionCd = 3
        End Try

    End Sub


End Module
