' Polls meters on a serial line with ASCII read commands and unpacks their replies into
' module-level fields. Each routine turns a decimal address into two hex digits and builds a
' frame: STX, then the address and command text, then ETX, a check value and a NUL. It writes the
' frame, waits a fixed time and reads one line. A reply that CheckMeterReceivedData accepts is cut
' into fixed-width fields by position; otherwise the last reply character goes into ErrorCode. The
' port exceptions each routine catches become ExcaptionCd values instead of propagating, so
' results live only in shared fields such as strPart1 and the per-device values.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports System.Math
Imports System.IO


Partial Module ModMT500Protocol
    ''' <summary>
    ''' Reads the eight segment-1 fields of one meter and stores them in the Dev1 or Dev2 set chosen
    ''' by strDevNo, not by matching the address. strDevNo 3, or any other number, reads the reply
    ''' but stores nothing. The wait before reading depends on strBaudRate.
    ''' </summary>
    Public Sub Read_Segment1_UsingBaudRate_New(ByVal strDevNo As Integer, ByVal strAdd As String, ByVal strBaudRate As Integer, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim data As String
        Dim FullData As String
        Dim BccVal As String

        data = ""
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""

        ' OldAddress keeps the caller's decimal address before strAdd is replaced by its hex form.
        OldAddress = strAdd

        strAdd = ConvertDecimalToHexadecimal(strAdd)
        ' Pads to two characters so the frame always carries a two-character address; a one-digit
        ' result such as "A" becomes "0A".
        If Len(strAdd) = 1 Then strAdd = "0" & CStr(strAdd)

        strData = strAdd & "RD010008"
        data = HexString(strData)

        ' Mid keeps only the second and third characters of the hex sum: a sum of 421 gives "1A5"
        ' and BccVal "A5". A sum under 256 yields one character or none.
        BccVal = VB.Mid(Hex(totstrvalue + 3), 2, 2)
        ' Frame layout: STX (Chr 2), address and command text, ETX (Chr 3), the check characters,
        ' then a NUL.
        FullData = Chr(2) + strData + Chr(3) & BccVal & Chr(0)

        strPart1 = ""
        ErrorCode = 0
        ExcaptionCd = 0

        Try
            ' Clearing the input buffer first keeps a stale line from an earlier exchange from
            ' being read as this reply.
            ComPort.DiscardInBuffer()

            ComPort.Write(FullData.ToCharArray, 0, FullData.Length)
            ' Only 19200 and 9600 are handled. For any other rate the frame is still written but
            ' nothing is read, so strPart1 stays empty and goes to the reply check below.
            If strBaudRate = 19200 Then
                System.Threading.Thread.Sleep(20)
                ' ReadLine blocks until the port's NewLine arrives or ReadTimeout passes. A
                ' timeout jumps to the TimeoutException handler and skips both the parsing and the
                ' final discards.
                strPart1 = ComPort.ReadLine
            ElseIf strBaudRate = 9600 Then
                System.Threading.Thread.Sleep(500)
                strPart1 = ComPort.ReadLine
            End If

            ' Fields are fixed four-character groups starting at positions 6, 10, 14 and so on up
            ' to 34. The first five have 273 subtracted: if ConvertHexadecimalToDecimal yields
            ' 1105 for positions 6 to 9, T_Max becomes 832.
            If CheckMeterReceivedData(strPart1) = True Then
                If strDevNo = 1 Then
                    T_Max_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4)) - 273
                    T_Min_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4)) - 273
                    TA_Max_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4)) - 273
                    TA_Min_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4)) - 273

                    TBr_Min_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) - 273
                    ' Tau and Sigma are stored as converted, with no offset.
                    Tau_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4))
                    Sigma_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                    ' AllowedDiff is scaled down by ten: a converted 25 becomes 2.5.
                    AllowedDiff_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 34, 4)) / 10
                ElseIf strDevNo = 2 Then
                    T_Max_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4)) - 273
                    T_Min_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4)) - 273
                    TA_Max_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4)) - 273
                    TA_Min_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4)) - 273

                    TBr_Min_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) - 273
                    Tau_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4))
                    Sigma_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                    AllowedDiff_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 34, 4)) / 10
                ElseIf strDevNo = 3 Then

                End If

            Else
                Try
                    ' On a rejected reply the last character is taken as the error code. An empty
                    ' reply gives Mid a start of 0, which throws ArgumentException, and a
                    ' character that does not convert throws InvalidCastException. Both are
                    ' swallowed and ErrorCode stays 0.
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch e As InvalidCastException

                Catch f As ArgumentException

                End Try
            End If

            ' Both buffers are cleared after a completed exchange so leftovers do not reach the
            ' next command. This step is skipped when one of the handlers below runs.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch g As UnauthorizedAccessException
            ' ExcaptionCd records which port exception ended the exchange: 1 for access denied, 2
            ' for an invalid operation such as using a closed port, 3 for a read timeout.
            ExcaptionCd = 1
        Catch h As InvalidOperationException
            ExcaptionCd = 2
        Catch i As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Reads segment 0 and stores PyroTemp, FBght, SBght and PyroIntTemp for whichever of PyroAdd1
    ''' or PyroAdd2 matches the address. Model "Others" waits 20 ms before reading and every other
    ''' model waits 500 ms.
    ''' </summary>
    Public Sub Read_Segment0(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal frmName As Form)
        Dim data As String
        Dim FullData As String
        Dim BccVal As String
        Dim strPyroTemp As String

        data = ""
        strPyroTemp = ""

        ' Both PyroIntTemp fields are cleared before the exchange. After any call, only a device
        ' whose reply was accepted with a zero status can hold a non-empty PyroIntTemp, while the
        ' device's other values keep their earlier readings.
        PyroIntTemp_Dev1 = ""
        PyroIntTemp_Dev2 = ""
        ExcaptionCd = 0

        strAdd = ConvertDecimalToHexadecimal(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & CStr(strAdd)

        strData = strAdd & "RD000007"

        data = HexString(strData)
        BccVal = VB.Mid(Hex(totstrvalue + 3), 2, 2)
        FullData = Chr(2) + strData + Chr(3) & BccVal & Chr(0)

        strPart1 = ""
        ErrorCode = 0

        Try
            ComPort.DiscardInBuffer()
            If Model = "Others" Then
                ' An IOException from the write or the read is swallowed here and leaves strPart1
                ' empty, so the reply check fails and the ErrorCode path runs instead.
                Try
                    ComPort.Write(FullData.ToCharArray, 0, FullData.Length)
                    System.Threading.Thread.Sleep(20)
                    strPart1 = ComPort.ReadLine
                Catch e As IOException

                End Try
            Else
                Try
                    ComPort.Write(FullData.ToCharArray, 0, FullData.Length)
                    System.Threading.Thread.Sleep(500)
                    strPart1 = ComPort.ReadLine
                Catch e As IOException

                End Try
            End If

            If CheckMeterReceivedData(strPart1) = True Then
                ' strAdd is two-digit hex here and is compared in the decimal form PyroAdd1 and
                ' PyroAdd2 hold. A reply from any other address is read but stored nowhere.
                Select Case Format(CInt("&H" & strAdd), "00")
                    Case PyroAdd1
                        strStatusCd = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                        ' A nonzero status field at positions 10 to 13 skips every update for this
                        ' device, keeping its previous values apart from the cleared PyroIntTemp.
                        If strStatusCd > 0 Then

                        Else
                            strPyroTemp = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                            ' The value is replaced only when the converted reading is above 0, so
                            ' a zero reading keeps the last value; a converted 1105 stores 832.
                            If Val(strPyroTemp) > 0 Then PyroTemp_Dev1 = strPyroTemp - 273
                            ' Positions 14 to 21 are not read here; FBght, SBght and PyroIntTemp
                            ' come from positions 22, 26 and 30 without offset.
                            FBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4))
                            SBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4))
                            PyroIntTemp_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                        End If
                    Case PyroAdd2
                        strStatusCd = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))
                        If strStatusCd > 0 Then

                        Else
                            strPyroTemp = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                            If Val(strPyroTemp) > 0 Then PyroTemp_Dev2 = strPyroTemp - 273
                            FBght_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4))
                            SBght_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4))
                            PyroIntTemp_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                        End If
                End Select

            Else
                Try
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch f As ArgumentException

                Catch e As InvalidCastException

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch g As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch h As InvalidOperationException
            ExcaptionCd = 2
        Catch i As TimeoutException
            ExcaptionCd = 3
        Catch j As IOException
            ' An IOException raised outside the inner handlers, such as from the buffer calls, is
            ' reported with the same code as a timeout.
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a single field and, when the reply passes the check, stores its first four
    ''' characters, converted, as Tau_Dev1. Model "Others" waits 20 ms and other models wait 100 ms.
    ''' </summary>
    Public Sub Read_Segment1_ResponseTime_TwoWire_Others(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal frmName As Form)
        ExcaptionCd = 0
        Dim data As String
        Dim FullData As String
        Dim BccVal As String

        data = ""

        strPart1 = ""
        strPart2 = ""
        strPart3 = ""

        strAdd = ConvertDecimalToHexadecimal(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & CStr(strAdd)

        strData = strAdd & "RD010501"

        data = HexString(strData)

        BccVal = VB.Mid(Hex(totstrvalue + 3), 2, 2)
        FullData = Chr(2) + strData + Chr(3) & BccVal & Chr(0)

        ErrorCode = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()

            ComPort.Write(FullData.ToCharArray, 0, FullData.Length)
            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine
            Else
                System.Threading.Thread.Sleep(100)
                strPart1 = ComPort.ReadLine
            End If
            If CheckMeterReceivedData(strPart1) = True Then
                ' The padded hex text itself is matched against PyroAdd1. No case exists for a
                ' second device, so any other address stores nothing.
                Select Case strAdd
                    Case PyroAdd1
                        Tau_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                End Select
            Else
                ' As in the guarded reads, a failed conversion leaves ErrorCode at 0.
                Try
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch e As InvalidCastException

                Catch f As ArgumentException

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch g As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch h As InvalidOperationException
            ExcaptionCd = 2
        Catch i As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Address-matched counterpart of Read_Segment1_UsingBaudRate_New, with the same command and
    ''' field layout. Here the Dev1 or Dev2 set is chosen by comparing the address with PyroAdd1 and
    ''' PyroAdd2, and the wait depends on Model: 20 ms for "Others" and 200 ms otherwise.
    ''' </summary>
    Public Sub Read_Segment1(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal frmName As Form)
        ExcaptionCd = 0
        Dim data As String
        Dim FullData As String
        Dim BccVal As String

        data = ""

        strPart1 = ""
        strPart2 = ""
        strPart3 = ""

        strAdd = ConvertDecimalToHexadecimal(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & CStr(strAdd)

        strData = strAdd & "RD010008"

        data = HexString(strData)

        BccVal = VB.Mid(Hex(totstrvalue + 3), 2, 2)
        FullData = Chr(2) + strData + Chr(3) & BccVal & Chr(0)

        ErrorCode = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()

            ComPort.Write(FullData.ToCharArray, 0, FullData.Length)
            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine
            Else
                System.Threading.Thread.Sleep(200)
                strPart1 = ComPort.ReadLine
            End If
            If CheckMeterReceivedData(strPart1) = True Then
                ' Turns the hex address back into at least two decimal digits for the comparison:
                ' "0A" gives "10" and "05" gives "05", so the PyroAdd fields must hold that
                ' zero-padded form to match.
                Select Case Format(CInt("&H" & strAdd), "00")
                    Case PyroAdd1
                        T_Max_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4)) - 273
                        T_Min_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4)) - 273
                        TA_Max_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4)) - 273
                        TA_Min_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4)) - 273

                        TBr_Min_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) - 273
                        Tau_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4))
                        Sigma_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                        AllowedDiff_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 34, 4)) / 10
                    Case PyroAdd2
                        T_Max_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4)) - 273
                        T_Min_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4)) - 273
                        TA_Max_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4)) - 273
                        TA_Min_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4)) - 273

                        TBr_Min_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) - 273
                        Tau_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4))
                        Sigma_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                        AllowedDiff_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 34, 4)) / 10
                End Select
            Else
                ' As in the guarded reads, a non-digit or empty last character leaves ErrorCode
                ' at 0 and the discards below still run.
                Try
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch e As InvalidCastException

                Catch f As ArgumentException

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch g As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch h As InvalidOperationException
            ExcaptionCd = 2
        Catch i As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Reads segment 9 and keeps its four eight-character fields as raw text with no conversion.
    ''' strDevNo picks the Lamda fields of device 1 or 2, but both devices write the same
    ''' strCalibS_Coeff_1 and strCalibS_Coeff_2, so the last device read overwrites them; other
    ''' strDevNo values store nothing. Model picks the wait: 20 ms for "Others" and 200 ms
    ''' otherwise.
    ''' </summary>
    Public Sub Read_Segment9_UsingBaudRate_new(ByVal strDevNo As Integer, ByVal strAdd As String, ByVal strBaudRate As Integer, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim data As String
        Dim FullData As String
        Dim BccVal As String

        data = ""

        OldAddress = strAdd
        ' Hex is applied to the decimal string through implicit conversion under Option Strict
        ' Off: "26" becomes "1A", and "5" becomes "5", which is padded below to "05".
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd

        strData = strAdd & "RD090003"
        data = HexString(strData)

        BccVal = VB.Mid(Hex(totstrvalue + 3), 2, 2)
        FullData = Chr(2) + strData + Chr(3) & BccVal & Chr(0)

        strPart1 = ""
        ErrorCode = 0

        Try
            ComPort.DiscardInBuffer()

            If Model = "Others" Then
                ComPort.Write(FullData.ToCharArray, 0, FullData.Length)
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine
            Else
                ComPort.Write(FullData.ToCharArray, 0, FullData.Length)
                System.Threading.Thread.Sleep(200)
                strPart1 = ComPort.ReadLine
            End If

            If CheckMeterReceivedData(strPart1) = True Then
                If strDevNo = 1 Then
                    ' Positions 6, 14, 22 and 30 start the four eight-character groups, so a reply
                    ' must reach at least position 37 for the last group to be whole.
                    strLamda1_Dev1 = Mid(strPart1, 6, 8)
                    strLamda2_Dev1 = Mid(strPart1, 14, 8)
                    strCalibS_Coeff_1 = Mid(strPart1, 22, 8)
                    strCalibS_Coeff_2 = Mid(strPart1, 30, 8)
                ElseIf strDevNo = 2 Then
                    strLamda1_Dev2 = Mid(strPart1, 6, 8)
                    strLamda2_Dev2 = Mid(strPart1, 14, 8)
                    strCalibS_Coeff_1 = Mid(strPart1, 22, 8)
                    strCalibS_Coeff_2 = Mid(strPart1, 30, 8)
                End If
            Else
                Try
                    ' As in the other reads, an empty reply or a last character that does not
                    ' convert is swallowed here and leaves ErrorCode at 0.
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch e As InvalidCastException

                Catch f As ArgumentException

                End Try
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch g As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch h As InvalidOperationException
            ExcaptionCd = 2
        Catch i As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub
End Module
