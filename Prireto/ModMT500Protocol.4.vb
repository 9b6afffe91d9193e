' Polls the two devices at addresses PyroAdd1 and PyroAdd2 over a serial port, one register block
' per call, and stores the decoded values in the module fields ending in Dev1 or Dev2. Each
' Read_Segment sub follows the same path. It turns the decimal address into a hex request frame,
' writes it, reads one reply line, and hands the reply to CheckMeterReceivedData. If the reply
' passes, it slices four-character fields at fixed positions into the matching device's fields.
' strData, strPart1, OldAddress, ErrorCode and ExcaptionCd are module-level and overwritten on
' every call, so a caller must read the outcome codes before the next poll.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Threading
Imports VB = Microsoft.VisualBasic
Partial Module ModMT500Protocol

    ''' <summary>
    ''' Reads the block that holds the measured temperature, status, emissivity and slope, the two
    ''' bright fields and the internal temperature.
    ''' </summary>
    Public Sub Read_Segment0(ByVal strAdd As String, ByVal ComPort As IO.Ports.SerialPort)
        Dim tempString As String = ""
        Dim tmp_TempPyI As String = ""
        ' Only the polled device's internal temperature is cleared before a read, so after a failed
        ' poll it is empty while the other fields keep their old values.
        If strAdd = PyroAdd1 Then
            PyroIntTemp_Dev1 = ""
        ElseIf strAdd = PyroAdd2 Then
            PyroIntTemp_Dev2 = ""
        End If
        ' The decimal address is saved before strAdd is overwritten with its hex form, because the
        ' Select Case below matches the reply against the decimal PyroAdd1 and PyroAdd2.
        OldAddress = strAdd
        ExcaptionCd = 0
        ' The address is padded to two hex digits. For example, "10" becomes "A" and then "0A". A
        ' value of 256 or more gives three digits, which are left unpadded.
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "RD000007"

        Dim str1 As String = HexString(strData)
        ' The frame's trailing characters are the second and third hex digits of totstrvalue plus
        ' 3, read as it stands after HexString(strData). For example, 1000 + 3 = 3EB gives "EB". A
        ' sum below 256 has only two hex digits, so only one character remains.
        Dim tmp As String = Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        ' The frame is STX, the address and command, ETX, the two trailing characters, and a null.
        Dim strmessage As String = Chr(2) & strData & Chr(3) & tmp & vbNullChar
        ErrorCode = 0
        '-- Transmite la pregunta y almacena los datos con la respuesta.
        strPart1 = ""
        Try
            ComPort.DiscardInBuffer() 'limpiamos la entrada del puerto
            ComPort.Write(strmessage.ToCharArray, 0, strmessage.Length) 'enviamos el mensaje de peticion
            Thread.Sleep(50)
            ' ReadLine blocks until a newline arrives or the port's read timeout expires. A
            ' timeout lands in the TimeoutException handler.
            strPart1 = ComPort.ReadLine() ' almacenamos los datos recibidos
            If CheckMeterReceivedData(strPart1) Then
                ' Replies from an address that matches neither device are checked but stored
                ' nowhere.
                Select Case OldAddress
                    Case PyroAdd1
                        strStatusCd = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4)))
                        ' A nonzero status field at position 10 still updates emissivity and slope
                        ' for device 1. Device 2 below skips every field in that case.
                        If strStatusCd > 0 Then
                            Emiss_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4))) / 1000
                            EmissSlope_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4))) / 1000
                        Else
                            tempString = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                            ' The temperature field is taken as kelvin and stored as kelvin minus
                            ' 273, but only when it is positive. A zero reading keeps the previous
                            ' temperature.
                            If Val(tempString) > 0 Then PyroTemp_Dev1 = CDbl(tempString) - 273
                            ' Emissivity and slope are scaled by 1/1000. For example, a field
                            ' worth 950 is stored as 0.95.
                            Emiss_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4))) / 1000
                            EmissSlope_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4))) / 1000

                            FBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4))
                            SBght_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4))
                            PyroIntTemp_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                        End If

                    Case PyroAdd2
                        strStatusCd = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4)))
                        If strStatusCd > 0 Then
                            '--Si hay error no leemos ningun dato.
                        Else
                            tempString = ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))
                            If Val(tempString) > 0 Then PyroTemp_Dev2 = CDbl(tempString) - 273
                            Emiss_Dev2 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4))) / 1000
                            EmissSlope_Dev2 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4))) / 1000

                            FBght_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4))
                            SBght_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4))
                            PyroIntTemp_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                        End If

                End Select
            Else
                Try
                    ' On a rejected reply, the last character is taken as a digit error code. A
                    ' non-digit raises InvalidCastException. An empty reply makes Mid's start 0
                    ' and raises ArgumentException. Both are swallowed, and ErrorCode stays 0.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex As InvalidCastException
                Catch ex As ArgumentException
                End Try
            End If
            ' Both buffers are emptied after each exchange, so bytes left after the line read are
            ' not taken as the next reply.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ' ExcaptionCd records the failure type: 1 for denied port access, 2 for an invalid
            ' operation such as a closed port, and 3 for a timeout or I/O error.
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        Catch ex As IO.IOException
            ExcaptionCd = 3
        End Try
    End Sub
    ''' <summary>
    ''' Reads the limit block. Fields at positions 6 to 22 are temperatures shifted down by 273, Tau
    ''' and Sigma are kept as converted, and the allowed difference is scaled by 1/10.
    ''' </summary>
    Public Sub Read_Segment1(ByVal strAdd As String, ByVal ComPort As IO.Ports.SerialPort)
        Dim tempString As String = ""
        strPart1 = "" : strPart2 = "" : strPart3 = ""

        OldAddress = strAdd
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "RD010008"
        Dim str1 As String = HexString(strData)
        Dim tmp As String = Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        Dim strmessage As String = Chr(2) & strData & Chr(3) & tmp & vbNullChar

        strPart1 = "" : ErrorCode = 0 : ExcaptionCd = 0
        Try
            ComPort.DiscardInBuffer() 'limpiamos la entrada del puerto
            ComPort.Write(strmessage.ToCharArray, 0, strmessage.Length) 'enviamos el mensaje de peticion
            Thread.Sleep(20)
            strPart1 = ComPort.ReadLine() ' almacenamos los datos recibidos
            If CheckMeterReceivedData(strPart1) Then
                Select Case OldAddress
                    Case PyroAdd1
                        T_Max_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))) - 273
                        T_Min_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))) - 273
                        TA_Max_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4))) - 273
                        TA_Min_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4))) - 273
                        TBr_Min_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4))) - 273
                        Tau_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4))
                        Sigma_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                        ' For example, a field worth 25 gives an allowed difference of 2.5.
                        AllowedDiff_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 34, 4))) / 10

                    Case PyroAdd2
                        T_Max_Dev2 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 6, 4))) - 273
                        T_Min_Dev2 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 10, 4))) - 273
                        TA_Max_Dev2 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4))) - 273
                        TA_Min_Dev2 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4))) - 273
                        TBr_Min_Dev2 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4))) - 273
                        Tau_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 26, 4))
                        Sigma_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 30, 4))
                        AllowedDiff_Dev2 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 34, 4))) / 10
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex As InvalidCastException
                Catch ex As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ' Unlike the other two reads, this sub has no IOException handler, so such an error
            ' reaches the caller with ExcaptionCd still 0.
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3 'No hay respuesta.
        End Try
    End Sub

    ''' <summary>
    ''' Reads the settings block for units, moving average, black-body value and colour flag. The
    ''' field at position 6 is not read.
    ''' </summary>
    Public Sub Read_Segment2(ByVal strAdd As String, ByVal ComPort As IO.Ports.SerialPort)
        Dim tempString As String = ""
        strPart1 = "" : strPart2 = "" : strPart3 = ""

        OldAddress = strAdd
        strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
        If Len(strAdd) = 1 Then strAdd = "0" & strAdd
        strData = strAdd & "RD020005"
        Dim str1 As String = HexString(strData)
        Dim tmp As String = Mid(Hex(CInt(CDbl(totstrvalue) + 3)), 2, 2)
        Dim strmessage As String = Chr(2) & strData & Chr(3) & tmp & vbNullChar

        strPart1 = "" : ExcaptionCd = 0 : ErrorCode = 0
        Try
            ComPort.DiscardInBuffer() 'limpiamos la entrada del puerto
            ComPort.Write(strmessage.ToCharArray, 0, strmessage.Length) 'enviamos el mensaje de peticion
            Thread.Sleep(20)
            strPart1 = ComPort.ReadLine() ' almacenamos los datos recibidos
            If CheckMeterReceivedData(strPart1) Then
                Select Case OldAddress
                    Case PyroAdd1
                        ' The units field is kept as its raw four characters, and only when it is
                        ' "0000" or "0001". Any other value leaves the previous setting untouched.
                        If Mid(strPart1, 10, 4) = "0000" Then Celsius_Dev1 = "0000" Else If Mid(strPart1, 10, 4) = "0001" Then Celsius_Dev1 = "0001"
                        MovAvg_Dev1 = ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4))
                        ' For example, a field worth 12 stores 1.2.
                        BBodyDet_Dev1 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4))) / 10
                        ' The colour flag is updated only when the converted field is "0" or "1".
                        ' Other values keep the old flag.
                        If ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) = "0" Then ColourFlag_Dev1 = CStr(0) _
Else If ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) = "1" Then ColourFlag_Dev1 = CStr(1)

                    Case PyroAdd2
                        If Mid(strPart1, 10, 4) = "0000" Then Celsius_Dev2 = "0000" Else If Mid(strPart1, 10, 4) = "0001" Then Celsius_Dev2 = "0001"
                        MovAvg_Dev2 = ConvertHexadecimalToDecimal(Mid(strPart1, 14, 4))
                        BBodyDet_Dev2 = CDbl(ConvertHexadecimalToDecimal(Mid(strPart1, 18, 4))) / 10
                        If ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) = "0" Then ColourFlag_Dev2 = CStr(0) _
Else If ConvertHexadecimalToDecimal(Mid(strPart1, 22, 4)) = "1" Then ColourFlag_Dev2 = CStr(1)
                End Select
            Else
                Try
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))
                Catch ex As InvalidCastException
                Catch ex As ArgumentException
                End Try
            End If
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex As UnauthorizedAccessException
            ExcaptionCd = 1
        Catch ex As InvalidOperationException
            ExcaptionCd = 2
        Catch ex As TimeoutException
            ExcaptionCd = 3
        Catch ex As IO.IOException
            ExcaptionCd = 3
        End Try
    End Sub
End Module
