' Sends ASCII write commands over a serial port to devices picked by a decimal address. Each
' command puts one value, as four hex digits, into a frame: STX, address, command, data, ETX, two
' check characters and a null. Every Sub runs the same steps in order. It encodes the value, keeps
' the decimal address in OldAddress and encodes the address, builds strData, then calls HexString
' and reads totstrvalue for the check characters. It then clears the buffers, writes, waits, reads
' one reply line and judges it with CheckAcknowledgement. Results come back through module-level
' fields, not return values: ErrorCode, ExcaptionCd, FlagWriteSucess and cached copies such as
' Emiss_Dev1, each reset or set per call.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module ModMT500Protocol


    ''' <summary>
    ''' Writes an emissivity to the device at decimal address strAdd; the value goes out in
    ''' thousandths, so "0.95" is sent as 950.
    ''' </summary>
    Public Sub WriteSegment4_Emissivity(ByVal strAdd As String, ByVal Emiss As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim LRCString As String
        Dim Lrctot As String
        Dim sendString As String
        Dim Emiss_Hex As String
        Dim str_Hex As String
        ' Hex rounds the Double to a whole number first: "0.95" gives 950, hex "3B6". A
        ' non-numeric Emiss throws here, outside the Try below, so it reaches the caller.
        Emiss_Hex = VB.Conversion.Hex(CDbl(Emiss) * 1000.0#)
        ' Left-pads to four hex digits, so "3B6" becomes "03B6". Five or more digits fall to the
        ' Else and go out unpadded, which lengthens the frame.
        If Len(Emiss_Hex) = 1 Then
            Emiss_Hex = "000" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 2 Then
            Emiss_Hex = "00" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 3 Then
            Emiss_Hex = "0" & Emiss_Hex
        Else : Emiss_Hex = Emiss_Hex
        End If
        'WD04
        OldAddress = strAdd
        ' Hex treats the address string as a number, so "12" becomes "C" and is padded to "0C";
        ' the address field is at least two characters.
        strAdd = VB.Conversion.Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' With address "1" and value 0.95 the payload is "01WD04000103B6". strData is a
        ' module-level field.
        strData = strAdd & "WD040001" & Emiss_Hex 'Address  command segment data

        ' The return value is not used; the check characters come from totstrvalue, read on the
        ' next line after this call.
        LRCString = HexString(strData)

        ' Takes the second and third hex digits of totstrvalue plus 3: a total of 418 gives 421,
        ' hex "1A5", so the check characters are "A5".
        str_Hex = Mid(VB.Conversion.Hex(CInt(totstrvalue + 3)), 2, 2)
        ' The frame runs STX (Chr 2), payload, ETX (Chr 3), the two check characters, then a
        ' trailing null char.
        sendString = New String(VB.Chr(2) & strData & VB.Chr(3) & str_Hex) & vbNullChar

        strPart1 = ""

        ' Both codes are reset before the exchange so a code left by an earlier call is not read
        ' as this call's result.
        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ' Clearing both buffers drops leftovers from an earlier exchange so ReadLine sees only
            ' this command's reply.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ' Only the wait before reading differs between models: 20 ms for "Others", 200 ms for
            ' the rest.
            If Model = "Others" Then
                ComPort.Write(sendString.ToCharArray(), 0, sendString.Length)
                Threading.Thread.Sleep(20)
                ' ReadLine blocks until the port's NewLine arrives; if a read timeout is set and
                ' passes first, the TimeoutException ends up as ExcaptionCd 3.
                strPart1 = ComPort.ReadLine
            Else
                ComPort.Write(sendString.ToCharArray(), 0, sendString.Length)
                Threading.Thread.Sleep(200)
                strPart1 = ComPort.ReadLine
            End If

            ' On acknowledgement the cached emissivity for whichever of the five configured
            ' addresses matches is updated; an address matching none changes no cache.
            If CheckAcknowledgement(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        Emiss_Dev1 = Emiss
                    Case PyroAdd2
                        Emiss_Dev2 = Emiss
                    Case PyroAdd3
                        Emiss_Dev3 = Emiss
                    Case PyroAdd4
                        Emiss_Dev4 = Emiss
                    Case PyroAdd5
                        Emiss_Dev5 = Emiss
                    Case Else
                End Select
            Else
                Try
                    ' The device error is the reply's last character. A non-digit makes CInt throw
                    ' InvalidCastException and an empty reply makes Mid throw ArgumentException
                    ' (start 0); both are swallowed, leaving ErrorCode at 0.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exptn As UnauthorizedAccessException
            ' Codes: 1 for access denied on the port, 2 for a port that is not open, 3 for a read
            ' timeout. Other exception types, such as IOException, propagate to the caller.
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch inv As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Changes a device's address from strAdd to newadd, both decimal strings, and reports success
    ''' only through FlagWriteSucess.
    ''' </summary>
    Public Sub Write_PyrometerAddress(ByVal strAdd As String, ByVal newadd As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim LRCString As String
        Dim Lrctot As String
        Dim sendString As String
        Dim str_Hex As String
        Dim node_address As String

        ' Cleared first so a rejected, timed-out or failed attempt leaves it False.
        FlagWriteSucess = False

        ' The new address goes out as four hex digits: "5" becomes "0005" and "20" becomes "0014".
        node_address = Hex(CDbl(newadd))
        If Len(node_address) = 1 Then
            node_address = "000" & node_address
        ElseIf Len(node_address) = 2 Then
            node_address = "00" & node_address
        ElseIf Len(node_address) = 3 Then
            node_address = "0" & node_address
        Else : node_address = node_address
        End If
        'Write address begin
        'WD02
        OldAddress = strAdd
        strAdd = Hex(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' Command WD02 carries the same "0001" field as the emissivity write; moving address "3"
        ' to 20 gives "03WD0200010014".
        strData = strAdd & "WD020001" & node_address 'Address  command segment data

        LRCString = HexString(strData)

        str_Hex = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        sendString = New String(Chr(2) & strData & Chr(3) & str_Hex) & vbNullChar

        strPart1 = ""

        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ' Waits 50 ms for "Others" and 200 ms otherwise before reading the reply.
            If Model = "Others" Then
                ComPort.Write(sendString.ToCharArray(), 0, sendString.Length)
                Threading.Thread.Sleep(50)
                strPart1 = ComPort.ReadLine
            Else
                ComPort.Write(sendString.ToCharArray(), 0, sendString.Length)
                Threading.Thread.Sleep(200)
                strPart1 = ComPort.ReadLine
            End If

            If (CheckAcknowledgement(strPart1) = True) Then
                ' Only the flag records success; PyroAdd1 to PyroAdd5 and the cached values are
                ' not changed here.
                FlagWriteSucess = True
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exptn As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch inv As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub


    ''' <summary>
    ''' Runs the same exchange as WriteSegment4_Emissivity, but with field "0101" and no wait before
    ''' reading; the slope is also sent in thousandths.
    ''' </summary>
    Public Sub WriteSegment4_EmissivitySlope(ByVal strAdd As String, ByVal EmissSlope As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim LRCString As String
        Dim Lrctot As String
        Dim sendString As String
        Dim Emiss_Hex As String
        Dim str_Hex As String
        ' "1.05" gives 1050, hex "41A", padded to "041A".
        Emiss_Hex = VB.Conversion.Hex(CDbl(EmissSlope) * 1000.0#)

        If Len(Emiss_Hex) = 1 Then
            Emiss_Hex = "000" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 2 Then
            Emiss_Hex = "00" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 3 Then
            Emiss_Hex = "0" & Emiss_Hex
        Else : Emiss_Hex = Emiss_Hex
        End If

        'WD04
        OldAddress = strAdd
        strAdd = VB.Conversion.Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' Differs from the emissivity payload only in the "0101" field: address 2 gives
        ' "02WD040101041A".
        strData = strAdd & "WD040101" & Emiss_Hex   'Address  command segment data

        LRCString = HexString(strData)

        str_Hex = Mid(VB.Conversion.Hex(CInt(totstrvalue + 3)), 2, 2)
        sendString = New String(VB.Chr(2) & strData & VB.Chr(3) & str_Hex) & vbNullChar
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ' No sleep follows, so how long the reply may take depends only on ReadLine and the
            ' port's read timeout.
            ComPort.Write(sendString.ToCharArray(), 0, sendString.Length)

            strPart1 = ComPort.ReadLine

            If CheckAcknowledgement(strPart1) = True Then
                ' Success updates EmissSlope_Dev1 to EmissSlope_Dev5 by the same address match
                ' used for emissivity.
                Select Case OldAddress
                    Case PyroAdd1
                        EmissSlope_Dev1 = EmissSlope
                    Case PyroAdd2
                        EmissSlope_Dev2 = EmissSlope
                    Case PyroAdd3
                        EmissSlope_Dev3 = EmissSlope
                    Case PyroAdd4
                        EmissSlope_Dev4 = EmissSlope
                    Case PyroAdd5
                        EmissSlope_Dev5 = EmissSlope
                    Case Else
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exptn As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch inv As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub


    ''' <summary>
    ''' Sends the same WD04 "0001" frame as WriteSegment4_Emissivity, but with no wait before
    ''' reading, and caches the value only for PyroAdd1.
    ''' </summary>
    Public Sub WriteSegment4_Emissivity_New_For_TeldavoJi(ByVal strAdd As String, ByVal Emiss As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim LRCString As String
        Dim Lrctot As String
        Dim sendString As String
        Dim Emiss_Hex As String
        Dim str_Hex As String
        Emiss_Hex = VB.Conversion.Hex(CDbl(Emiss) * 1000.0#)

        If Len(Emiss_Hex) = 1 Then
            Emiss_Hex = "000" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 2 Then
            Emiss_Hex = "00" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 3 Then
            Emiss_Hex = "0" & Emiss_Hex
        Else : Emiss_Hex = Emiss_Hex
        End If

        'WD04
        OldAddress = strAdd
        strAdd = VB.Conversion.Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD040001" & Emiss_Hex   'Address  command segment data

        LRCString = HexString(strData)

        str_Hex = Mid(VB.Conversion.Hex(CInt(totstrvalue + 3)), 2, 2)
        sendString = New String(VB.Chr(2) & strData & VB.Chr(3) & str_Hex) & vbNullChar
        strPart1 = ""

        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(sendString.ToCharArray(), 0, sendString.Length)

            strPart1 = ComPort.ReadLine

            If CheckAcknowledgement(strPart1) = True Then
                ' Only an address equal to PyroAdd1 updates Emiss_Dev1; other addresses are still
                ' written to the device but leave every cache untouched.
                Select Case OldAddress
                    Case PyroAdd1
                        Emiss_Dev1 = Emiss
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exptn As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch inv As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub


    ''' <summary>
    ''' Like WriteSegment4_EmissivitySlope, but the value is not scaled and a fixed 20 ms wait comes
    ''' before the read.
    ''' </summary>
    Public Sub WriteSegment4_EmissivitySlope_New_For_TeldavoJi(ByVal strAdd As String, ByVal Emiss As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim LRCString As String
        Dim Lrctot As String
        Dim sendString As String
        Dim Emiss_Hex As String
        Dim str_Hex As String
        ' There is no multiplication by 1000, so the caller passes the raw count: "1050" gives
        ' "041A", while "1.05" rounds to 1 and sends "0001".
        Emiss_Hex = VB.Conversion.Hex(CDbl(Emiss))

        If Len(Emiss_Hex) = 1 Then
            Emiss_Hex = "000" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 2 Then
            Emiss_Hex = "00" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 3 Then
            Emiss_Hex = "0" & Emiss_Hex
        Else : Emiss_Hex = Emiss_Hex
        End If

        'WD04
        OldAddress = strAdd
        strAdd = VB.Conversion.Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD040101" & Emiss_Hex   'Address  command segment data

        LRCString = HexString(strData)

        str_Hex = Mid(VB.Conversion.Hex(CInt(totstrvalue + 3)), 2, 2)
        sendString = New String(VB.Chr(2) & strData & VB.Chr(3) & str_Hex) & vbNullChar
        strPart1 = ""
        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(sendString.ToCharArray(), 0, sendString.Length)
            System.Threading.Thread.Sleep(20)
            strPart1 = ComPort.ReadLine

            If CheckAcknowledgement(strPart1) = True Then
                ' Only PyroAdd1 updates EmissSlope_Dev1; any other address leaves the caches as
                ' they were.
                Select Case OldAddress
                    Case PyroAdd1
                        EmissSlope_Dev1 = Emiss
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exptn As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch inv As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Writes an unscaled value with command WD1C and field "0001"; on success it stores the value
    ''' in SPC_1 when the address is PyroAdd1.
    ''' </summary>
    Public Sub WriteSegment28_SPC(ByVal strAdd As String, ByVal Emiss As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim LRCString As String
        Dim Lrctot As String
        Dim sendString As String
        Dim Emiss_Hex As String
        Dim str_Hex As String
        ' Hex rounds any fraction away, so "300" sends "012C" and "300.4" sends the same.
        Emiss_Hex = VB.Conversion.Hex(CDbl(Emiss))
        If Len(Emiss_Hex) = 1 Then
            Emiss_Hex = "000" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 2 Then
            Emiss_Hex = "00" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 3 Then
            Emiss_Hex = "0" & Emiss_Hex
        Else : Emiss_Hex = Emiss_Hex
        End If
        'WD1C
        OldAddress = strAdd
        strAdd = VB.Conversion.Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' 1C in hex is 28; with address 1 and value 300 the payload is "01WD1C0001012C".
        strData = strAdd & "WD1C0001" & Emiss_Hex   'Address  command segment data

        LRCString = HexString(strData)

        str_Hex = Mid(VB.Conversion.Hex(CInt(totstrvalue + 3)), 2, 2)
        sendString = New String(VB.Chr(2) & strData & VB.Chr(3) & str_Hex) & vbNullChar
        strPart1 = ""
        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ' Models other than "Others" wait 4000 ms before reading, against 50 ms for "Others";
            ' the calling thread is blocked for that time.
            If Model = "Others" Then
                ComPort.Write(sendString.ToCharArray(), 0, sendString.Length)
                System.Threading.Thread.Sleep(50)
                strPart1 = ComPort.ReadLine
            Else
                ComPort.Write(sendString.ToCharArray(), 0, sendString.Length)
                System.Threading.Thread.Sleep(4000)
                strPart1 = ComPort.ReadLine
            End If


            If CheckAcknowledgement(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        SPC_1 = Emiss
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exptn As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch inv As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Same as WriteSegment28_SPC, but with field "0101", a fixed 50 ms wait, and SPC_2 as the
    ''' cache for PyroAdd1.
    ''' </summary>
    Public Sub WriteSegment28_SPC2(ByVal strAdd As String, ByVal Emiss As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim LRCString As String
        Dim Lrctot As String
        Dim sendString As String
        Dim Emiss_Hex As String
        Dim str_Hex As String
        Emiss_Hex = VB.Conversion.Hex(CDbl(Emiss))
        If Len(Emiss_Hex) = 1 Then
            Emiss_Hex = "000" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 2 Then
            Emiss_Hex = "00" & Emiss_Hex
        ElseIf Len(Emiss_Hex) = 3 Then
            Emiss_Hex = "0" & Emiss_Hex
        Else : Emiss_Hex = Emiss_Hex
        End If
        'WD1C
        OldAddress = strAdd
        strAdd = VB.Conversion.Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD1C0101" & Emiss_Hex   'Address  command segment data

        LRCString = HexString(strData)

        str_Hex = Mid(VB.Conversion.Hex(CInt(totstrvalue + 3)), 2, 2)
        sendString = New String(VB.Chr(2) & strData & VB.Chr(3) & str_Hex) & vbNullChar
        strPart1 = ""
        ErrorCode = 0
        ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(sendString.ToCharArray(), 0, sendString.Length)
            System.Threading.Thread.Sleep(50)
            strPart1 = ComPort.ReadLine

            If CheckAcknowledgement(strPart1) = True Then
                ' Only PyroAdd1 updates SPC_2; a failed reply leaves SPC_2 unchanged and sets only
                ' ErrorCode.
                Select Case OldAddress
                    Case PyroAdd1
                        SPC_2 = Emiss
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex1 As InvalidCastException
                Catch ex2 As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch exptn As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch inv As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

End Module
