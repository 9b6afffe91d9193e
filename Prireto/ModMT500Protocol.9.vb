' Builds single-register write frames, sends them to addressed devices over a serial port, and
' stores the written value in module-level fields only when the reply passes CheckAcknowledgement.
' Every method takes the same path. It pads the value to four hex digits and hex-encodes the
' device address to two characters, then joins them around a command string. It runs HexString on
' that body and reads totstrvalue to form two checksum characters, wraps everything with STX, ETX
' and a trailing NUL, writes it, and reads one reply line. Outcomes are reported only through the
' shared ErrorCode and ExcaptionCd fields, so callers must read them right after each call, before
' the next call overwrites them.
Partial Module ModMT500Protocol

    ''' <summary>
    ''' Writes Sigma with the WD010601 command. Sigma must parse as an integer, because CInt runs
    ''' outside the Try and its InvalidCastException reaches the caller. After an acknowledgement,
    ''' the decimal string is cached in Sigma_Dev1 or Sigma_Dev2 when the original address equals
    ''' PyroAdd1 or PyroAdd2; any other address is written but not cached.
    ''' </summary>
    Public Sub WriteSegment1_Sigma(ByVal strAdd As String, ByVal Sigma As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim chkSumData As String
        Dim strValue As String
        Dim strswData As String
        Dim DataArray As String
        Dim HexaFormat As String

        HexaFormat = Hex(CInt(Sigma))
        ExcaptionCd = 0
        ErrorCode = 0

        ' Left-pads the hex value to four digits; for example, Sigma "95" gives Hex "5F" and then
        ' "005F". Values of 65536 or more already have five or more digits, so they are sent
        ' unpadded and the frame grows longer.
        If Len(HexaFormat) = 1 Then : HexaFormat = "000" & HexaFormat
        ElseIf Len(HexaFormat) = 2 Then : HexaFormat = "00" & HexaFormat
        ElseIf Len(HexaFormat) = 3 Then : HexaFormat = "0" & HexaFormat
        Else : HexaFormat = HexaFormat
        End If

        ' The decimal address is kept in OldAddress because strAdd is overwritten below, and the
        ' Select Case after the reply compares against the decimal PyroAdd fields.
        OldAddress = strAdd
        ' Hex converts the numeric string, so address "26" becomes "1A" and "5" becomes "5", which
        ' the next line pads to "05".
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD010601" & HexaFormat
        ' The returned string is not used; the checksum characters on the next line come from the
        ' module-level totstrvalue instead.
        chkSumData = HexString(strData)
        ' Takes the second and third hex digits of totstrvalue + 3; for example, a total of 418
        ' gives 421 = "1A5", so the checksum characters are "A5".
        strswData = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        ' The frame is laid out as STX, body, ETX, two checksum characters and a trailing NUL; the
        ' & operator joins the Char() cast back into a String.
        DataArray = CType(Chr(STX) & strData & Chr(ETX) & strswData, Char()) & Chr(&H0)
        strPart1 = ""
        ' The flags are cleared again just before the exchange, so each call reports only its own
        ' outcome.
        ExcaptionCd = 0
        ErrorCode = 0
        Try
            ' Stale bytes from an earlier exchange are dropped, so ReadLine below sees only this
            ' command's reply.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(DataArray, 0, DataArray.Length)
            ' ReadLine blocks until the port's NewLine sequence arrives and returns the text
            ' without it; if a ReadTimeout is set and expires, the resulting TimeoutException
            ' becomes ExcaptionCd 3.
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) Then
                Select Case OldAddress
                    Case PyroAdd1 : Sigma_Dev1 = Sigma
                    Case PyroAdd2 : Sigma_Dev2 = Sigma
                End Select
            Else
                Try
                    ' On a rejected reply, the last character is taken as a numeric error code, so
                    ' a reply ending in "4" sets ErrorCode to 4. An empty reply makes Mid$ throw
                    ' ArgumentException and a letter throws InvalidCastException; both are
                    ' ignored.
                    ErrorCode = Mid$(strPart1, Len(strPart1), 1)
                Catch exp1 As InvalidCastException
                Catch exp2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp3 As UnauthorizedAccessException
            ' ExcaptionCd is 1 when access to the port is denied, 2 when the port is not open, and
            ' 3 on timeout; any other exception, such as an IOException, propagates to the caller.
            ExcaptionCd = 1
        Catch exp4 As InvalidOperationException
            ExcaptionCd = 2
        Catch exp5 As TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub
    ''' <summary>
    ''' Writes the WD010701 register from typed text, scaled by ten so that one decimal place
    ''' survives as an integer.
    ''' </summary>
    Public Sub WriteSegment1_AllowedBrTemp_SwitchOffLevel(ByVal strAdd As String, ByVal txtAllowedBrTemp As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim chkSumData As String
        Dim strValue As String
        Dim strswData As String
        Dim DataArray As String
        Dim HexaFormat As String

        ' For example, "2.5" times 10 is 25, which gives Hex "19" and then "0019". Hex rounds the
        ' Double product to a whole number, so further decimals are lost, and non-numeric text
        ' throws InvalidCastException outside the Try.
        HexaFormat = Hex(txtAllowedBrTemp * 10)
        ExcaptionCd = 0
        ErrorCode = 0

        If Len(HexaFormat) = 1 Then : HexaFormat = "000" & HexaFormat
        ElseIf Len(HexaFormat) = 2 Then : HexaFormat = "00" & HexaFormat
        ElseIf Len(HexaFormat) = 3 Then : HexaFormat = "0" & HexaFormat
        Else : HexaFormat = HexaFormat
        End If

        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD010701" & HexaFormat
        chkSumData = HexString(strData)
        strswData = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        DataArray = CType(Chr(STX) & strData & Chr(ETX) & strswData, Char()) & Chr(&H0)
        strPart1 = ""
        ExcaptionCd = 0
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(DataArray, 0, DataArray.Length)
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) Then
                Select Case OldAddress
                    ' Only an address equal to PyroAdd1 updates the cache, and it then sets both
                    ' AllowedDiff_Dev1 and AllowedDiff_Dev2 to the same text.
                    Case PyroAdd1 : AllowedDiff_Dev1 = txtAllowedBrTemp : AllowedDiff_Dev2 = txtAllowedBrTemp
                End Select
            Else
                Try
                    ErrorCode = Mid$(strPart1, Len(strPart1), 1)
                Catch exp1 As InvalidCastException
                Catch exp2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp3 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp4 As InvalidOperationException
            ExcaptionCd = 2
        Catch exp5 As TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub
    ''' <summary>
    ''' Writes the same WD010701 register as the method above, but takes the value from the combo
    ''' box position instead of typed text and converts the address with ConvertDecimalToHexadecimal
    ''' instead of Hex.
    ''' </summary>
    Public Sub WriteSegment1_AllowedBrTemp(ByVal strAdd As String, ByVal CmbAllowedBrTemp As ComboBox, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim chkSumData As String
        Dim strValue As String
        Dim strswData As String
        Dim DataArray As String
        Dim HexaFormat As String

        ' Positions 0 to 19 map to 1 through 9, then 10 through 50 in steps of ten, 100 through
        ' 500 in steps of a hundred, and finally 1000; for example, position 19 gives Hex(1000) =
        ' "3E8", padded to "03E8". Any other position, including -1 when nothing is selected,
        ' leaves HexaFormat as Nothing, which the padding skips and the frame joins as an empty
        ' value field.
        If CmbAllowedBrTemp.SelectedIndex = 0 Then : HexaFormat = Hex(1.0)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 1 Then : HexaFormat = Hex(2.0)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 2 Then : HexaFormat = Hex(3.0)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 3 Then : HexaFormat = Hex(4.0)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 4 Then : HexaFormat = Hex(5.0)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 5 Then : HexaFormat = Hex(6.0)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 6 Then : HexaFormat = Hex(7.0)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 7 Then : HexaFormat = Hex(8.0)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 8 Then : HexaFormat = Hex(9.0)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 9 Then : HexaFormat = Hex(10)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 10 Then : HexaFormat = Hex(20)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 11 Then : HexaFormat = Hex(30)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 12 Then : HexaFormat = Hex(40)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 13 Then : HexaFormat = Hex(50)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 14 Then : HexaFormat = Hex(100)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 15 Then : HexaFormat = Hex(200)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 16 Then : HexaFormat = Hex(300)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 17 Then : HexaFormat = Hex(400)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 18 Then : HexaFormat = Hex(500)
        ElseIf CmbAllowedBrTemp.SelectedIndex = 19 Then : HexaFormat = Hex(1000)
        End If

        ExcaptionCd = 0
        ErrorCode = 0

        If Len(HexaFormat) = 1 Then : HexaFormat = "000" & HexaFormat
        ElseIf Len(HexaFormat) = 2 Then : HexaFormat = "00" & HexaFormat
        ElseIf Len(HexaFormat) = 3 Then : HexaFormat = "0" & HexaFormat
        Else : HexaFormat = HexaFormat
        End If

        OldAddress = strAdd
        strAdd = ConvertDecimalToHexadecimal(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD010701" & HexaFormat
        chkSumData = HexString(strData)
        strswData = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        DataArray = CType(Chr(STX) & strData & Chr(ETX) & strswData, Char()) & Chr(&H0)
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(DataArray, 0, DataArray.Length)
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) Then
                Select Case OldAddress
                    ' On acknowledgement, the combo box text rather than the hex value is cached
                    ' for the matching device.
                    Case PyroAdd1 : AllowedDiff_Dev1 = CmbAllowedBrTemp.Text
                    Case PyroAdd2 : AllowedDiff_Dev2 = CmbAllowedBrTemp.Text
                End Select
            Else
                Try
                    ErrorCode = Mid$(strPart1, Len(strPart1), 1)
                Catch exp1 As InvalidCastException
                Catch exp2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp3 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp4 As InvalidOperationException
            ExcaptionCd = 2
        Catch exp5 As TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub
    ''' <summary>
    ''' Sets a device's line address with WD020001, sending the frame to address "00" rather than to
    ''' a specific device. The new decimal address becomes the four-digit value, so "12" gives
    ''' "000C".
    ''' </summary>
    Public Sub WriteSegment2_LineAdd_Temp(ByVal strDeviceNo As String, ByVal strNewAdd As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim chkSumData As String
        Dim strValue As String
        Dim strswData As String
        Dim DataArray As String
        Dim HexaFormat As String
        strValue = strNewAdd
        HexaFormat = Hex(CInt(strNewAdd))
        If Len(HexaFormat) = 1 Then : HexaFormat = "000" & HexaFormat
        ElseIf Len(HexaFormat) = 2 Then : HexaFormat = "00" & HexaFormat
        ElseIf Len(HexaFormat) = 3 Then : HexaFormat = "0" & HexaFormat
        Else : HexaFormat = HexaFormat
        End If

        strNewAdd = ConvertDecimalToHexadecimal(strNewAdd)
        If Len(strNewAdd) = 1 Then strNewAdd = "0" & strNewAdd
        strData = "00" & "WD020001" & HexaFormat
        chkSumData = HexString(strData)
        strswData = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        DataArray = CType(Chr(STX) & strData & Chr(ETX) & strswData, Char()) & Chr(&H0)
        ExcaptionCd = 0
        ErrorCode = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(DataArray, 0, DataArray.Length)
            ' The half-second pause happens before ReadLine begins, adding to any ReadTimeout
            ' wait.
            System.Threading.Thread.Sleep(500)
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) Then
                ' strDeviceNo selects which cached address receives the decimal new address, and
                ' values other than 1 or 2 leave both unchanged. A non-numeric strDeviceNo makes
                ' CDbl throw InvalidCastException, which none of the outer Catch clauses handle.
                If CDbl(strDeviceNo) = 1 Then : PyroAdd1 = strValue
                ElseIf CDbl(strDeviceNo) = 2 Then : PyroAdd2 = strValue
                End If
            Else
                ' An empty reply's ArgumentException and a non-numeric last character's
                ' InvalidCastException are swallowed, leaving ErrorCode at 0.
                Try
                    ErrorCode = Mid$(strPart1, Len(strPart1), 1)
                Catch exp4 As InvalidCastException
                Catch exp5 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp1 As UnauthorizedAccessException : ExcaptionCd = 1
        Catch exp2 As InvalidOperationException : ExcaptionCd = 2
        Catch exp3 As TimeoutException : ExcaptionCd = 3
        End Try

    End Sub
    ''' <summary>
    ''' Performs the same address change as above, but sends the frame to the device's current
    ''' address in the shared PyroOldAdd, which the caller must set beforehand.
    ''' </summary>
    Public Sub WriteSegment2_LineAdd(ByVal strDeviceNo As String, ByVal strNewAdd As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim chkSumData As String
        Dim strValue As String
        Dim strswData As String
        Dim DataArray As String
        Dim HexaFormat As String
        strValue = strNewAdd
        HexaFormat = Hex(CInt(strNewAdd))
        If Len(HexaFormat) = 1 Then : HexaFormat = "000" & HexaFormat
        ElseIf Len(HexaFormat) = 2 Then : HexaFormat = "00" & HexaFormat
        ElseIf Len(HexaFormat) = 3 Then : HexaFormat = "0" & HexaFormat
        Else : HexaFormat = HexaFormat
        End If

        strNewAdd = ConvertDecimalToHexadecimal(strNewAdd)
        If Len(strNewAdd) = 1 Then strNewAdd = "0" & strNewAdd
        ' Decimal 0 to 9 already equal their single hex digit, so only values from 10 upward are
        ' converted. The result, padded to two characters, is written back into PyroOldAdd itself;
        ' for example, 26 becomes "1A" and 7 becomes "07".
        If PyroOldAdd >= 10 Then
            PyroOldAdd = ConvertDecimalToHexadecimal(PyroOldAdd)
        End If
        If Len(PyroOldAdd) = 1 Then PyroOldAdd = "0" & PyroOldAdd
        strData = PyroOldAdd & "WD020001" & HexaFormat
        chkSumData = HexString(strData)
        strswData = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        DataArray = CType(Chr(STX) & strData & Chr(ETX) & strswData, Char()) & Chr(&H0)
        ErrorCode = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(DataArray, 0, DataArray.Length)
            System.Threading.Thread.Sleep(500)
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) Then
                If CDbl(strDeviceNo) = 1 Then : PyroAdd1 = strValue
                ElseIf CDbl(strDeviceNo) = 2 Then : PyroAdd2 = strValue
                End If
            Else
                Try
                    ErrorCode = Mid$(strPart1, Len(strPart1), 1)
                Catch exp1 As InvalidCastException
                Catch exp2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp1 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp2 As InvalidOperationException
            ExcaptionCd = 2
        Catch exp3 As TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub
    ''' <summary>
    ''' Writes the temperature scale selection with WD020101, as value 0000 for the first combo
    ''' entry or 0001 for the second, and on acknowledgement stores that entry's text for the device
    ''' matched by address, including PyroAdd3.
    ''' </summary>
    Public Sub WriteSegment2_CentiToFahrScale(ByVal strAdd As String, ByVal cmb As ComboBox, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim chkSumData As String
        Dim strValue As String
        Dim strswData As String
        Dim DataArray As String
        Dim ScaleFactor As String
        Dim HexaFormat As String
        ' This local strData shadows the strData the other methods use, so the frame body here is
        ' built without touching the shared field.
        Dim strData As String
        ScaleFactor = ""
        HexaFormat = ""
        ' Hex("0000") and Hex("0001") convert the strings to numbers first, giving "0" and "1",
        ' which the padding restores to four digits. Any other selection leaves both strings
        ' empty, so the frame carries no value field and an acknowledgement stores an empty
        ' ScaleFactor.
        If cmb.SelectedIndex = 0 Then : ScaleFactor = cmb.Text : HexaFormat = Hex("0000")
        ElseIf cmb.SelectedIndex = 1 Then : ScaleFactor = cmb.Text : HexaFormat = Hex("0001")
        End If

        If Len(HexaFormat) = 1 Then : HexaFormat = "000" & HexaFormat
        ElseIf Len(HexaFormat) = 2 Then : HexaFormat = "00" & HexaFormat
        ElseIf Len(HexaFormat) = 3 Then : HexaFormat = "0" & HexaFormat
        Else : HexaFormat = HexaFormat
        End If


        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "WD020101" & HexaFormat
        chkSumData = HexString(strData)
        strswData = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        DataArray = CType(Chr(STX) & strData & Chr(ETX) & strswData, Char()) & Chr(&H0)
        ExcaptionCd = 0
        ErrorCode = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(DataArray, 0, DataArray.Length)
            strPart1 = ComPort.ReadLine
            If CheckAcknowledgement(strPart1) Then
                ' Matching compares the decimal OldAddress against PyroAdd1 to PyroAdd3, and only
                ' the first matching case runs if two devices share an address.
                Select Case OldAddress
                    Case PyroAdd1 : Celsius_Dev1 = ScaleFactor
                    Case PyroAdd2 : Celsius_Dev2 = ScaleFactor
                    Case PyroAdd3 : Celsius_Dev3 = ScaleFactor
                End Select
            Else
                Try
                    ErrorCode = Mid$(strPart1, Len(strPart1), 1)
                Catch exp1 As InvalidCastException
                Catch exp2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exp3 As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch exp4 As InvalidOperationException
            ExcaptionCd = 2
        Catch exp5 As TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub
End Module
