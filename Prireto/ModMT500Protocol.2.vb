' Logs pyrometer readings and calibration data to text files, and scans a serial bus for a device
' address that answers. The data writers share module-level streams. WriteDataToFile_OneDevice,
' _TwoDevice and _ThreeDevice open or create the file named by Module1.FileName into fs and fw.
' WriteDataToFile and WriteCalibrationDataToFile reuse fs and fw, so one of those writers must
' have run first. The calibration-string, error and temperature writers use fw_Data, fw_ErrLog and
' fw_Temperature, which must already be open. ScanDeviceAddress stores the first valid reply in
' PyroAdd1 or PyroAdd2, and WriteDataToFile uses those fields to choose its line layout.
Imports System.Threading
Imports System.IO.Ports
Imports System.IO
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports System.Data.Common
Imports System.Exception
Partial Module ModMT500Protocol




    ''' <summary>
    ''' Appends one timestamped line for one or two devices. It wraps the existing fs in a new
    ''' StreamWriter rather than opening the file, so fs must already be open. Under On Error Resume
    ''' Next any failure, such as fs being Nothing, skips to the next statement instead of raising.
    ''' </summary>
    Public Sub WriteDataToFile()
        On Error Resume Next
        If Len(Module1.FileName) > 0 Then
            fw = New StreamWriter(fs)
            ' Seeking to the end makes the write an append even if the stream position had been
            ' moved.
            fw.BaseStream.Seek(0, SeekOrigin.End)

            ' This block and the ones below left-pad a value with zeros to four characters, e.g.
            ' "75" becomes "0075". Empty values and values of four or more characters, including
            ' the text "Outr1", are left unchanged. The padded text is written back to the shared
            ' field.
            If Len(TA_Min_Dev1) = 3 Then
                TA_Min_Dev1 = "0" & TA_Min_Dev1
            ElseIf Len(TA_Min_Dev1) = 2 Then
                TA_Min_Dev1 = "00" & TA_Min_Dev1
            ElseIf Len(TA_Min_Dev1) = 1 Then
                TA_Min_Dev1 = "000" & TA_Min_Dev1
            End If

            If Len(TA_Min_Dev2) = 3 Then
                TA_Min_Dev2 = "0" & TA_Min_Dev2
            ElseIf Len(TA_Min_Dev2) = 2 Then
                TA_Min_Dev2 = "00" & TA_Min_Dev2
            ElseIf Len(TA_Min_Dev2) = 1 Then
                TA_Min_Dev2 = "000" & TA_Min_Dev2
            End If

            If Len(PyroIntTemp_Dev1) > 0 Then
                If Len(PyroIntTemp_Dev1) = 3 Then
                    PyroIntTemp_Dev1 = "0" & PyroIntTemp_Dev1
                ElseIf Len(PyroIntTemp_Dev1) = 2 Then
                    PyroIntTemp_Dev1 = "00" & PyroIntTemp_Dev1
                ElseIf Len(PyroIntTemp_Dev1) = 1 Then
                    PyroIntTemp_Dev1 = "000" & PyroIntTemp_Dev1
                End If
            End If

            If Len(PyroIntTemp_Dev2) > 0 Then
                If Len(PyroIntTemp_Dev2) = 3 Then
                    PyroIntTemp_Dev2 = "0" & PyroIntTemp_Dev2
                ElseIf Len(PyroIntTemp_Dev2) = 2 Then
                    PyroIntTemp_Dev2 = "00" & PyroIntTemp_Dev2
                ElseIf Len(PyroIntTemp_Dev2) = 1 Then
                    PyroIntTemp_Dev2 = "000" & PyroIntTemp_Dev2
                End If
            End If

            If Len(FBght_Dev1) = 3 Then
                FBght_Dev1 = "0" & FBght_Dev1
            ElseIf Len(FBght_Dev1) = 2 Then
                FBght_Dev1 = "00" & FBght_Dev1
            ElseIf Len(FBght_Dev1) = 1 Then
                FBght_Dev1 = "000" & FBght_Dev1
            End If

            If Len(FBght_Dev2) = 3 Then
                FBght_Dev2 = "0" & FBght_Dev2
            ElseIf Len(FBght_Dev2) = 2 Then
                FBght_Dev2 = "00" & FBght_Dev2
            ElseIf Len(FBght_Dev2) = 1 Then
                FBght_Dev2 = "000" & FBght_Dev2
            End If

            If Len(PyroTemp_Dev1) = 3 Then
                PyroTemp_Dev1 = "0" & PyroTemp_Dev1
            ElseIf Len(PyroTemp_Dev1) = 2 Then
                PyroTemp_Dev1 = "00" & PyroTemp_Dev1
            ElseIf Len(PyroTemp_Dev1) = 1 Then
                PyroTemp_Dev1 = "000" & PyroTemp_Dev1
            End If


            If Len(PyroTemp_Dev2) = 3 Then
                PyroTemp_Dev2 = "0" & PyroTemp_Dev2
            ElseIf Len(PyroTemp_Dev2) = 2 Then
                PyroTemp_Dev2 = "00" & PyroTemp_Dev2
            ElseIf Len(PyroTemp_Dev2) = 1 Then
                PyroTemp_Dev2 = "000" & PyroTemp_Dev2
            End If

            ' The address fields decide the layout. With both set, the line is tab-separated date,
            ' time and two values. With only the first, it is comma-separated with a °C suffix.
            ' With only the second, it is tab-separated with one value.
            If Len(PyroAdd1) > 0 And Len(PyroAdd2) > 0 Then
                '<01/RD11340A
                If Val(PyroTemp_Dev1) > 0 And Val(PyroTemp_Dev2) > 0 Then
                    ' Reached only when both temperatures convert to a positive number with Val;
                    ' "Outr1" converts to 0 and never lands here.
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & vbTab & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & vbTab & PyroTemp_Dev1 & vbTab & PyroTemp_Dev2)
                    fw.Flush()

                ElseIf PyroTemp_Dev1 = "Outr1" And Val(PyroTemp_Dev2) > 0 Then
                    ' A device reporting "Outr1" has its TA_Min value written in place of its
                    ' temperature; the mirrored case and the both-"Outr1" case follow. A reading
                    ' that is zero or non-numeric but not "Outr1" matches no branch, so nothing is
                    ' written.
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & vbTab & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & vbTab & TA_Min_Dev1 & vbTab & PyroTemp_Dev2)
                    fw.Flush()

                ElseIf Val(PyroTemp_Dev1) > 0 And PyroTemp_Dev2 = "Outr1" Then
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & vbTab & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & vbTab & PyroTemp_Dev1 & vbTab & TA_Min_Dev2)
                    fw.Flush()

                ElseIf PyroTemp_Dev1 = "Outr1" And PyroTemp_Dev2 = "Outr1" Then
                    '<01/RD12410A
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & vbTab & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & vbTab & TA_Min_Dev1 & vbTab & TA_Min_Dev2)
                    fw.Flush()
                End If

            ElseIf Len(PyroAdd1) > 0 Then
                '<01/RD11340A
                If PyroTemp_Dev1 = "Outr1" Then
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & "," & TA_Min_Dev1 & "°C")
                    fw.Flush()
                Else
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & "," & PyroTemp_Dev1 & "°C")
                    fw.Flush()
                End If
            ElseIf Len(PyroAdd2) > 0 Then
                '<02/12340A
                If PyroTemp_Dev2 = "Outr1" Then
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & vbTab & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & vbTab & TA_Min_Dev2)
                    fw.Flush()
                Else
                    fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & vbTab & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & vbTab & PyroTemp_Dev2)
                    fw.Flush()
                End If
            End If


        End If
    End Sub
    ''' <summary>
    ''' Opens the file named by Module1.FileName, creating it if absent, into the shared fs and fw.
    ''' It then appends device 1's date, time, temperature and emissivity as comma-separated fields.
    ''' The stream stays in fs and fw afterward, which is what WriteDataToFile and
    ''' WriteCalibrationDataToFile rely on.
    ''' </summary>
    Public Sub WriteDataToFile_OneDevice()
        On Error Resume Next
        If Len(Module1.FileName) > 0 Then
            If File.Exists(Module1.FileName) Then
                fs = New FileStream(Module1.FileName, FileMode.Open, FileAccess.ReadWrite)
                fw = New StreamWriter(fs)
            Else
                fs = New FileStream(Module1.FileName, FileMode.Create, FileAccess.ReadWrite)
                fw = New StreamWriter(fs)
            End If

            '<01/RD11340A
            fw.BaseStream.Seek(0, SeekOrigin.End)
            ' ShortDate and LongTime follow the current culture settings, unlike the fixed
            ' dd/MM/yyyy pattern used by the other writers.
            fw.WriteLine(FormatDateTime(Now, DateFormat.ShortDate) & "," & FormatDateTime(Now, DateFormat.LongTime) & "," & PyroTemp_Dev1 & "," & Emissivity_Dev1)
            fw.Flush()

        End If
    End Sub

    ''' <summary>
    ''' Same as the one-device writer, with device 2's temperature and emissivity added as two more
    ''' columns.
    ''' </summary>
    Public Sub WriteDataToFile_TwoDevice()
        On Error Resume Next
        If Len(Module1.FileName) > 0 Then
            If File.Exists(Module1.FileName) Then
                fs = New FileStream(Module1.FileName, FileMode.Open, FileAccess.ReadWrite)
                fw = New StreamWriter(fs)
            Else
                fs = New FileStream(Module1.FileName, FileMode.Create, FileAccess.ReadWrite)
                fw = New StreamWriter(fs)
            End If

            '<01/RD11340A
            fw.BaseStream.Seek(0, SeekOrigin.End)
            fw.WriteLine(FormatDateTime(Now, DateFormat.ShortDate) & "," & FormatDateTime(Now, DateFormat.LongTime) & "," & PyroTemp_Dev1 & "," & Emissivity_Dev1 & "," & PyroTemp_Dev2 & "," & Emissivity_Dev2)
            fw.Flush()

        End If
    End Sub
    ''' <summary>
    ''' Same again, with six data columns covering devices 1 to 3.
    ''' </summary>
    Public Sub WriteDataToFile_ThreeDevice()
        On Error Resume Next
        If Len(Module1.FileName) > 0 Then
            If File.Exists(Module1.FileName) Then
                fs = New FileStream(Module1.FileName, FileMode.Open, FileAccess.ReadWrite)
                fw = New StreamWriter(fs)
            Else
                fs = New FileStream(Module1.FileName, FileMode.Create, FileAccess.ReadWrite)
                fw = New StreamWriter(fs)
            End If

            '<01/RD11340A
            fw.BaseStream.Seek(0, SeekOrigin.End)
            fw.WriteLine(FormatDateTime(Now, DateFormat.ShortDate) & "," & FormatDateTime(Now, DateFormat.LongTime) & "," & PyroTemp_Dev1 & "," & Emissivity_Dev1 & "," & PyroTemp_Dev2 & "," & Emissivity_Dev2 & "," & PyroTemp_Dev3 & "," & Emissivity_Dev3)
            fw.Flush()

        End If
    End Sub

    ''' <summary>
    ''' Normalizes a numeric string to exactly four digits after the point, by padding with zeros or
    ''' truncating. For example, "12.5" becomes "12.5000", "3.141592" becomes "3.1415" with no
    ''' rounding, and "7" becomes "7.0000". FirstComma, PartI and Next1 are module-level, so they
    ''' keep this call's values afterward.
    ''' </summary>
    Public Function InsertDecimals(ByVal input As String)

        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim str3 As String = ""
        Dim strval As Double

        ' Assigning to a Double converts the text and throws on non-numeric input. With no error
        ' handler here, the exception reaches the caller.
        strval = input
        FirstComma = InStr(input, ".")
        If FirstComma > 0 Then
            PartI = Mid(input, 1, FirstComma - 1)
            Next1 = Mid(input, FirstComma + 1, Len(input) - FirstComma)

            Select Case Len(Next1)
                Case 3
                    Next1 = Next1 & "0"
                    str1 = PartI & "." & Next1
                Case 2
                    Next1 = Next1 & "00"
                    str1 = PartI & "." & Next1
                Case 1
                    Next1 = Next1 & "000"
                    str1 = PartI & "." & Next1
                ' The expression 0 And (Next1 = "") evaluates to 0 either way, so this arm handles
                ' an empty fraction, e.g. "5." becomes "5.0000".
                Case 0 And Next1 = ""
                    Next1 = "0000"
                    str1 = PartI & "." & Next1
                Case Is > 4
                    Next1 = Mid(Next1, 1, 4)
                    str1 = PartI & "." & Next1
                Case 4
                    str1 = input

            End Select
        Else
            ' Input with no point gets four zero decimals appended.
            str1 = input & ".0000"
        End If
        Debug.Print("Before Value = " & input & " " & "After Value " & str1)

        Return str1
    End Function

    ''' <summary>
    ''' Reverses the order of the four two-character pairs in the first eight characters of the
    ''' trimmed input, e.g. "12345678" becomes "78563412". Shorter input yields empty pieces, so
    ''' "1234" becomes "3412".
    ''' </summary>
    Public Function SwapString(ByVal str As String)
        Dim str1 As String
        Dim str2 As String
        Dim str3 As String
        Dim str4 As String
        Dim i As String
        Dim j As String
        Dim k As String
        Dim l As String
        Dim m As String

        str2 = Mid(Trim(str), 1, 8)
        m = Mid(str2, 7, 1)
        i = Mid(str2, 1, 1)
        l = Mid(str2, 8, 1)
        j = Mid(str2, 2, 1)
        k = Mid(str2, 5, 1)
        str3 = Mid(str2, 3, 1)
        str4 = Mid(str2, 4, 1)
        str1 = Mid(str2, 6, 1)
        Return m + l + k + str1 + str3 + str4 + i + j
    End Function


    ''' <summary>
    ''' Appends date, time, strVout and strTamb through the shared fw, so a data writer must already
    ''' have opened it. And with a Boolean on the left acts bitwise: True (-1) And a non-zero length
    ''' stays non-zero, so the line is written only when both strings are non-empty.
    ''' </summary>
    Public Sub WriteCalibrationDataToFile()
        If (Len(strVout) > 0 = True) And Len(strTamb) Then
            fw.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & "," & strVout & "," & strTamb)
            fw.Flush()
        End If
    End Sub
    ''' <summary>
    ''' There is no error handler here or in the error and temperature writers below, so a writer
    ''' that is not open raises to the caller.
    ''' </summary>
    Public Sub WriteCalibrationStringToFile()
        fw_Data.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & "," & strCalibString)
        fw_Data.Flush()
    End Sub

    Public Sub WriteErrorDataToFile()
        fw_ErrLog.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & "," & ErrString)
        fw_ErrLog.Flush()
    End Sub
    ''' <summary>
    ''' Spins through num + 1 empty iterations on the calling thread without yielding; the elapsed
    ''' time depends on processor speed.
    ''' </summary>
    Public Sub Delay(ByVal num As Double)
        Dim i As Double
        For i = 0 To num
        Next
    End Sub

    Public Sub WriteTemperatureToFile()
        fw_Temperature.WriteLine(Format(Date.Today, "dd/MM/yyyy") & "," & FormatDateTime(TimeValue(TimeOfDay), DateFormat.LongTime) & "," & PyroTemp_Dev1)
        fw_Temperature.Flush()
    End Sub

    ''' <summary>
    ''' Probes each address from PosScanning up to 255 with an "RD020001" request and stops at the
    ''' first valid reply. It stores that address in PyroOldAdd, plus PyroAdd1 when NumberofDevice
    ''' is 1 or PyroAdd2 when it is 2. With a 500 ms wait per probe, a full scan from 0 that gets no
    ''' answer takes at least 128 seconds.
    ''' </summary>
    Public Sub ScanDeviceAddress(ByVal ComPort As SerialPort)
        Dim ConvertHexToDeci1 As String = ""
        Dim UILength As String
        Dim str As String
        Dim CRCdata As String
        Dim newstr As String
        Dim str2 As String

        For Pos As Integer = PosScanning To 255
            ConvertHexToDeci1 = ConvertDecimalToHexadecimal(Pos)
            ' Addresses need two hex characters, so a one-character result such as "A" becomes
            ' "0A", giving the request "0ARD020001".
            If Len(ConvertHexToDeci1) = 1 Then
                ConvertHexToDeci1 = "0" + ConvertHexToDeci1
            End If
            newstr = ConvertHexToDeci1 & "RD020001"
            'To calculate CRC
            CRCdata = HexString(newstr)
            ' Takes the second and third hex digits of totstrvalue + 3; e.g. 421 (hex 1A5) gives
            ' "A5". The frame sent is STX, the request, ETX, these characters and a NUL.
            UILength = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
            str = Chr(2) & newstr & Chr(3) & UILength & Chr(0)

            Try
                ' Clearing both buffers keeps a stale reply from an earlier probe from being read
                ' as this probe's answer.
                ComPort.DiscardInBuffer()
                ComPort.DiscardOutBuffer()
                'MT500 Communication
                ComPort.Write(str, 0, str.Length)
                ' Gives the device time to answer before ReadLine. ReadLine then blocks until a
                ' NewLine arrives or the port's read timeout raises TimeoutException.
                Thread.Sleep(500)
                str2 = ComPort.ReadLine()
                Debug.Print(str2)

                If IsDBNull(str2) Then

                Else
                    If CheckRecdString(str2) Then
                        ' Characters 6 to 9 of an accepted reply hold the address. It is converted
                        ' from hex where needed, then passed through Val to drop leading zeros.
                        GlobalLineAddress = Mid(str2, 6, 4)
                        If IsNumeric(GlobalLineAddress) Then
                            If CDbl(GlobalLineAddress) >= 10 Then
                                GlobalLineAddress = "0" + ConvertHexadecimalToDecimal(GlobalLineAddress)
                            End If
                        Else
                            GlobalLineAddress = ConvertHexadecimalToDecimal(GlobalLineAddress)
                        End If

                        If IsNumeric(GlobalLineAddress) Then
                            GlobalLineAddress = Val(GlobalLineAddress)
                        Else
                            GlobalLineAddress = Val(ConvertHexadecimalToDecimal(GlobalLineAddress))
                        End If

                        ' DeviceConnected stays true unless the parsed address compares equal to
                        ' "00".
                        If GlobalLineAddress = "00" Then
                            DeviceConnected = False
                        Else
                            DeviceConnected = True
                        End If

                        ' Re-pads to two characters so the stored address has the same form as the
                        ' one sent in requests.
                        If Len(GlobalLineAddress) = 1 Then
                            GlobalLineAddress = "0" + GlobalLineAddress
                        End If
                        ' For any other NumberofDevice the reply is not stored and scanning
                        ' continues.
                        If (NumberofDevice = 1) Then
                            PyroAdd1 = GlobalLineAddress
                            PyroOldAdd = GlobalLineAddress
                            Exit Sub
                        ElseIf NumberofDevice = 2 Then
                            PyroAdd2 = GlobalLineAddress
                            PyroOldAdd = GlobalLineAddress
                            Exit Sub
                        End If
                    Else
                        ' A rejected reply marks the device disconnected, and the loop moves on to
                        ' the next address.
                        DeviceConnected = False
                    End If
                End If
            Catch excp As UnauthorizedAccessException
                ' Port errors are recorded in ExcaptionCd: 1 for access denied, 2 for an invalid
                ' operation such as a closed port. Timeouts are ignored, and in every case the
                ' scan moves on to the next address.
                ExcaptionCd = 1
            Catch excp As InvalidOperationException
                ExcaptionCd = 2
            Catch excp As TimeoutException
            End Try
        Next
    End Sub


End Module
