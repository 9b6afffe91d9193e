' Builds ASCII command frames for up to two addressed devices, sends each over a serial port, and
' stores the confirmed values in per-device module variables. Every procedure follows the same
' path: convert the decimal address to two hex digits, build the payload, frame it as STX +
' payload + ETX + checksum + NUL, clear the buffers, write, wait, then read one reply line. A good
' reply (CheckMeterReceivedData for the read, CheckAcknowledgement for the writes) stores values
' under PyroAdd1 or PyroAdd2. A bad reply leaves its last character in ErrorCode, and a caught
' port exception sets ExcaptionCd. The procedures share module state (strData, strItem1, strPart1,
' totstrvalue, ErrorCode), so they must not run at the same time.
Option Strict Off
Option Explicit On
Imports System.IO.Ports
Imports System.Threading


Partial Module ModMT500Protocol
#Region "System"


#End Region

#Region "Declaration of Variables"
#End Region
#Region "Read Segment 20 SensorSerialNo"
    ''' <summary>
    ''' Reads a device's sensor serial number and stores it, as six zero-padded decimal digits, in
    ''' SensorSerialNo_Dev1 or SensorSerialNo_Dev2.
    ''' </summary>
    Public Sub Read_Segment20_SensorSrNo(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal frmName As Form)
        ' Callers check ExcaptionCd and ErrorCode after the call, so both are cleared before each
        ' new exchange.
        ExcaptionCd = 0
        Dim strEta, strCheckSum, strCommand As String
        Dim strSN As String = ""
        strPart1 = ""
        strPart2 = ""
        strPart3 = ""

        ' The address is sent as two hex digits; the Select below compares it in the decimal form
        ' PyroAdd1 and PyroAdd2 hold. An address matching neither stores nothing and sets no error.
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        '//for making a single digit address to double digit
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If
        ' The read payload is the two-digit hex address followed by the fixed command text, for
        ' example "05RD140001" for address 5.
        strData = strAdd + "RD140001"

        strEta = HexString(strData)
        ' The checksum reads totstrvalue right after HexString runs on the payload, so that call
        ' must come first; it keeps hex characters 2 and 3 of the total plus 3, so a total of 674
        ' gives 677 = &H2A5 and the checksum "A5".
        strCheckSum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        ' The frame is STX, the payload, ETX, the two checksum characters and a trailing NUL.
        strCommand = Chr(&H2) + strData + Chr(&H3) + strCheckSum + Chr(&H0)
        ErrorCode = 0

        strPart1 = ""
        Try
            ' Stale input is dropped first so that ReadLine returns this command's reply and not
            ' an earlier one.
            ComPort.DiscardInBuffer()
            ComPort.Write(strCommand, 0, strCommand.Length)
            ' Devices whose Model is "Others" get a 20 ms wait before reading, and all other
            ' models get 200 ms; ReadLine then blocks until a newline or the port timeout.
            If (Model = "Others") Then
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                System.Threading.Thread.Sleep(200)
                strPart1 = ComPort.ReadLine()
            End If
            If CheckMeterReceivedData(strPart1) = True Then
                Select Case Format(CInt("&H" & strAdd), "00")
                    Case PyroAdd1
                        ' Six hex characters starting at reply position 6 hold the serial number;
                        ' for example "0004D2" converts to 1234, and the padding below turns it
                        ' into "001234".
                        SensorSerialNo_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 6))
                        If Len(SensorSerialNo_Dev1) = 1 Then
                            SensorSerialNo_Dev1 = "00000" + SensorSerialNo_Dev1
                        ElseIf Len(SensorSerialNo_Dev1) = 2 Then
                            SensorSerialNo_Dev1 = "0000" + SensorSerialNo_Dev1
                        ElseIf Len(SensorSerialNo_Dev1) = 3 Then
                            SensorSerialNo_Dev1 = "000" + SensorSerialNo_Dev1
                        ElseIf Len(SensorSerialNo_Dev1) = 4 Then
                            SensorSerialNo_Dev1 = "00" + SensorSerialNo_Dev1
                        ElseIf Len(SensorSerialNo_Dev1) = 5 Then
                            SensorSerialNo_Dev1 = "0" + SensorSerialNo_Dev1
                        End If
                    Case PyroAdd2
                        SensorSerialNo_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 6))
                        If Len(SensorSerialNo_Dev2) = 1 Then
                            SensorSerialNo_Dev2 = "00000" + SensorSerialNo_Dev2
                        ElseIf Len(SensorSerialNo_Dev2) = 2 Then
                            SensorSerialNo_Dev2 = "0000" + SensorSerialNo_Dev2
                        ElseIf Len(SensorSerialNo_Dev2) = 3 Then
                            SensorSerialNo_Dev2 = "000" + SensorSerialNo_Dev2
                        ElseIf Len(SensorSerialNo_Dev2) = 4 Then
                            SensorSerialNo_Dev2 = "00" + SensorSerialNo_Dev2
                        ElseIf Len(SensorSerialNo_Dev2) = 5 Then
                            SensorSerialNo_Dev2 = "0" + SensorSerialNo_Dev2
                        End If
                End Select
            Else
                ' On a rejected reply, only its final character is kept as the device's error
                ' code.
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If

            ' Both buffers are cleared after the exchange so that leftover bytes do not reach the
            ' next command.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        Catch ex As System.IO.IOException
            ExcaptionCd = 3
        End Try
    End Sub
