' Sends write commands over a serial port that set alarm limits and a selectable parameter on
' addressed pyrometer devices, and records each value the device accepts. Every public Sub takes
' the same path: encode the value as a zero-padded four-digit hex field, turn the decimal address
' into two hex digits, frame the body as STX + body + ETX + checksum + NUL, write it, read one
' reply line and pass it to CheckAcknowledgement. Results go only into module-level state:
' strPart1 holds the raw reply, ErrorCode a code taken from a rejected reply, and ExcaptionCd a
' code for port exceptions. The checksum is read from the shared totstrvalue right after HexString
' is called on the body. Because every call discards both port buffers and reuses these shared
' fields, calls on one port must not overlap.
Imports System.Threading

Imports System.Security.Permissions

Imports System.Security.Cryptography
Imports System.Data.OleDb


Imports System.IO.Ports

Partial Module ModMT500Protocol

#Region "Public Variables"


#End Region
#Region "Pyrometer Parameters WriteSegment:1 Alarm Levels"

    ''' <summary>
    ''' Sends two limits in one frame, max first and then min, and stores both for the matching
    ''' device only when the reply is acknowledged.
    ''' </summary>
    Public Sub WriteSegment1_TA(ByVal strAdd As String, ByVal TA_max As String, ByVal TA_min As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim X1, X2, X4 As String
        Dim num, num2 As Integer
        ' Both inputs must convert with CInt, or an InvalidCastException escapes, since the Try
        ' below does not cover this part. Each value is offset by 273 before hex encoding; for
        ' example, 1000 becomes 1273, which is hex 4F9 and is padded to 04F9.
        num = CInt(TA_max) + 273
        num2 = CInt(TA_min) + 273
        X1 = Hex(num)
        X2 = Hex(num2)
        ' Left-pads to four hex digits so each value fills a fixed-width field; a value above FFFF
        ' keeps all its digits and widens the frame.
        If Len(X1) = 1 Then
            X1 = "000" & X1
        ElseIf Len(X1) = 2 Then
            X1 = "00" & X1
        ElseIf Len(X1) = 3 Then
            X1 = "0" & X1
        Else
            X1 = X1
        End If
        If Len(X2) = 1 Then
            X2 = "000" & X2
        ElseIf Len(X2) = 2 Then
            X2 = "00" & X2
        ElseIf Len(X2) = 3 Then
            X2 = "0" & X2
        Else
            X2 = X2
        End If

        ' The original decimal text is kept so it can be matched against PyroAdd1 and PyroAdd2
        ' after strAdd is overwritten by its hex form.
        OldAddress = strAdd
        ' Hex converts the numeric address text, so "12" gives "C", which the padding below turns
        ' into "0C".
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If
        ' The body is the two-digit address, the fixed command text for this setting, then the
        ' padded values; this command carries two four-digit values, while the other methods send
        ' one.
        strData = strAdd + "WD010202" + X1 + X2
        Dim hexval As String = HexString(strData)
        Dim newhexval As String
        ' The checksum is the shared totstrvalue plus 3, matching the value of the ETX byte added
        ' after the body, and keeps the second and third hex digits. For example, a total of 0x4A0
        ' gives 0x4A3, hex "4A3", which is sent as "A3".
        newhexval = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        Dim sendData As String = Chr(&H2) + strData + Chr(&H3) + newhexval
        Dim SDataChar As Char()
        SDataChar = CType(sendData, Char())
        ' The Char array is joined back into a string with a trailing NUL, so the written length
        ' is the framed text plus one.
        Dim Data As String = SDataChar + Chr(0)

        ' Status fields are reset before the exchange, so a caller reading them afterwards sees
        ' only this call's outcome.
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try
            ' Stale bytes are cleared in both directions so that ReadLine returns the reply to
            ' this frame and not an earlier one.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(CType(Data, Char()), 0, Data.Length)
            ' Only this method waits 200 ms before reading; the other writers call ReadLine
            ' straight away and rely on the port's read timeout.
            Thread.Sleep(200)
            strPart1 = ComPort.ReadLine()
            Dim Strtemp As Boolean
            ' A stored value changes only on acknowledgement; an address that matches neither
            ' device leaves every stored value unchanged.
            Strtemp = CheckAcknowledgement(strPart1)
            If Strtemp = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        TA_Max_Dev1 = TA_max
                        TA_Min_Dev1 = TA_min
                    Case PyroAdd2
                        TA_Max_Dev2 = TA_max
                        TA_Min_Dev2 = TA_min
                End Select
            Else
                Try
                    ' The last character of the reply is taken as the error code. An empty reply
                    ' makes Mid start at 0 and raise ArgumentException, and a character that
                    ' cannot be converted raises InvalidCastException; both are swallowed, leaving
                    ' ErrorCode at 0.
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch InvalidCastExcep As InvalidCastException

                Catch ArgExcept As ArgumentException

                End Try
            End If
            ' Buffers are cleared again only on the normal path; when an exception is caught
            ' below, whatever is left in them stays until the next call.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch E As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch E As InvalidOperationException
            ExcaptionCd = 2
        Catch E As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Sends a single limit and, on acknowledgement, stores it in the minimum field of the matching
    ''' device.
    ''' </summary>
    Public Sub WriteSegment1_TBr(ByVal strAdd As String, ByVal TBr As String, ByVal ComPort As System.IO.Ports.SerialPort)
        Dim X1 As String
        Dim num As Integer
        ' This uses the same 273 offset and four-digit padding as the two-limit method; for
        ' example, 600 becomes 873, which is hex 369 and is sent as 0369.
        num = CInt(TBr) + 273
        X1 = Hex(num)
        ErrorCode = 0
        ExcaptionCd = 0
        If Len(X1) = 1 Then
            X1 = "000" & X1
        ElseIf Len(X1) = 2 Then
            X1 = "00" & X1
        ElseIf Len(X1) = 3 Then
            X1 = "0" & X1
        Else
            X1 = X1
        End If

        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If
        strData = strAdd + "WD010401" + X1
        Dim hexval As String = HexString(strData)
        Dim newhexval As String
        newhexval = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        Dim sendData As String = Chr(&H2) + strData + Chr(&H3) + newhexval
        Dim SDataChar As Char()
        SDataChar = CType(sendData, Char())
        Dim Data As String = SDataChar + Chr(0)
        strPart1 = ""
        ExcaptionCd = 0
        ErrorCode = 0
        Try
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(CType(Data, Char()), 0, Data.Length)
            strPart1 = ComPort.ReadLine()

            Dim Strtemp As Boolean
            Strtemp = CheckAcknowledgement(strPart1)
            If Strtemp = True Then
                ' Only PyroAdd1 and PyroAdd2 are matched here, so an acknowledged write to any
                ' other address is not recorded.
                Select Case OldAddress
                    Case PyroAdd1
                        TBr_Min_Dev1 = TBr
                    Case PyroAdd2
                        TBr_Min_Dev2 = TBr
                End Select
            Else
                Try
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch InvalidCastExcep As InvalidCastException

                Catch ArgExcept As ArgumentException

                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch E As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch E As InvalidOperationException
            ExcaptionCd = 2
        Catch E As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Maps the combo box selection to one of twelve fixed values and sends it; x3 keeps the
    ''' decimal text that is stored once the device acknowledges.
    ''' </summary>
    Public Sub WriteSegment1_Tau(ByVal strAdd As String, ByVal cmb As System.Windows.Forms.ComboBox, ByVal ComPort As System.IO.Ports.SerialPort)

        Dim X1, X4 As String

        Dim x3 As String
        X1 = ""
        x3 = ""
        ' Index n picks the nth entry of 1, 3, 5, 10, 30, 50, 100, 300, 500, 1000, 3000, 5000. For
        ' example, index 9 gives 1000, hex 3E8, sent as 03E8. An index outside 0 to 11, such as -1
        ' with nothing selected, leaves both strings empty.
        If cmb.SelectedIndex = 0 Then
            X1 = Hex(1)
            x3 = 1
        ElseIf cmb.SelectedIndex = 1 Then
            X1 = Hex(3)
            x3 = 3
        ElseIf cmb.SelectedIndex = 2 Then
            X1 = Hex(5)
            x3 = 5
        ElseIf cmb.SelectedIndex = 3 Then
            X1 = Hex(10)
            x3 = 10
        ElseIf cmb.SelectedIndex = 4 Then
            X1 = Hex(30)
            x3 = 30
        ElseIf cmb.SelectedIndex = 5 Then
            X1 = Hex(50)
            x3 = 50
        ElseIf cmb.SelectedIndex = 6 Then
            X1 = Hex(100)
            x3 = 100
        ElseIf cmb.SelectedIndex = 7 Then
            X1 = Hex(300)
            x3 = 300
        ElseIf cmb.SelectedIndex = 8 Then
            X1 = Hex(500)
            x3 = 500
        ElseIf cmb.SelectedIndex = 9 Then
            X1 = Hex(1000)
            x3 = 1000
        ElseIf cmb.SelectedIndex = 10 Then
            X1 = Hex(3000)
            x3 = 3000

        ElseIf cmb.SelectedIndex = 11 Then
            X1 = Hex(5000)
            x3 = 5000
        End If

        ' An empty X1 from an unmatched index has length 0 and passes through unchanged, so the
        ' frame is sent with no value field.
        If Len(X1) = 1 Then
            X1 = "000" & X1
        ElseIf Len(X1) = 2 Then
            X1 = "00" & X1
        ElseIf Len(X1) = 3 Then
            X1 = "0" & X1
        Else
            X1 = X1
        End If


        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If
        strData = strAdd + "WD010501" + X1
        Dim hexval As String = HexString(strData)
        Dim newhexval As String
        newhexval = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        Dim sendData As String = Chr(&H2) + strData + Chr(&H3) + newhexval
        Dim SDataChar As Char()
        SDataChar = CType(sendData, Char())
        Dim Data As String = SDataChar + Chr(0)
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(CType(Data, Char()), 0, Data.Length)
            strPart1 = ComPort.ReadLine()
            Dim Strtemp As Boolean
            Strtemp = CheckAcknowledgement(strPart1)
            If Strtemp = True Then
                ' The decimal text is stored, not the hex field, so the stored values read as
                ' plain numbers such as "1000".
                Select Case OldAddress
                    Case PyroAdd1
                        Tau_Dev1 = x3
                    Case PyroAdd2
                        Tau_Dev2 = x3
                End Select
            Else
                Try
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch InvalidCastExcep As InvalidCastException

                Catch ArgExcept As ArgumentException

                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch E As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch E As InvalidOperationException
            ExcaptionCd = 2
        Catch E As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same command text and storage as the twelve-entry method but offers a shorter list,
    ''' which starts at 10.
    ''' </summary>
    Public Sub WriteSegment1_Tau_twocolor(ByVal strAdd As String, ByVal cmb As System.Windows.Forms.ComboBox, ByVal ComPort As System.IO.Ports.SerialPort)

        Dim X1 As String

        Dim x3 As String

        X1 = ""
        x3 = ""

        ' Index 0 to 8 maps to 10, 30, 50, 100, 300, 500, 1000, 3000, 5000; for example, index 0
        ' gives hex A, sent as 000A.
        If cmb.SelectedIndex = 0 Then
            X1 = Hex(10)
            x3 = 10
        ElseIf cmb.SelectedIndex = 1 Then
            X1 = Hex(30)
            x3 = 30

        ElseIf cmb.SelectedIndex = 2 Then
            X1 = Hex(50)
            x3 = 50
        ElseIf cmb.SelectedIndex = 3 Then
            X1 = Hex(100)
            x3 = 100
        ElseIf cmb.SelectedIndex = 4 Then
            X1 = Hex(300)
            x3 = 300
        ElseIf cmb.SelectedIndex = 5 Then
            X1 = Hex(500)
            x3 = 500
        ElseIf cmb.SelectedIndex = 6 Then
            X1 = Hex(1000)
            x3 = 1000
        ElseIf cmb.SelectedIndex = 7 Then
            X1 = Hex(3000)
            x3 = 3000
        ElseIf cmb.SelectedIndex = 8 Then
            X1 = Hex(5000)
            x3 = 5000

        End If
        If Len(X1) = 1 Then
            X1 = "000" & X1
        ElseIf Len(X1) = 2 Then
            X1 = "00" & X1
        ElseIf Len(X1) = 3 Then
            X1 = "0" & X1
        Else
            X1 = X1
        End If


        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If
        ' The command text is the same as in the other two selection methods, so all three write
        ' the same device setting and differ only in the values they allow.
        strData = strAdd + "WD010501" + X1
        Dim hexval As String = HexString(strData)
        Dim newhexval As String
        newhexval = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        Dim sendData As String = Chr(&H2) + strData + Chr(&H3) + newhexval
        Dim SDataChar As Char()
        SDataChar = CType(sendData, Char())
        Dim Data As String = SDataChar + Chr(0)
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(CType(Data, Char()), 0, Data.Length)
            strPart1 = ComPort.ReadLine()
            Dim Strtemp As Boolean
            Strtemp = CheckAcknowledgement(strPart1)
            If Strtemp = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        Tau_Dev1 = x3
                    Case PyroAdd2
                        Tau_Dev2 = x3

                End Select
            Else
                Try
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch InvalidCastExcep As InvalidCastException

                Catch ArgExcept As ArgumentException

                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch E As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch E As InvalidOperationException
            ExcaptionCd = 2
        Catch E As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

    ''' <summary>
    ''' This variant has the shortest list, which starts at 30, and it is the only one in this
    ''' module that also records a third device.
    ''' </summary>
    Public Sub WriteSegment1_Tau_Thermopile(ByVal strAdd As String, ByVal cmb As System.Windows.Forms.ComboBox, ByVal ComPort As System.IO.Ports.SerialPort)

        Dim X1, X4 As String

        Dim x3 As String

        X1 = ""
        x3 = ""

        ' Index 0 to 7 maps to 30, 50, 100, 300, 500, 1000, 3000, 5000; for example, index 3 gives
        ' 300, hex 12C, sent as 012C.
        If cmb.SelectedIndex = 0 Then
            X1 = Hex(30)
            x3 = 30
        ElseIf cmb.SelectedIndex = 1 Then
            X1 = Hex(50)
            x3 = 50

        ElseIf cmb.SelectedIndex = 2 Then
            X1 = Hex(100)
            x3 = 100
        ElseIf cmb.SelectedIndex = 3 Then
            X1 = Hex(300)
            x3 = 300
        ElseIf cmb.SelectedIndex = 4 Then
            X1 = Hex(500)
            x3 = 500
        ElseIf cmb.SelectedIndex = 5 Then
            X1 = Hex(1000)
            x3 = 1000
        ElseIf cmb.SelectedIndex = 6 Then
            X1 = Hex(3000)
            x3 = 3000
        ElseIf cmb.SelectedIndex = 7 Then
            X1 = Hex(5000)
            x3 = 5000


        End If
        If Len(X1) = 1 Then
            X1 = "000" & X1
        ElseIf Len(X1) = 2 Then
            X1 = "00" & X1
        ElseIf Len(X1) = 3 Then
            X1 = "0" & X1
        Else
            X1 = X1
        End If


        OldAddress = strAdd
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" + strAdd
        End If
        strData = strAdd + "WD010501" + X1
        Dim hexval As String = HexString(strData)
        Dim newhexval As String
        newhexval = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
        Dim sendData As String = Chr(&H2) + strData + Chr(&H3) + newhexval
        Dim SDataChar As Char()
        SDataChar = CType(sendData, Char())
        Dim Data As String = SDataChar + Chr(0)
        ErrorCode = 0
        ExcaptionCd = 0
        strPart1 = ""
        Try

            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(CType(Data, Char()), 0, Data.Length)
            strPart1 = ComPort.ReadLine()
            Dim Strtemp As Boolean
            Strtemp = CheckAcknowledgement(strPart1)
            If Strtemp = True Then
                ' PyroAdd3 is matched as well, so Tau_Dev3 is updated here; the other selection
                ' methods only ever update the first two devices.
                Select Case OldAddress
                    Case PyroAdd1
                        Tau_Dev1 = x3
                    Case PyroAdd2
                        Tau_Dev2 = x3
                    Case PyroAdd3
                        Tau_Dev3 = x3
                End Select
            Else
                Try
                    ErrorCode = Mid(strPart1, Len(strPart1), 1)
                Catch InvalidCastExcep As InvalidCastException

                Catch ArgExcept As ArgumentException

                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch E As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch E As InvalidOperationException
            ExcaptionCd = 2
        Catch E As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

#End Region

End Module
