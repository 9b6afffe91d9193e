' Builds single write frames for a serial-attached device, one routine per register in segments 6
' and 7, and records the data a routine sent in a module-level variable once the device
' acknowledges it. Each routine turns the address into a hex prefix, joins it with a fixed command
' text and the caller's data, wraps the result between STX and ETX with a two-character checksum
' and a trailing NUL, and writes it after clearing both port buffers. The single reply line is
' judged by CheckAcknowledgement; on refusal its last character goes into ErrorCode, and caught
' port exceptions set ExcaptionCd to 1, 2 or 3. Most routines work through state shared across
' ModMT500Protocol, such as totstrvalue, strchksum, strcmd and strPart1, so two calls running at
' once on different threads would overwrite each other's frame and reply.
Option Strict Off
Option Explicit On
Imports System
Imports System.IO.Ports    'For Serial Port related Functions
Imports System.Threading   'for thread .sleep 


Partial Module ModMT500Protocol

#Region " WRITE SEGMENT 6 "

    '----------------------------------------------------------------------------------------------------------
    ' Purpose       : Write WD060001 XXXX          XXXX - Select SignalNo     XX - 6 
    ' Parameters    : String positions as Inputs and Form names for Operations 
    ' Return        : No Return value 
    ' Scope         : Public
    '----------------------------------------------------------------------------------------------------------

    Public Sub WriteSegment6_SelectSignalNo(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)

        ' The address arrives as decimal text and goes into the frame as hex; any exception from
        ' this conversion is raised before the Try block and so reaches the caller rather than
        ' ExcaptionCd.
        strAdd = ConvertDecimalToHexadecimal(strAdd)

        ' Pads only a one-character result, so "A" becomes "0A". A result of three or more
        ' characters is left as it is and makes the frame longer.
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' With address "0A" and data "1234" the frame text is "0AWD0600011234". strData is reused
        ' to hold the whole text, so the value stored on acknowledgement includes the address and
        ' command as well as the data.
        strData = strAdd & "WD060001" & strData

        ' The checksum below is read from the module-level totstrvalue right after HexString has
        ' been given this frame text, so the call must stay ahead of the checksum line; its return
        ' value kept in ii is not read again in this routine.
        ii = HexString(strData)

        ' Hex$ of the sum plus 3 (3 is the code of the ETX byte placed after the data) gives a hex
        ' string, and Mid$ keeps its 2nd and 3rd characters. For a sum of 420, 423 is "1A7", so
        ' the checksum is "A7". A sum under 0x100 gives a single character, and one of 0x1000 or
        ' more gives the middle digits.
        strchksum = Mid$(Hex$(totstrvalue + 3), 2, 2)
        ' Chr(2) and Chr(3) are the ASCII STX and ETX markers, and the checksum follows ETX
        ' outside the summed text.
        strcmd = Chr(2) + strData + Chr(3) + strchksum
        strcmd = strcmd + Chr(0)
        strPart1 = ""
        ErrorCode = 0

        Try

            ' Clearing both buffers before writing means an unread earlier reply cannot be taken
            ' as the answer to this command.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd)

            ' Both branches wait 20 ms and then block in ReadLine until the port's NewLine arrives
            ' or its ReadTimeout expires, which lands in the TimeoutException handler.
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            ' The stored value is updated only on an acknowledged write, so it keeps the last
            ' value the device accepted.
            If CheckAcknowledgement(strPart1) = True Then
                Select_SignalNo = strData
            Else
                ' Only the final character of a refusal reply is kept as the error code; strPart1
                ' still holds the full reply for the caller.
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If

            ' Clearing again after the reply drops any bytes that arrived after the line that was
            ' read.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

        Catch ex As UnauthorizedAccessException
            ' This routine does not reset ExcaptionCd at the start, so it keeps whatever value an
            ' earlier call left unless one of these handlers sets it. InvalidOperationException is
            ' what SerialPort raises when the port is not open.
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    '----------------------------------------------------------------------------------------------------------
    ' Purpose       : Write WD060101 XXXX          XXXX - Set DAC Value         XX - 6 
    ' Parameters    : String positions as Inputs and Form names for Operations 
    ' Return        : No Return value 
    ' Scope         : Public
    '----------------------------------------------------------------------------------------------------------

    Public Sub WriteSegment6_SetDAC_Value(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)

        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' Sends the same command text as WriteSegment6_SetGainLevel; the two routines differ only
        ' in which module-level variable takes the frame text on acknowledgement.
        strData = strAdd & "WD060101" & strData

        ii = HexString(strData)

        strchksum = Mid$(Hex$(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum
        strcmd = strcmd + Chr(0)

        ErrorCode = 0
        strPart1 = ""

        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd)
           
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            ' On acknowledgement Select_DAcValue is set here, and
            ' WriteSegment6_SetDAC_changeInst_Bulb also updates it.
            If CheckAcknowledgement(strPart1) = True Then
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
        Catch ex As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    '----------------------------------------------------------------------------------------------------------
    ' Purpose       : Write WD060101 XXXX          XXXX - Set Gain level         XX - 6 
    ' Parameters    : String positions as Inputs and Form names for Operations 
    ' Return        : No Return value 
    ' Scope         : Public
    '----------------------------------------------------------------------------------------------------------

    Public Sub WriteSegment6_SetGainLevel(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)

        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' Same frame as WriteSegment6_SetDAC_Value, but an acknowledgement updates Set_GainLevel
        ' instead of Select_DAcValue.
        strData = strAdd & "WD060101" & strData

        ii = HexString(strData)

        strchksum = Mid$(Hex$(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum
        strcmd = strcmd + Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd)
           
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If


            If CheckAcknowledgement(strPart1) = True Then
                Set_GainLevel = strData
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If

           
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    '----------------------------------------------------------------------------------------------------------
    ' Purpose       : Write WD060201 XX            XX - Select Delay Flag     XX - 6 
    ' Parameters    : String positions as Inputs and Form names for Operations 
    ' Return        : No Return value 
    ' Scope         : Public
    '----------------------------------------------------------------------------------------------------------

    Public Sub WriteSegment6_SelectDelayFlag(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)

        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' The header documents this register as a two-character value, but the data is appended
        ' without any length check, so the caller decides its width.
        strData = strAdd & "WD060201" & strData

        ii = HexString(strData)

        strchksum = Mid$(Hex$(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum
        strcmd = strcmd + Chr(0)
        strPart1 = ""

        ErrorCode = 0
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd)
           
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckAcknowledgement(strPart1) = True Then
                Select_DelayFlag = strData
            Else
                ' ErrorCode was cleared before the Try, so after the call a zero there together
                ' with an unchanged ExcaptionCd means the device accepted the write.
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If
           
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    '----------------------------------------------------------------------------------------------------------
    ' Purpose       : Write WDFE0001 XXXX          XXXX - Set DAC Value         XX - 6 
    ' Parameters    : String positions as Inputs and Form names for Operations 
    ' Return        : No Return value 
    ' Scope         : Public
    '----------------------------------------------------------------------------------------------------------

    Public Sub WriteSegment6_SetDAC_changeInst_Bulb(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)

        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' The command text here is WDFE0001 rather than a segment 6 code, while an acknowledgement
        ' still updates Select_DAcValue like WriteSegment6_SetDAC_Value.
        strData = strAdd & "WDFE0001" & strData

        ii = HexString(strData)

        strchksum = Mid$(Hex$(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum
        strcmd = strcmd + Chr(0)
        strPart1 = ""

        ErrorCode = 0
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd)
           
            ' This is the only routine in the file whose branches wait different times: 100 ms
            ' when Model is "Others" and 500 ms otherwise, before the blocking ReadLine.
            If Model = "Others" Then
                Thread.Sleep(100)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(500)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckAcknowledgement(strPart1) = True Then
                ' Select_DAcValue ends up holding whichever of the two DAC frames was acknowledged
                ' last, with its address and command text included.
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
        Catch ex As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

#End Region

#Region " WRITE SEGMENT 7 "

    '----------------------------------------------------------------------------------------------------------
    ' Purpose       : Write WD0700010003 XXXX      XXXX - Gain Factor Value 1     XX - 7 
    ' Parameters    : String positions as Inputs and Form names for Operations 
    ' Return        : No Return value 
    ' Scope         : Public
    '----------------------------------------------------------------------------------------------------------

    Public Sub WriteSegment7_Gain1(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)

        ' The segment 7 routines clear ExcaptionCd first, so a nonzero value after the call comes
        ' from this call's own handlers.
        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' Segment 7 command texts are twelve characters long, so with address "0A" and data "00FF"
        ' the frame text is "0AWD070001000300FF".
        strData = strAdd & "WD0700010003" & strData

        ii = HexString(strData)

        strchksum = Mid$(Hex$(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum
        strcmd = strcmd + Chr(0)
        strPart1 = ""

        ErrorCode = 0
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd)
           
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckAcknowledgement(strPart1) = True Then
                ' Each gain routine stores into its own strGainFactor_Value variable, numbered 1
                ' to 5.
                strGainFactor_Value1 = strData
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If
           
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    '----------------------------------------------------------------------------------------------------------
    ' Purpose       : Write WD0701010002 XXXX      XXXX - Gain Factor Value 2     XX - 7 
    ' Parameters    : String positions as Inputs and Form names for Operations 
    ' Return        : No Return value 
    ' Scope         : Public
    '----------------------------------------------------------------------------------------------------------

    Public Sub WriteSegment7_Gain2(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' The command text differs from WriteSegment7_Gain1 in the 4th to 6th hex characters after
        ' WD.
        strData = strAdd & "WD0701010002" & strData

        ' The local str takes the HexString result here, so the shared ii is left untouched by
        ' this routine.
        Dim str As String
        str = HexString(strData)

        strchksum = Mid$(Hex$(totstrvalue + 3), 2, 2)

        ' This local strcmd hides the module-level one, so after this call the shared strcmd still
        ' holds the frame from the previous write.
        Dim strcmd As String
        strcmd = Chr(2) + strData + Chr(3) + strchksum
        strcmd = strcmd + Chr(0)

        ' Likewise this local strPart1 hides the shared reply variable, so code reading strPart1
        ' after this call sees the previous routine's reply, not this one's.
        Dim strPart1 As String
        strPart1 = ""
        ErrorCode = 0
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd)
           
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If


            If CheckAcknowledgement(strPart1) = True Then
                ' As in the other routines, a refused reply leaves strGainFactor_Value2 unchanged.
                strGainFactor_Value2 = strData
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If
            
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    '----------------------------------------------------------------------------------------------------------
    ' Purpose       : Write WD0702010001 XXXX      XXXX - Gain Factor Value 3     XX - 7 
    ' Parameters    : String positions as Inputs and Form names for Operations 
    ' Return        : No Return value 
    ' Scope         : Public
    '----------------------------------------------------------------------------------------------------------

    Public Sub WriteSegment7_Gain3(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' The fourth and sixth of the gain command texts end in 0001 and 0000, so a caller picking
        ' a routine by gain number must use the routine name, not a pattern in these texts.
        strData = strAdd & "WD0702010001" & strData

        ii = HexString(strData)

        strchksum = Mid$(Hex$(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum
        strcmd = strcmd + Chr(0)
        strPart1 = ""
      
        ErrorCode = 0
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd)
           
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If


            If CheckAcknowledgement(strPart1) = True Then
                strGainFactor_Value3 = strData
            Else
                ' If ReadLine returns an empty line, Len is 0 and Mid cannot start at position 0,
                ' so that exception is not one of the three handled below.
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If

            
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    '----------------------------------------------------------------------------------------------------------
    ' Purpose       : Write WD0703010000 XXXX      XXXX - Gain Factor Value 4     XX - 7 
    ' Parameters    : String positions as Inputs and Form names for Operations 
    ' Return        : No Return value 
    ' Scope         : Public
    '----------------------------------------------------------------------------------------------------------

    Public Sub WriteSegment7_Gain4(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' Gain4 and Gain5 differ only in the 04-versus-03 field after WD07 and in which variable
        ' takes the value.
        strData = strAdd & "WD0703010000" & strData

        ii = HexString(strData)

        strchksum = Mid$(Hex$(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum
        strcmd = strcmd + Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd)
           
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            If CheckAcknowledgement(strPart1) = True Then
                strGainFactor_Value4 = strData
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If
          
            ' Any exception other than the three caught types, raised between the write and this
            ' line, skips the clearing of the buffers and reaches the caller.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As System.TimeoutException
            ExcaptionCd = 3
        End Try

    End Sub

    '----------------------------------------------------------------------------------------------------------
    ' Purpose       : Write WD0704010000 XXXX      XXXX - Gain Factor Value 5     XX - 7 
    ' Parameters    : String positions as Inputs and Form names for Operations 
    ' Return        : No Return value 
    ' Scope         : Public
    '----------------------------------------------------------------------------------------------------------

    Public Sub WriteSegment7_Gain5(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, ByVal strData As String, ByVal frmName As Form)

        ExcaptionCd = 0
        strAdd = ConvertDecimalToHexadecimal(strAdd)

        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' Built the same way as the other gain frames; with address "0A" and data "0010" the text
        ' is "0AWD07040100000010".
        strData = strAdd & "WD0704010000" & strData

        ii = HexString(strData)

        strchksum = Mid$(Hex$(totstrvalue + 3), 2, 2)
        strcmd = Chr(2) + strData + Chr(3) + strchksum
        strcmd = strcmd + Chr(0)
        strPart1 = ""
        ErrorCode = 0
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()

            ComPort.Write(strcmd)
           
            If Model = "Others" Then
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            Else
                Thread.Sleep(20)
                strPart1 = ComPort.ReadLine()
            End If

            ' Success is decided only by CheckAcknowledgement on the one line read, so a reply
            ' split across lines is judged by its first line alone.
            If CheckAcknowledgement(strPart1) = True Then
                strGainFactor_Value5 = strData
            Else
                ErrorCode = Mid(strPart1, Len(strPart1), 1)
            End If

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As System.TimeoutException
            ' A timeout while waiting for the reply sets 3 here and leaves ErrorCode at 0, so
            ' callers must check ExcaptionCd as well as ErrorCode.
            ExcaptionCd = 3
        End Try


    End Sub

#End Region

End Module