#End Region
#Region "Write s1 must follow the order tmax"
    ''' <summary>
    ''' Writes the maximum and minimum limits for the TA segment to one device over the given port
    ''' and stores them in TA_Max_DevN and TA_Min_DevN once the device acknowledges.
    ''' </summary>
    Public Sub WriteSegment1_TA(ByVal strAdd As String, ByVal TA_max As String, ByVal TA_min As String, ByVal ComPort As System.IO.Ports.SerialPort)
        ExcaptionCd = 0
        ' Each limit is offset by 273 before hex encoding, so 100 becomes 373 = &H175, which is
        ' padded to "0175".
        strItem1 = Hex(CInt(TA_max) + 273)
        strItem2 = Hex(CInt(TA_min) + 273)
        ' Items are left-padded to four hex digits, and values already four or more digits long
        ' pass through unchanged.
        If Len(strItem1) = 1 Then
            strItem1 = "000" + strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" + strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" + strItem1
        Else
            strItem1 = strItem1
        End If
        If Len(strItem2) = 1 Then
            strItem2 = "000" + strItem2
        ElseIf Len(strItem2) = 2 Then
            strItem2 = "00" + strItem2
        ElseIf Len(strItem2) = 3 Then
            strItem2 = "0" + strItem2
        Else
            strItem2 = strItem2
        End If

        strAdd = ConvertDecimalToHexadecimal(strAdd)
        '//for making a single digit address to double digit
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If
        ' The two 4-digit items follow the command text as max then min, so swapping the arguments
        ' swaps the limits on the device.
        strData = strAdd + "WD010202" + strItem1 + strItem2
        ii = HexString(strData)

        strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(&H2) + strData + Chr(&H3) + strchksum + Chr(&H0)
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)
            ' This write always waits 4 seconds for the reply, whatever the model.
            System.Threading.Thread.Sleep(4000)
            strPart1 = ""
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) = True Then
                ' The padded hex address is compared against PyroAdd1 and PyroAdd2 to pick which
                ' device's stored limits to update.
                Select Case strAdd
                    Case PyroAdd1
                        TA_Max_Dev1 = TA_max
                        TA_Min_Dev1 = TA_min
                    Case PyroAdd2
                        TA_Max_Dev2 = TA_max
                        TA_Min_Dev2 = TA_min
                End Select
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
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
#End Region
#Region "Write s1 for T segment"
    ''' <summary>
    ''' Same exchange as the TA write but for the T segment; it uses the module-level port instead
    ''' of a passed-in SerialPort, and frmName is not used.
    ''' </summary>
    Public Sub WriteSegment1_T(ByVal strAdd As String, ByVal T_max As String, ByVal T_min As String, ByVal frmName As Form)
        ExcaptionCd = 0
        strItem1 = Hex(CInt(T_max) + 273)
        strItem2 = Hex(CInt(T_min) + 273)
        If Len(strItem1) = 1 Then
            strItem1 = "000" + strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" + strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" + strItem1
        Else
            strItem1 = strItem1
        End If
        If Len(strItem2) = 1 Then
            strItem2 = "000" + strItem2
        ElseIf Len(strItem2) = 2 Then
            strItem2 = "00" + strItem2
        ElseIf Len(strItem2) = 3 Then
            strItem2 = "0" + strItem2
        Else
            strItem2 = strItem2
        End If

        strAdd = ConvertDecimalToHexadecimal(strAdd)
        '//for making a single digit address to double digit
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If
        ' Uses the same max-then-min layout as the TA write, behind a different command prefix.
        strData = strAdd + "WD010002" + strItem1 + strItem2
        ii = HexString(strData)

        strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(&H2) + strData + Chr(&H3) + strchksum + Chr(&H0)
        strPart1 = ""
        ErrorCode = 0
        Try
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
            port.Write(strcmd, 0, strcmd.Length)
            ' The "Others" model waits 20 ms for the reply, and every other model waits 4 seconds.
            If (Model = "Others") Then
                System.Threading.Thread.Sleep(20)
                strPart1 = port.ReadLine
            Else
                System.Threading.Thread.Sleep(4000)
                strPart1 = port.ReadLine
            End If
            If CheckAcknowledgement(strPart1) = True Then
                Select Case strAdd
                    Case PyroAdd1
                        T_Max_Dev1 = T_max
                        T_Min_Dev1 = T_min
                    Case PyroAdd2
                        T_Max_Dev2 = T_max
                        T_Min_Dev2 = T_min
                End Select
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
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
#End Region
#Region "Write s1 for Tau segment"
    ''' <summary>
    ''' Turns the combo box selection into a Tau value, writes it as one 4-digit hex item, and
    ''' stores it in Tau_Dev1 or Tau_Dev2 once acknowledged.
    ''' </summary>
    Public Sub WriteSegment1_Tau(ByVal strAdd As String, ByVal cmb As ComboBox, ByVal frmName As Form)

        Dim Tau As String
        ' The "Others" model offers twelve choices (indices 0 to 11), from 1 up to 5000; for
        ' example, index 9 gives 1000 = &H3E8, sent as "03E8".
        If (Model = "Others") Then
            If cmb.SelectedIndex = 0 Then
                strItem1 = Hex(1)
                Tau = CStr(1)
            ElseIf cmb.SelectedIndex = 1 Then
                strItem1 = Hex(3)
                Tau = CStr(3)
            ElseIf cmb.SelectedIndex = 2 Then
                strItem1 = Hex(5)
                Tau = CStr(5)
            ElseIf cmb.SelectedIndex = 3 Then
                strItem1 = Hex(10)
                Tau = CStr(10)
            ElseIf cmb.SelectedIndex = 4 Then
                strItem1 = Hex(30)
                Tau = CStr(30)
            ElseIf cmb.SelectedIndex = 5 Then
                strItem1 = Hex(50)
                Tau = CStr(50)
            ElseIf cmb.SelectedIndex = 6 Then
                strItem1 = Hex(100)
                Tau = CStr(100)
            ElseIf cmb.SelectedIndex = 7 Then
                strItem1 = Hex(300)
                Tau = CStr(300)
            ElseIf cmb.SelectedIndex = 8 Then
                strItem1 = Hex(500)
                Tau = CStr(500)
            ElseIf cmb.SelectedIndex = 9 Then
                strItem1 = Hex(1000)
                Tau = CStr(1000)
            ElseIf cmb.SelectedIndex = 10 Then
                strItem1 = Hex(3000)
                Tau = CStr(3000)
            ElseIf cmb.SelectedIndex = 11 Then
                strItem1 = Hex(5000)
                Tau = CStr(5000)
            End If
        Else
            ' Every other model offers six choices (indices 0 to 5); for example, index 5 gives
            ' 195 = &HC3, sent as "00C3".
            If cmb.SelectedIndex = 0 Then
                strItem1 = Hex(2)
                Tau = CStr(2)
            ElseIf cmb.SelectedIndex = 1 Then
                strItem1 = Hex(7)
                Tau = CStr(7)
            ElseIf cmb.SelectedIndex = 2 Then
                strItem1 = Hex(15)
                Tau = CStr(15)
            ElseIf cmb.SelectedIndex = 3 Then
                strItem1 = Hex(35)
                Tau = CStr(35)
            ElseIf cmb.SelectedIndex = 4 Then
                strItem1 = Hex(90)
                Tau = CStr(90)
            ElseIf cmb.SelectedIndex = 5 Then
                strItem1 = Hex(195)
                Tau = CStr(195)
            End If
        End If


        If Len(strItem1) = 1 Then
            strItem1 = "000" + strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" + strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" + strItem1
        Else
            strItem1 = strItem1
        End If
        strAdd = ConvertDecimalToHexadecimal(strAdd)
        '//for making a single digit address to double digit
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If
        ' Only one item follows this prefix, unlike the two-item limit writes.
        strData = strAdd + "WD010501" + strItem1

        ii = HexString(strData)

        strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(&H2) + strData + Chr(&H3) + strchksum + Chr(&H0)
        strPart1 = ""
        ErrorCode = 0
        Try
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
            port.Write(strcmd, 0, strcmd.Length)
            ' Tau replies are awaited for 200 ms on "Others" and 500 ms on other models before the
            ' read.
            If (Model = "Others") Then
                System.Threading.Thread.Sleep(200)
                strPart1 = port.ReadLine
            Else
                System.Threading.Thread.Sleep(500)
                strPart1 = port.ReadLine
            End If

            If CheckAcknowledgement(strPart1) = True Then
                Select Case strAdd
                    Case PyroAdd1
                        Tau_Dev1 = Tau
                    Case PyroAdd2
                        Tau_Dev2 = Tau
                End Select
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        Catch ex As System.IO.IOException
            ExcaptionCd = 3
        End Try
    End Sub
