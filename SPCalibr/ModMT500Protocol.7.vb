' Reads parameter segments from addressed meters over a serial port, one request and one reply per
' method. Each method turns the decimal address into two hex characters and appends an "RD"
' request. It frames the request with a checksum, writes it, waits a fixed time and reads one
' line. A reply that passes CheckMeterReceivedData is cut at fixed positions into module-level
' variables, chosen by which PyroAdd value the address matches; otherwise the reply's last
' character goes into ErrorCode. Nothing is returned, so callers read ErrorCode, ExcaptionCd and
' the stored fields afterwards, and calls should run one at a time because they overwrite the same
' shared variables.
Option Strict Off
Option Explicit On

Imports System.IO.Ports
Imports System.Threading
Partial Module ModMT500Protocol

    ''' <summary>
    ''' Requests segment 0D with "0101" and stores the converted four characters from position 6 in
    ''' strChksum_Coeff_Poly. Unlike the other reads here it writes without first discarding the
    ''' input buffer, so any line already waiting is what ReadLine returns.
    ''' </summary>
    Public Sub Read_Segment13_Chksum_CoeffPolynomial(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)
        Dim RecData As String
        ExcaptionCd = 0

        ' A one-character result is padded with a leading 0 so the frame always carries two
        ' address characters; CInt throws on a non-numeric address before any port traffic.
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd

        strData = strAdd & "RD0D0101"
        ii = HexString(strData)
        ' The checksum is the shared totstrvalue, read only after HexString has been given
        ' strData, plus 3 in hex with only the second and third characters kept: if totstrvalue +
        ' 3 is 421, Hex gives "1A5" and the checksum is "A5".
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        ' The frame is Chr(2), address and request text, Chr(3), the two checksum characters and a
        ' trailing Chr(0).
        strcmd = (Chr(2) & strData & Chr(3) & strchksum & Chr(0))
        RecData = ""

        ErrorCode = 0
        ' ExcaptionCd tells the caller why the exchange failed: 1 for access denied, 2 for a port
        ' that is not open or not usable, 3 for a read timeout; IOException is not caught in this
        ' method and reaches the caller.
        Try
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            ' Both branches wait the same 150 ms, and ReadLine then blocks until a newline arrives
            ' or the port's read timeout raises TimeoutException.
            If Model = "Others" Then
                Thread.Sleep(150)
                RecData = ComPort.ReadLine
            Else
                Thread.Sleep(150)
                RecData = ComPort.ReadLine
            End If

            ' Reply data starts at position 6, after five leading characters; on a failed check
            ' the last character becomes ErrorCode through implicit conversion, allowed because
            ' Option Strict is off.
            If CheckMeterReceivedData(RecData) Then
                strChksum_Coeff_Poly = ConvertHexadecimalToDecimal(Mid(RecData, 6, 4))
            Else
                ErrorCode = Mid(RecData, Len(RecData), 1)
            End If
            ' The buffers are cleared only when no exception occurred; after one, leftover bytes
            ' wait for the next request.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch exc As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exc As InvalidOperationException
            ExcaptionCd = 2
        Catch exc As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Requests segment 0E and keeps ten characters from position 6 as raw text, with no hex
    ''' conversion, in the model-number field of the device whose address matched.
    ''' </summary>
    Public Sub Read_Segment14_SensorModelNo(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)
        Dim strPartSensor, strChksum, strcmd, StrTemp As String
        Dim RecData As String = ""
        strChksum = "" : strcmd = "" : StrTemp = ""
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd

        strData = strAdd & "RD0E0001"
        strPartSensor = HexString(strData)
        strChksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = (Chr(2) & strData & Chr(3) & strChksum & Chr(0))

        ErrorCode = 0

        StrTemp = ""
        Try
            ' For Model "Others" stale input is discarded before writing and the wait is 200 ms;
            ' other models write straight away and wait 100 ms.
            If Model = "Others" Then
                ComPort.DiscardInBuffer()
                ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
                Thread.Sleep(200)
                RecData = ComPort.ReadLine
            Else
                ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
                Thread.Sleep(100)
                RecData = ComPort.ReadLine
            End If

            If CheckMeterReceivedData(RecData) Then
                ' strAdd is two-digit hex here and is compared in the decimal form PyroAdd1 and
                ' PyroAdd2 hold. With no match nothing is stored, and ErrorCode stays 0.
                Select Case Format(CInt("&H" & strAdd), "00")
                    Case PyroAdd1
                        strSModelNumber_Dev1 = (Mid(RecData, 6, 10))
                    Case PyroAdd2
                        strSModelNumber_Dev2 = (Mid(RecData, 6, 10))
                End Select
            Else
                ' A last character that is not numeric raises InvalidCastException, which is
                ' swallowed here, so ErrorCode stays 0 even though the reply failed the check.
                Try
                    ErrorCode = Mid(RecData, Len(RecData), 1)
                Catch ex As InvalidCastException
                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch exc As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exc As InvalidOperationException
            ExcaptionCd = 2
        Catch exc As TimeoutException
            ExcaptionCd = 3
        Catch exc As IO.IOException
            ' An IOException from the port gets the same code 3 as a timeout.
            ExcaptionCd = 3
        End Try

    End Sub

    ''' <summary>
    ''' Requests segment 0F with "0002" and reads two four-character hex fields: positions 6 to 9
    ''' into strLaserCntrl_1 and 10 to 13 into strOutput_mA_1.
    ''' </summary>
    Public Sub Read_Segment15(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)
        strRecdValue = ""
        strPart1 = "" : strPart2 = "" : strPart3 = ""
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd


        strData = strAdd & "RD0F0002"
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = (Chr(2) & strData & Chr(3) & strchksum & Chr(0))

        ErrorCode = 0
        strPart1 = ""

        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            ' The 20 ms wait is the shortest used before a read, but ReadLine still blocks until
            ' the line ends or the timeout fires.
            Thread.Sleep(20)
            strPart1 = ComPort.ReadLine()

            If CheckMeterReceivedData(strPart1) Then
                ' Here strAdd is compared in its hex form, unlike the decimal Format used in
                ' Read_Segment14 and Read_Segment19. The two forms agree only for addresses 0 to
                ' 9, since 10 becomes "0A". All four cases write the same _1 variables, so only
                ' the latest read survives.
                Select Case strAdd
                    Case PyroAdd1
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                    Case PyroAdd2
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                    Case PyroAdd3
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                    Case PyroAdd4
                        strLaserCntrl_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                End Select
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If


            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch exc As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exc As InvalidOperationException
            ExcaptionCd = 2
        Catch exc As TimeoutException
            ExcaptionCd = 3
        Catch exc As IO.IOException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Sends the segment 0F request with "0101" in place of "0002". The single field at position 6
    ''' goes into strOutput_mA_1, the variable that Read_Segment15 fills from position 10.
    ''' </summary>
    Public Sub Read_Segment15_TwoWire(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)
        strRecdValue = ""
        strPart1 = "" : strPart2 = "" : strPart3 = ""
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd


        strData = strAdd & "RD0F0101"
        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = (Chr(2) & strData & Chr(3) & strchksum & Chr(0))

        ErrorCode = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            ' For Model "Others" the wait is 20 ms; for other models it is 100 ms.
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine
            Else
                Thread.Sleep(100)
                strPart1 = ComPort.ReadLine
            End If
            If CheckMeterReceivedData(strPart1) Then
                ' Only PyroAdd1 is handled, so a valid reply from any other address is checked but
                ' nothing is stored.
                Select Case strAdd
                    Case PyroAdd1
                        strOutput_mA_1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                End Select
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If


            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch exc As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exc As InvalidOperationException
            ExcaptionCd = 2
        Catch exc As TimeoutException
            ExcaptionCd = 3
        Catch exc As IO.IOException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' str selects the requested record. It is converted to a number implicitly and inserted in
    ''' hex, so "50" gives "32" and the request "RD113201", the same text Read_Segment17_ResetRecord
    ''' sends; "5" becomes "05". strHghTemp is zeroed before the exchange, so a failed check, an
    ''' exception or an unmatched address leaves 0.
    ''' </summary>
    Public Sub Read_Segment17_HighTemperature(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal str As String)
        Dim strPartSensor, strChksum, strcmd, StrTemp As String

        Dim Rec As String = ""
        Dim RecData As String = ""
        StrTemp = ""
        StrTemp = Hex(str)
        If Len(StrTemp) = 1 Then StrTemp = "0" & StrTemp

        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd


        strData = strAdd & "RD11" & StrTemp & "01"
        strPartSensor = HexString(strData)
        strChksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = (Chr(2) & strData & Chr(3) & strChksum & Chr(0))
        ErrorCode = 0
        strPart1 = ""
        strHghTemp = 0
        ExcaptionCd = 0

        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            Thread.Sleep(20)
            strPart1 = ComPort.ReadLine()

            If CheckMeterReceivedData(strPart1) Then
                Select Case strAdd
                    Case PyroAdd1
                        ' Eight hex characters from position 6 form one value, twice the width of
                        ' the four-character fields in the other segments.
                        strHghTemp = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 8))
                    Case PyroAdd2
                        strHghTemp = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 8))
                End Select
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If


            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch exc As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exc As InvalidOperationException
            ExcaptionCd = 2
        Catch exc As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Sends the fixed request "RD113201" and stores eight hex characters from position 6 in
    ''' strResetRecord. The method zeroes strHghTemp, not strResetRecord, so after a failed check,
    ''' an exception or an unmatched address strResetRecord keeps the value of the previous read.
    ''' </summary>
    Public Sub Read_Segment17_ResetRecord(ByVal strAdd As String, ByVal ComPort As SerialPort)
        Dim strPartSensor, strChksum, strcmd As String

        Dim Rec As String = ""
        Dim RecData As String = ""

        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd

        ExcaptionCd = 0
        strData = strAdd & "RD113201"
        strPartSensor = HexString(strData)
        strChksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = (Chr(2) & strData & Chr(3) & strChksum & Chr(0))
        ErrorCode = 0
        strPart1 = ""
        strHghTemp = 0

        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            Thread.Sleep(20)
            strPart1 = ComPort.ReadLine

            If CheckMeterReceivedData(strPart1) Then
                Select Case strAdd
                    Case PyroAdd1
                        strResetRecord = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 8))
                    Case PyroAdd2
                        ' The second device's record is read as 8 characters from position 6,
                        ' the same as for the first device.
                        strResetRecord = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 8))
                End Select
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch exc As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exc As InvalidOperationException
            ExcaptionCd = 2
        Catch exc As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Requests segment 13 hex with "0002". The first field becomes a dotted software version and
    ''' the second the sensor type, both stored per device under the decimal address comparison.
    ''' </summary>
    Public Sub Read_Segment19_SWVer_SensorType(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal frmName As Form)
        Dim strPartSensor, strChksum, strcmd, StrTemp As String
        Dim RecData As String = ""
        strChksum = "" : strcmd = "" : StrTemp = ""
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "RD130002"
        strPartSensor = HexString(strData)
        strChksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = (Chr(2) & strData & Chr(3) & strChksum & Chr(0))
        RecData = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)
            ' Input is discarded before writing on both paths; Model "Others" then waits 20 ms and
            ' other models 200 ms.
            If Model = "Others" Then
                Thread.Sleep(20)
                RecData = ComPort.ReadLine
            Else
                Thread.Sleep(200)
                RecData = ComPort.ReadLine
            End If

            If CheckMeterReceivedData(RecData) Then
                Select Case Format(CInt("&H" & strAdd), "00")
                    Case PyroAdd1
                        strSeprate1 = ConvertHexadecimalToDecimal(Mid(RecData, 6, 4))
                        ' The converted first field is split after two characters: "1046" gives
                        ' "10" and "46", so the version is "10.46"; a three-character result such
                        ' as "205" gives "20.5".
                        strSeprate2 = Mid(strSeprate1, 1, 2)
                        strSeprate3 = Mid(strSeprate1, 3, 2)
                        SWVer_Dev1 = Trim(strSeprate2) & "." & Trim(strSeprate3)

                        ' The sensor type is the converted field at positions 10 to 13.
                        SensorType_Dev1 = ConvertHexadecimalToDecimal(Mid(RecData, 10, 4))
                    Case PyroAdd2
                        strSeprate1 = ConvertHexadecimalToDecimal(Mid(RecData, 6, 4))
                        strSeprate2 = Mid(strSeprate1, 1, 2)
                        strSeprate3 = Mid(strSeprate1, 3, 2)
                        SWVer_Dev2 = Trim(strSeprate2) & "." & Trim(strSeprate3)
                        SensorType_Dev2 = ConvertHexadecimalToDecimal(Mid(RecData, 10, 4))
                End Select
            Else
                ErrorCode = Mid(RecData, Len(RecData), 1)
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch exc As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exc As InvalidOperationException
            ExcaptionCd = 2
        Catch exc As TimeoutException
            ExcaptionCd = 3
        Catch exc As IO.IOException
            ExcaptionCd = 3
        End Try
    End Sub

End Module
