' Talks to a meter over a serial line using framed ASCII commands. ResetPort_TwoWire opens and
' configures the shared port. Each read routine builds a frame of STX, a two-digit hex address
' plus command text, ETX, a two-character checksum and a NUL, sends it, and reads the reply with
' ReadLine. On a port set up by ResetPort_TwoWire, ReadLine stops at a NUL. CheckMeterReceivedData
' checks each reply's layout and checksum before fixed-position hex fields are decoded into
' module-level device values. Failures go into shared codes instead of exceptions: ExcaptionCd for
' port exceptions and ErrorCode for the last character of a rejected reply, both reset at the
' start of every read.
Option Strict Off
Option Explicit On

Imports System.IO.Ports
Imports System.Threading

Partial Module ModMT500Protocol

    ' Device-1 Variable 

    Public Sub ResetPort_TwoWire()
        ' Closing first lets the settings below be applied, since PortName can't be changed while
        ' the port is open.
        If port.IsOpen Then
            port.Close()
        End If

        Try
            With port
                .PortName = ComPortNumber
                .BaudRate = 9600  'Communication Speed
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
                .ReadBufferSize = 100
                .ReceivedBytesThreshold = 1024
                ' ReadLine in the read routines stops at this NUL and returns the text before it,
                ' so a reply without a NUL waits until ReadTimeout.
                .NewLine = vbNullChar
                ' After 200 ms without the terminator, ReadLine throws TimeoutException, which the
                ' read routines turn into ExcaptionCd 3.
                .ReadTimeout = 200
            End With

            port.Open()
            port.DtrEnable = True
            port.RtsEnable = True
        Catch UnauthorizedAccessException As UnauthorizedAccessException
            ' Failures are recorded in ExcaptionCd (1 access denied, 2 invalid operation, 3
            ' timeout) and not rethrown, so callers must check it afterwards.
            ExcaptionCd = 1
        Catch invalidOpExe As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutException As TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    ''' <summary>
    ''' Accepts a reply only if it starts with STX, has ETX third from the end, and the two
    ''' characters after the first ETX equal the checksum worked out over the data between STX and
    ''' ETX; in every other case it returns False.
    ''' </summary>
    Public Function CheckMeterReceivedData(ByVal strRecdStr) As Boolean

        Dim TotalBytesFrCheckSum, strChkSum_Calculated As String
        Dim STXPos As Integer
        Dim strData_WithoutSTX As String

        CheckMeterReceivedData = False

        ' These shared values are set on every call, though the checks below use literal Chr
        ' values instead.
        strSTX = &H2
        strETX = &H3
        strACK = &H6
        strNAK = &HF

        If Mid(strRecdStr, 1, 1) = Chr(&H2) Then  'First Byte is STX

            ' Len > 2 keeps Mid's start index at 1 or more; the expected shape is STX, data, ETX,
            ' then exactly two checksum characters.
            If Len(strRecdStr) > 2 AndAlso Mid(strRecdStr, Len(strRecdStr) - 2, 1) = Chr(&H3) Then  'Third Last Byte is ETX

                Dim i As Integer
                ' InStr finds the first ETX, so an ETX byte inside the data would cut the data
                ' short and move where the checksum is read.
                FindEtxPos = InStr(strRecdStr, Chr(&H3))
                STXPos = InStr(strRecdStr, Chr(&H2))
                ' Starting after STX and taking FindEtxPos - 2 characters gives exactly the data
                ' between STX and ETX, because STX is at position 1. For STX + "01RD" + ETX +
                ' "A5", ETX is at 6, so Mid(s, 2, 4) gives "01RD".
                strData_WithoutSTX = Mid(strRecdStr, STXPos + 1, FindEtxPos - 2)
                ' A doubled leading STX is dropped so it is not counted in the checksum sum.
                If Mid(strData_WithoutSTX, 1, 1) = Chr(&H2) Then
                    strData_WithoutSTX = Mid(strData_WithoutSTX, 2, Len(strData_WithoutSTX))
                End If

                ' Calculate Sum of all Byte of data
                TotalBytesFrCheckSum = HexString(strData_WithoutSTX)

                'Find Check Sum of Receive String
                strChkSum_RecdString = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

                'Check Sum must match
                If strChkSum_RecdString = Mid(strRecdStr, FindEtxPos + 1, 2) Then
                    ' The expected checksum is the hex text of totstrvalue + 3 (the ETX byte),
                    ' keeping its second and third characters: a total of &H1A5 gives "1A5" and so
                    ' "A5". A total below &H100 yields a single character, which can never equal
                    ' the two received.
                    CheckMeterReceivedData = True
                Else
                    CheckMeterReceivedData = False
                End If

            ElseIf Mid(strRecdStr, 1, 1) = Chr(&HF) Then

                CheckMeterReceivedData = False

            End If
        End If

    End Function

    Public Function CheckMeterReceivedData_old(ByVal strRecdStr) As Boolean

    End Function

    ''' <summary>
    ''' strStCD is a String compared with integers; with Option Strict Off each comparison converts
    ''' it to a number. "3" shows strStatusCd_3, values outside 1 to 14 show nothing, and
    ''' non-numeric text throws InvalidCastException.
    ''' </summary>
    Public Sub DisplayStatusMsg(ByVal strStCD As String)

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
        
    End Sub


    ''' <summary>
    ''' Sends command RD000602 to the meter at a decimal address and, on a valid reply, stores
    ''' internal and head temperature for device 1.
    ''' </summary>
    Public Sub Read_Segment0_InternalTemp_HeadTemperature(ByVal strAdd As String, ByVal ComPort As SerialPort)

        Dim TxString, strChkSum, TotalBytesFrCheckSum As String
        Dim strPart, strPart2 As String
        Dim i, TxLen As Integer

        strPart = ""
        strPart2 = ""
        PyroIntTemp_Dev1 = ""
        ' The decimal address is sent as two hex digits: "10" becomes "A", then "0A". A
        ' non-numeric address throws here, before the Try.
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If

        strData = strAdd + "RD000602"
        'sum of all bytes in the command string
        TotalBytesFrCheckSum = HexString(strData)
        ' Same checksum rule as CheckMeterReceivedData: second and third hex digits of totstrvalue
        ' + 3, the 3 standing for the ETX after the data.
        strChkSum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        TxString = Chr(&H2) + strData + Chr(&H3) + strChkSum + Chr(0)

        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""

        Try
            ' Stale input is dropped first so ReadLine sees only the reply to this command.
            ComPort.DiscardInBuffer()
            ComPort.Write(TxString, 0, TxString.Length)

            ' A fixed 20 ms pause comes before reading; ReadLine may then wait up to the port's
            ' ReadTimeout.
            Thread.Sleep(20)

            strPart1 = ComPort.ReadLine()

            If CheckMeterReceivedData(strPart1) = True Then

                ' Fields start at character 6 of the reply (STX is character 1) and are four hex
                ' digits each; head temperature comes in tenths, so "00FA" (250) gives 25.
                PyroIntTemp_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                HeadTemp_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4)) / 10

            Else
                Try
                    ' The last character of a rejected reply is kept as the error code. An empty
                    ' reply makes Mid's start 0, which throws ArgumentException; in either caught
                    ' case ErrorCode keeps the 0 set above.
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch ex As InvalidCastException

                    ' @ symbol = error
                Catch ex As ArgumentException
                    ' no data available

                End Try
            End If

            ' Both buffers are cleared after a handled reply; a TimeoutException from ReadLine
            ' skips this step, and the next call's DiscardInBuffer covers it.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch UnauthorizedAccessException As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch invalidOpExe As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutException As TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    ''' <summary>
    ''' Same exchange as Read_Segment0_InternalTemp_HeadTemperature, but with command RD000601, and
    ''' only the internal temperature is decoded.
    ''' </summary>
    Public Sub Read_Segment0_InternalTemp(ByVal strAdd As String, ByVal ComPort As SerialPort)

        Dim TxString, strChkSum, TotalBytesFrCheckSum As String
        Dim strPart, strPart2 As String
        Dim i, TxLen As Integer

        ExcaptionCd = 0
        strPart = ""
        strPart2 = ""
        PyroIntTemp_Dev1 = ""
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If

        strData = strAdd + "RD000601"
        'sum of all bytes in the command string
        TotalBytesFrCheckSum = HexString(strData)
        strChkSum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        TxString = Chr(&H2) + strData + Chr(&H3) + strChkSum + Chr(0)

        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""

        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(TxString, 0, TxString.Length)

            Thread.Sleep(20)

            strPart1 = ComPort.ReadLine()

            If CheckMeterReceivedData(strPart1) = True Then

                ' HeadTemp_Dev1 is not touched here and keeps whatever value it had.
                PyroIntTemp_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))

            Else
                Try
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)

                Catch ex As InvalidCastException

                    ' @ symbol = error
                Catch ex As ArgumentException
                    ' no data available

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch UnauthorizedAccessException As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch invalidOpExe As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutException As TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    ''' <summary>
    ''' Sends command RD000007 and decodes status, emissivity, slope and temperatures into the
    ''' device-1 fields, waiting longer before the read at the slower baud rate.
    ''' </summary>
    Public Sub Read_Segment0_UsingBaudRate_new(ByVal strDevNo As Integer, ByVal strAdd As String, _
                                                   ByVal strBaudRate As Integer, ByVal ComPort As SerialPort)

        Dim TxString, strChkSum, TotalBytesFrCheckSum As String
        Dim strPart, strPart2 As String
        Dim i, TxLen As Integer
        Dim responseTemp1, responseTemp2 As String
        Dim responseConvET1, responseConvET2 As String

        strPart = ""
        responseTemp1 = ""
        PyroIntTemp_Dev1 = ""
        PyroIntTemp_Dev2 = ""
        strStatusCd = 0
        ' The decimal address is saved before strAdd is overwritten with its hex form;
        ' ReturnAddNo1 gets this saved value.
        OldAddress = strAdd

        ExcaptionCd = 0

        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If

        strData = strAdd + "RD000007"
        'sum of all bytes in the command string
        TotalBytesFrCheckSum = HexString(strData)
        strChkSum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)

        TxString = Chr(&H2) + strData + Chr(&H3) + strChkSum + Chr(0)


        ErrorCode = 0
        strPart1 = ""

        Try

            ComPort.DiscardInBuffer()
            'data written on the port
            ComPort.Write(TxString, 0, TxString.Length)
            ' Only 19200 and 9600 lead to a read. For any other rate strPart1 stays empty, the
            ' check fails, and the empty-string case below leaves ErrorCode at 0.
            If strBaudRate = 19200 Then
                Thread.Sleep(50)
                strPart1 = ComPort.ReadLine()
            ElseIf strBaudRate = 9600 Then
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckMeterReceivedData(strPart1) = True Then

                If strDevNo = 1 Then
                    ' The status word is at characters 10 to 13. A non-zero status means only
                    ' emissivity and slope are taken, and the temperature fields keep their
                    ' previous values.
                    strStatusCd = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                    If Val(strStatusCd) > 0 Then
                        ' Emissivity and slope are sent in thousandths: "03E8" (1000) becomes 1.
                        Emiss_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4)) / 1000
                        EmissSlope_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4)) / 1000
                        ReturnAddNo1 = OldAddress
                    Else
                        ReturnAddNo1 = OldAddress
                        ' Temperature comes from characters 6 to 9 and is stored minus 273 only
                        ' when above 0, so a zero reading leaves PyroTemp_Dev1 unchanged.
                        responseTemp1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        If Val(responseTemp1) > 0 Then
                            PyroTemp_Dev1 = responseTemp1 - 273
                        End If
                        Emiss_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4)) / 1000
                        EmissSlope_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4)) / 1000
                        If SensorType_Dev1 = "0001" Or SensorType_Dev1 = SingleColor Then

                            ' A non-numeric SWVer_Dev1 makes CDbl throw InvalidCastException,
                            ' which none of the outer catches handle, so it leaves the method.
                            If CDbl(SWVer_Dev1) >= 11.11 Then
                                ' From this software version on, the fields at 22 to 25 and 26 to
                                ' 29 are in tenths: "0BB8" (3000) gives 300 - 273 = 27, where the
                                ' older branch gives 3000 - 273 = 2727.
                                FBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) / 10 - 273
                                SBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4)) / 10 - 273
                            Else
                                FBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) - 273
                                SBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4)) - 273
                            End If
                        ElseIf SensorType_Dev1 = "0002" Or SensorType_Dev1 = TwoColor Then
                            ' Two-color sensors switch to tenths at 12.11 instead of 11.11; any
                            ' other sensor type leaves FBght_Dev1 and SBght_Dev1 untouched.
                            If CDbl(SWVer_Dev1) >= 12.11 Then
                                FBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) / 10 - 273
                                SBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4)) / 10 - 273
                            Else
                                FBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) - 273
                                SBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4)) - 273
                            End If
                        End If

                        ' Internal temperature is at characters 30 to 33 and is stored unscaled.
                        PyroIntTemp_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                    End If

                ElseIf strDevNo = 2 Then

                ElseIf strDevNo = 3 Then

                End If

            Else
                Try
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)

                Catch ex As InvalidCastException

                    ' @ symbol = error
                Catch ex As ArgumentException
                    ' no data available

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch UnauthorizedAccessException As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch invalidOpExe As InvalidOperationException
            ExcaptionCd = 2
        Catch TimeoutException As TimeoutException
            ExcaptionCd = 3
        Catch IOException As System.IO.IOException
            ' An IOException gets the same code as a timeout, so callers can't tell the two apart.
            ExcaptionCd = 3

        End Try

    End Sub

End Module