#End Region
#Region "Write s1 for Sigma segment"
    ''' <summary>
    ''' Writes a Sigma value, given as a decimal string, as one 4-digit hex item and stores it in
    ''' Sigma_Dev1 or Sigma_Dev2 once acknowledged.
    ''' </summary>
    Public Sub WriteSegment1_Sigma(ByVal strAdd As String, ByVal Sigma As String, ByVal frmName As Form)
        ' Sigma is encoded with no offset, so 95 becomes &H5F and is padded to "005F"; a
        ' non-numeric string makes CInt throw before any port traffic.
        strItem1 = Hex(CInt(Sigma))
        If Len(strItem1) = 1 Then
            strItem1 = "000" + strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" + strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" + strItem1
        Else
            strItem1 = strItem1
        End If
        strAdd = ConvertDecimalToHexadecimal(strAdd)
        '//for making a single digit address to double digit
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If

        strData = strAdd + "WD010601" + strItem1

        ii = HexString(strData)

        strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        strcmd = Chr(&H2) + strData + Chr(&H3) + strchksum + Chr(&H0)
        strPart1 = ""
        ErrorCode = 0
        Try
            port.DiscardInBuffer()
            port.DiscardOutBuffer()
            port.Write(strcmd, 0, strcmd.Length)
            ' Sigma replies are awaited for 200 ms on "Others" and 700 ms on other models.
            If (Model = "Others") Then
                System.Threading.Thread.Sleep(200)
                strPart1 = port.ReadLine
            Else
                System.Threading.Thread.Sleep(700)
                strPart1 = port.ReadLine
            End If
            If CheckAcknowledgement(strPart1) = True Then
                Select Case strAdd
                    Case PyroAdd1
                        Sigma_Dev1 = Sigma
                    Case PyroAdd2
                        Sigma_Dev2 = Sigma
                End Select
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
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
#End Region

End Module
