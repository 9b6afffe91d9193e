Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.IO.Ports
Partial Module ModMT500Protocol

    '# ##################################################################################################################################################
    ' Routine for Security Lock
    '# ##################################################################################################################################################
    Public Sub WriteSegment16_SecurityLock(ByVal strAdd As String, ByVal frmName As Form, ByVal comport As SerialPort)
        ExcaptionCd = 0

        '1) Update Parameter (Sending)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 52H - Function Code
        '        * 44H - Segment Code
        '        * 0002H - Segment number [Slave address(02H), Function code(52H), Segment code(44H) from total string length]
        '        * XXH - Check sum (Total string length from 02H to 02H)
        '        * ETX     - 03H
        '[02 52 44 0002XXH 03XX] 00H

        '2) Update Parameter (Acknowledged)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 72H - Function Code
        '        * 44H - Segment Code
        '        * 00H - Code
        '        * XXH - Check sum (Total String Length from 02H to 00H)
        '        * ETX     - 03H
        '[02 72 44 00XXH 03XX] 00H
        'Example: [02 52 44 00023703] 00H

        strItem1 = Hex("0001")
        ' Hex("0001") converts the string to the number 1 and gives "1", which is padded to the
        ' four-digit field "0001". Results already four or more digits long pass unchanged.
        If Len(strItem1) = 1 Then
            strItem1 = "000" & strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" & strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" & strItem1
        Else
            strItem1 = strItem1
        End If

        ' A non-numeric address makes CDbl throw here, before the Try, so the exception reaches
        ' the caller. A one-character result such as "C" is padded to "0C".
        strAdd = ConvertDecimalToHexadecimal(CDbl(strAdd)) 'Pyrometer address
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD100001" & strItem1 '“0C"+”WD”+”10”+”00”+”01”+”0001”

        ii = HexString(strData)
        ' Only characters 2 and 3 of the hex sum are kept. For a three-digit sum this is its low
        ' byte: a total of &H1A0 plus 3 gives "1A3", so the checksum is "A3". A two-digit sum
        ' yields a single character. The 3 is the value of the ETX byte Chr(3) that follows the
        ' data.
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        ' The frame is STX, the ASCII data, ETX, the two checksum characters and a trailing NUL.
        strcmd = Chr(2) & strData & Chr(3) & strchksum & Chr(0)

        strPart1 = ""
        ErrorCode = 0
        Try
            ' Stale bytes from an earlier exchange are dropped so that ReadLine returns only this
            ' command's reply.
            comport.DiscardInBuffer()
            comport.DiscardOutBuffer()

            comport.Write(strcmd.ToCharArray, 0, strcmd.Length)

            ' "Others" models get 20 ms before reading and the rest get 500 ms. ReadLine then
            ' blocks until the NewLine arrives or ReadTimeout expires, and a timeout ends in
            ' ExcaptionCd = 3.
            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = comport.ReadLine()

            Else

                System.Threading.Thread.Sleep(500)
                strPart1 = comport.ReadLine()
            End If

            ' On success ErrorCode stays 0. On a negative reply it carries the device code
            ' instead.
            If CheckAcknowledgement(strPart1) = True Then
                MessageBox.Show("Done", "Security Lock")
            Else
                ' The last character of the reply is taken as the device error code and converted
                ' with Val. A non-digit there, or an empty reply, gives 0.
                ErrorCode = Val(VB.Right(strPart1, 1))
            End If

            comport.DiscardInBuffer()
            comport.DiscardOutBuffer()

        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1

        Catch ex As InvalidOperationException
            ExcaptionCd = 2

        Catch ex As TimeoutException
            ExcaptionCd = 3
        Catch ex As IOException
            ExcaptionCd = 3
        End Try

    End Sub

    '# ##################################################################################################################################################
    ' Routine for Set or Reset EEPROM
    '# ##################################################################################################################################################
    Public Sub WriteSegment16_SetResetEEPROM(ByVal strAdd As String, ByVal frmName As Form)
        ExcaptionCd = 0

        '1) Update Parameter (Sending)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 52H - Function Code
        '        * 44H - Segment Code
        '        * 0001H - Segment number [Slave address(02H), Function code(52H), Segment code(44H) from total string length]
        '        * XXH - Check sum (Total string length from 02H to 02H)
        '        * ETX     - 03H
        '[02 52 44 0001XXH 03XX] 00H

        '2) Update Parameter (Acknowledged)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 72H - Function Code
        '        * 44H - Segment Code
        '        * 00H - Code
        '        * XXH - Check sum (Total String Length from 02H to 00H)
        '        * ETX     - 03H
        '[02 72 44 00XXH 03XX] 00H
        'Example: [02 52 44 00023703] 00H

        strItem1 = Hex("0001")
        If Len(strItem1) = 1 Then
            strItem1 = "000" & strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" & strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" & strItem1
        Else
            strItem1 = strItem1
        End If

        strAdd = ConvertDecimalToHexadecimal(CDbl(strAdd)) 'Pyrometer address
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD100101" & strItem1   '“0C"+”WD”+”10”+”01”+”01”+”0001”

        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) & strData & Chr(3) & strchksum & Chr(0)

        strPart1 = ""
        ErrorCode = 0
        Try
            ' This routine uses the module-level port instead of a parameter. A closed port gives
            ' ExcaptionCd = 2, but if port is Nothing the NullReferenceException is not caught.
            port.DiscardInBuffer()
            port.DiscardOutBuffer()

            port.Write(strcmd.ToCharArray, 0, strcmd.Length)

            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = port.ReadLine()

            Else

                System.Threading.Thread.Sleep(500)
                strPart1 = port.ReadLine()
            End If

            If CheckAcknowledgement(strPart1) = True Then
                ' strAdd is in padded hex form at this point, so PyroAdd1 must hold the same form
                ' to match. Only the first device is recorded, and no match leaves
                ' strSetReset_EEPROM unchanged.
                Select Case strAdd
                    Case PyroAdd1
                        strSetReset_EEPROM = "0001"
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
        Catch ex As IOException
            ExcaptionCd = 3
        End Try

    End Sub

    '# ##################################################################################################################################################
    ' Write Segment Code 18 for Switch Mode
    '# ##################################################################################################################################################
    Public Sub WriteSegment18_SwitchPyrometerMode(ByVal strAdd As String, ByVal strMode As String, ByVal ComPort As SerialPort, ByVal frmName As Form)

        '1) Update Parameter (Sending)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 52H - Function Code
        '        * 44H - Segment Code
        '        * 0001H - Segment number [Slave address(02H), Function code(52H), Segment code(44H) from total string length]
        '        * XXH - Check sum (Total string length from 02H to 02H)
        '        * ETX     - 03H
        'Example: [02 52 44 0001XXH 03XX] 00H


        '2) Update Parameter (Acknowledged)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 72H - Function Code
        '        * 44H - Segment Code
        '        * 00H - Code
        '        * XXH - Check sum (Total String Length from 02H to 00H)
        '        * ETX     - 03H
        'Example: [02 52 44 00023703] 00H

        If ComPort.IsOpen Then
            ' The body runs only on an open port. On a closed port the routine sets ExcaptionCd
            ' to 2 and clears Flag_SwitchMode; ErrorCode keeps its previous value.
            ExcaptionCd = 0

            ' These locals shadow the module fields of the same names, so the module's strData,
            ' strcmd and strPart1 are left untouched by this routine.
            Dim strData As String
            Dim strchksum As String
            Dim strcmd As String
            Dim str1 As String
            Dim strPart1 As String = ""
            Dim strItem1 As String
            Dim strItem2 As String

            strPart1 = ""
            strItem1 = ""
            strItem2 = ""

            ' strMode must be an integer string, e.g. "10" gives "A", which is padded to "000A".
            strItem1 = Hex(CInt(strMode))
            If Len(strItem1) = 1 Then
                strItem1 = "000" & strItem1
            ElseIf Len(strItem1) = 2 Then
                strItem1 = "00" & strItem1
            ElseIf Len(strItem1) = 3 Then
                strItem1 = "0" & strItem1
            Else
                strItem1 = strItem1
            End If

            ' A non-numeric address throws here, outside the Try, so the exception reaches the
            ' caller.
            strAdd = ConvertDecimalToHexadecimal(CInt(strAdd)) 'Pyrometer address
            If Len(strAdd) = 1 Then
                strAdd = "0" & strAdd
            End If

            strData = strAdd & "WD120001" & strItem1   '“0C"+”WD”+”12”+”00”+”01”+”xxxx”

            str1 = HexString(strData)
            strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
            strcmd = Chr(2) & strData & Chr(3) & strchksum & Chr(0)

            Try

                ComPort.DiscardInBuffer()
                ComPort.DiscardOutBuffer()

                ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)

                ' After the write the routine waits 500 ms for "Others" models and 7 s for the
                ' rest before a single ReadLine. Thread.Sleep blocks the calling thread for the
                ' full time.
                If Model = "Others" Then
                    System.Threading.Thread.Sleep(500)
                Else
                    System.Threading.Thread.Sleep(7000)
                End If

                ErrorCode = 0
                strPart1 = ""
                strPart1 = ComPort.ReadLine()


                If CheckAcknowledgement(strPart1) = True Then
                    ModeNo = strMode
                    Flag_SwitchMode = True
                Else
                    ' SwithStatus is only ever cleared here. This routine never sets it True.
                    SwithStatus = False
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                    Flag_SwitchMode = False
                End If

                ComPort.DiscardInBuffer()
                ComPort.DiscardOutBuffer()

            Catch ex As UnauthorizedAccessException
                ExcaptionCd = 1

            Catch ex As InvalidOperationException
                ExcaptionCd = 2

            Catch ex As TimeoutException
                ExcaptionCd = 3
            Catch ex As IOException
                ExcaptionCd = 3
            End Try

        Else
            ExcaptionCd = 2
            Flag_SwitchMode = False
        End If
    End Sub

    '# ##################################################################################################################################################
    ' Write Segment Code 21 - Set DAC Value
    '# ##################################################################################################################################################

    Public Sub WriteSegment21_SetDAC_Value(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String, ByVal frmName As Form)

        '1) Set DAC value (Sending)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 57H - Function Code
        '        * 44H - Segment Code
        '        * 0002H - Segment number [Slave address(02H), Function code(52H), Segment code(44H) from total string length]
        '        * XXH - Check sum (Total string length from 02H to 02H)
        '        * ETX     - 03H
        'Example:[02 57 44 0001XXXXH 03XX] 00H

        '2) Set DAC value  (Acknowledged)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 77H - Function Code
        '        * 44H - Segment Code
        '        * 00H - Code
        '        * XXH - Check sum (Total String Length from 02H to 02H)
        '        * ETX     - 03H
        'Example: [02 77 44 00 XX 03] 00H


        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd)) 'Pyrometer address
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        ' The caller's strData is inserted verbatim, so it must already be the four hex digits of
        ' the value, because nothing here pads or converts it. The parameter is then overwritten
        ' by the whole data string.
        strData = strAdd & "WD150001" & strData '“0C"+”WD”+”15”+”00”+”01”+”XXXX”


        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) & strData & Chr(3) & strchksum & Chr(0)

        ' ExcaptionCd is reset here, so only a handler below can set it.
        ExcaptionCd = 0
        ErrorCode = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)


            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()

            Else

                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckAcknowledgement(strPart1) = True Then
                ' Select_DAcValue receives the whole data string, including the address and the
                ' "WD150001" prefix, not just the value.
                Select_DAcValue = strData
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
        Catch ex As IOException
            ExcaptionCd = 3
        End Try

    End Sub
    '# ##################################################################################################################################################
    ' Write Segment Code 22 - Set Bulb Intensity
    '# ##################################################################################################################################################

    Public Sub WriteSegment22_Bulb_Intensity(ByVal strAdd As String, ByVal ComPort As SerialPort, ByVal strData As String, ByVal frmName As Form)

        '1) Set DAC value (Sending)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 57H - Function Code
        '        * 44H - Segment Code
        '        * 0002H - Segment number [Slave address(02H), Function code(52H), Segment code(44H) from total string length]
        '        * XXH - Check sum (Total string length from 02H to 02H)
        '        * ETX     - 03H
        'Example:[02 57 44 0001XXXXH 03XX] 00H

        '2) Set DAC value  (Acknowledged)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 77H - Function Code
        '        * 44H - Segment Code
        '        * 00H - Code
        '        * XXH - Check sum (Total String Length from 02H to 02H)
        '        * ETX     - 03H
        'Example: [02 77 44 00 XX 03] 00H


        strItem1 = Hex(strData)
        ' Hex(strData) has already converted the numeric string, e.g. "200" to "C8", which is
        ' padded here to "00C8". A non-numeric value throws before the Try.
        If Len(strItem1) = 1 Then
            strItem1 = "000" & strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" & strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" & strItem1
        Else
            strItem1 = strItem1
        End If

        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd)) 'Pyrometer address
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If
        strData = strAdd & "WD160001" & strItem1 '“0C"+”WD”+”16”+”00”+”01”+”XXXX”


        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) & strData & Chr(3) & strchksum & Chr(0)

        ' As in the DAC writer, ExcaptionCd is reset here.
        ExcaptionCd = 0
        ErrorCode = 0
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)


            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()

            Else

                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If
            If CheckAcknowledgement(strPart1) = True Then
                ' This stores into the same Select_DAcValue as the DAC writer, again as the full
                ' data string.
                Select_DAcValue = strData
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
        Catch ex As IOException
            ExcaptionCd = 3
        End Try

    End Sub

    '# ##################################################################################################################################################
    '# Convert string length less than 10 to formula length
    '# ##################################################################################################################################################
    Public Sub CheckDataLength_SensorModel(ByVal strData As String)
        Dim DataLength As Integer
        Dim i As Integer
        Dim TotalAppened As Integer = 10

        DataLength = Len(strData)

        newModel = strData

        ' Pads to 10 characters with Chr(20), the control character with decimal code 20. A string
        ' of 10 or more characters is left as it is, and an empty one becomes ten pad characters.
        For i = 1 To (TotalAppened - DataLength)
            newModel = newModel & Chr(20)
        Next

    End Sub
    '# ##################################################################################################################################################
    '# Convert string length less than 6 to formula length
    '# ##################################################################################################################################################
    Public Sub CheckDataLength(ByVal strData As String)
        Dim DataLength As Integer
        DataLength = Len(strData)
        ' Left-pads with zeros to six characters, e.g. "1E240" becomes "01E240". An empty string,
        ' or one longer than six, leaves newSr unchanged from its previous value.
        If DataLength = 1 Then
            newSr = "00000" & strData
        ElseIf DataLength = 2 Then
            newSr = "0000" & strData
        ElseIf DataLength = 3 Then
            newSr = "000" & strData
        ElseIf DataLength = 4 Then
            newSr = "00" & strData
        ElseIf DataLength = 5 Then
            newSr = "0" & strData
        ElseIf DataLength = 6 Then
            newSr = strData
        End If

    End Sub
    '# ##################################################################################################################################################
    ' Routine for Write Segment code To the slave
    '# ##################################################################################################################################################

    Public Sub WriteSegment20_SensorSerialNo(ByVal strAdd As String, ByVal ModelNo As String, ByVal ComPort As SerialPort, ByVal frmName As Form)
        ExcaptionCd = 0

        '1) Update Parameter (Sending)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 52H - Function Code
        '        * 44H - Segment Code
        '        * 0001H - Segment number [Slave address(02H), Function code(52H), Segment code(44H) from total string length]
        '        * XXH - Check sum (Total string length from 02H to 02H)
        '        * ETX     - 03H
        '[02 52 44 0001XXH 03XX] 00H

        '2) Update Parameter (Acknowledged)
        '        * STX        - 02H
        '        * 02H - Slave device address
        '        * 72H - Function Code
        '        * 44H - Segment Code
        '        * 00H - Code
        '        * XXH - Check sum (Total String Length from 02H to 00H)
        '        * ETX     - 03H
        '[02 72 44 00XXH 03XX] 00H
        'Example: [02 52 44 00023703] 00H
        Dim str1, strPart1 As String
        Dim strPart2 As String = ""

        strPart1 = ""
        str1 = ""
        strPart2 = ""

        strAdd = ConvertDecimalToHexadecimal(CDbl(strAdd)) 'Pyrometer address
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' ModelNo is read as a decimal number and sent as six hex digits: 123456 gives "1E240",
        ' which becomes "01E240". A value above &HFFFFFF (16777215) needs more digits, so newSr
        ' keeps whatever an earlier call left in it.
        CheckDataLength(Hex(ModelNo))

        strData = strAdd & "WD140001" & newSr   '“0C"+”WD”+”14”+”00”+”01”+serial no.

        ii = HexString(strData)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) & strData & Chr(3) & strchksum & Chr(0)

        strPart1 = ""
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)

            If Model = "Others" Then
                System.Threading.Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()

            Else

                System.Threading.Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckAcknowledgement(strPart1) = True Then
                ' The address is compared in padded hex form, so PyroAdd1 and PyroAdd2 must be
                ' stored the same way. An address matching neither records nothing.
                Select Case strAdd

                    Case PyroAdd1
                        strSModelNumber_Dev1 = ModelNo

                    Case PyroAdd2
                        strSModelNumber_Dev2 = ModelNo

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
    '# ##################################################################################################################################################
    ' Fill Response Time
    '# ##################################################################################################################################################
    Public Sub FillResponseTime(ByVal cmbbox As ComboBox)

        cmbbox.Items.Clear()
        ' The two lists differ in length and values, so the same SelectedIndex means a different
        ' time per model: index 0 is 20 ms for "Others" and 250 ms otherwise.
        If Model = "Others" Then
            With cmbbox
                .Items.Add("20 mSec")
                .Items.Add("50 mSec")
                .Items.Add("100 mSec")
                .Items.Add("200 mSec")
                .Items.Add("300 mSec")
                .Items.Add("500 mSec")
                .Items.Add("1 Sec.")
                .Items.Add("2 Sec.")
                .Items.Add("3 Sec.")
                .Items.Add("4 Sec.")
                .Items.Add("5 Sec.")
                .Items.Add("10 Sec.")
            End With
        Else
            With cmbbox
                .Items.Add("250 mSec")
                .Items.Add("500 mSec")
                .Items.Add("1 Sec.")
                .Items.Add("2 Sec.")
                .Items.Add("5 Sec.")
                .Items.Add("10 Sec.")

            End With
        End If

    End Sub


    '# ##################################################################################################################################################
    ' Scan Device Address Using Baud Rate
    '# ##################################################################################################################################################
    Public Sub ScanDeviceAddress_UsingBaudRate_old(ByVal strBaud As Integer, ByVal startpos As Integer, ByVal ComPort As SerialPort)

        ' GlobalLineAddress is cleared first, so it stays empty when no valid reply arrives. A
        ' timeout clears DeviceConnected without setting ExcaptionCd.
        GlobalLineAddress = ""
        ' A startpos above 255 gives three hex digits, which are kept as they are.
        iPos = Hex(startpos)
        If Len(iPos) = 1 Then
            iPos = "0" & iPos
        End If

        Dim strdata As String
        Dim str As String
        Dim strchksum As String
        Dim strcmd As String
        strdata = iPos & "RD020001" '  "xx"RD"+"02"+"00"+"01"
        str = HexString(strdata)
        strchksum = Mid(Hex(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) & strdata & Chr(3) & strchksum & Chr(0)
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()


            ComPort.Write(strcmd.ToCharArray, 0, strcmd.Length)

            System.Threading.Thread.Sleep(20)

            Dim str1 As String = ComPort.ReadLine()

            If IsDBNull(str1) Then
                Exit Sub
            End If

            'STX (02h) + device address (“xxh”) + function code (52H) + segment code(42H) + segment no.+ETX(3H) +checksum(1Byte) + NULL character (00H)

            Dim result As Integer = StrComp(str1, strcmd, CompareMethod.Text)
            If result = 0 Then
                DeviceConnected = False
            ElseIf CheckRecdString(str1) Then
                ' Four characters starting at position 6 of the reply are taken as the line
                ' address.
                GlobalLineAddress = Mid(str1, 6, 4)

                If IsNumeric(GlobalLineAddress) Then
                    If GlobalLineAddress >= 10 Then
                        GlobalLineAddress = "0" & ConvertHexadecimalToDecimal(GlobalLineAddress)
                    End If
                Else
                    GlobalLineAddress = ConvertHexadecimalToDecimal(GlobalLineAddress)
                End If

                ' Whatever path was taken above, Val reduces the address to a number, and the next
                ' step pads it to two characters, e.g. 5 becomes "05".
                If IsNumeric(GlobalLineAddress) Then
                    GlobalLineAddress = Val(GlobalLineAddress)
                Else
                    GlobalLineAddress = Val(ConvertHexadecimalToDecimal(GlobalLineAddress))
                End If

                If Len(GlobalLineAddress) = 1 Then
                    GlobalLineAddress = "0" & GlobalLineAddress
                End If
                DeviceConnected = True
            Else
                DeviceConnected = False
            End If

        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1

        Catch ex As InvalidOperationException
            ExcaptionCd = 2

        Catch ex As TimeoutException
            DeviceConnected = False
        End Try

    End Sub

End Module
