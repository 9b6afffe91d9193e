' A stand-in for the pyrometer: its state (item values by segment, loaded from a data file) and
' the answer to each request frame, framed and checked by the rules of the programs' protocol
' modules (HexString, CheckSum, CheckMeterReceivedData, CheckAcknowledgement).
Public Class Pyrometer

    ' The segments the programs read or write; a frame for any other segment gets error code 2.
    Private Shared ReadOnly Segments As String() = {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "0A", "0B", "0C",
        "0D", "0E", "0F", "10", "11", "12", "13", "14", "15", "16", "18", "1C", "1D", "1E", "1F", "FE"}
    ' Values by segment and item (e.g. "0E00"): decimal numbers, text in 0E, the hex text in 07,
    ' decimal fractions in 09, 0A and 0B.
    Private ReadOnly Items As New Dictionary(Of String, String)

    ''' <summary>Reads lines "address N" or "SS II value" (segment and item in hex); # starts a comment.</summary>
    Public Sub New(lines As IEnumerable(Of String))
        For Each line As String In lines
            Dim parts As String() = line.Split("#"c)(0).Trim().Split(New Char() {" "c}, 3, StringSplitOptions.RemoveEmptyEntries)
            If parts.Length = 2 AndAlso parts(0) = "address" Then
                Items("0200") = parts(1)
            ElseIf parts.Length = 3 Then
                Items(Key(parts(0).ToUpper(), Convert.ToInt32(parts(1), 16))) = parts(2).Trim()
            End If
        Next
    End Sub

    ''' <summary>The address it answers to: segment 02 item 0, so an address write changes it.</summary>
    Public ReadOnly Property Address As Integer
        Get
            Return CInt(Items("0200"))
        End Get
    End Property

    ''' <summary>
    ''' The reply to one frame: read items, ACK a write, an error reply (NAK, address, code) for a bad
    ''' checksum (1), an unknown command or segment (2) or data that cannot be read (3), or nothing
    ''' for another address.
    ''' </summary>
    Public Function Answer(frame As String) As String
        Dim etx As Integer = frame.IndexOf(ChrW(3))
        Dim body As String = frame.Substring(1, etx - 1)
        Dim addressText As String = Mid(body, 1, 2)
        Dim requested As Integer
        If Not Integer.TryParse(addressText, NumberStyles.HexNumber, CultureInfo.InvariantCulture, requested) OrElse requested <> Address Then Return ""
        If Checksum(body) <> frame.Substring(etx + 1, 2) Then Return Failure(addressText, 1)
        Dim command As String = Mid(body, 3, 2)
        Dim segment As String = Mid(body, 5, 2)
        If (command <> "RD" AndAlso command <> "WD") OrElse Array.IndexOf(Segments, segment) < 0 Then Return Failure(addressText, 2)
        Try
            Dim first As Integer = Convert.ToInt32(Mid(body, 7, 2), 16)
            Dim count As Integer = Convert.ToInt32(Mid(body, 9, 2), 16)
            If command = "RD" Then
                Dim reply As String = addressText & "RD"
                For item As Integer = first To first + count - 1
                    reply &= Format(segment, If(Items.ContainsKey(Key(segment, item)), Items(Key(segment, item)), "0"))
                Next
                Return ChrW(2) & reply & ChrW(3) & Checksum(reply) & ChrW(0)
            End If
            ' Write data: everything after the count, split evenly over the items.
            Dim data As String = Mid(body, 11)
            Dim width As Integer = data.Length \ count
            For i As Integer = 0 To count - 1
                Items(Key(segment, first + i)) = Parse(segment, data.Substring(i * width, width))
            Next
            Return ChrW(6) & ChrW(0)
        Catch ex As Exception
            Return Failure(addressText, 3)
        End Try
    End Function

    ''' <summary>The programs' rule: character codes of the trimmed text plus 3, hex digits 2 and 3.</summary>
    Public Shared Function Checksum(text As String) As String
        Dim sum As Integer = 3
        For Each c As Char In Trim(text)
            sum += AscW(c)
        Next
        Return Mid(Hex(sum), 2, 2)
    End Function

    Private Shared Function Failure(addressText As String, code As Integer) As String
        Return ChrW(21) & addressText & code & ChrW(0)
    End Function

    ' Segment 00 items 2 and 3 (emissivity, slope) are the values of segment 04 items 0 and 1.
    Private Shared Function Key(segment As String, item As Integer) As String
        If segment = "00" AndAlso (item = 2 OrElse item = 3) Then Return "04" & (item - 2).ToString("X2")
        Return segment & item.ToString("X2")
    End Function

    ''' <summary>One item as the programs parse it: widths 10 (0E text, Chr(20) padded), 12 (07), 8, 6 (14) or 4 hex digits.</summary>
    Private Shared Function Format(segment As String, value As String) As String
        Select Case segment
            Case "0E"
                Return Left(value.PadRight(10, ChrW(20)), 10)
            Case "07"
                Return value.PadLeft(12, "0"c)
            Case "09", "0A", "0B"
                ' IEEE single, least significant byte first, as SwapString and ConvertHexToSingle read it.
                Dim result As String = ""
                For Each b As Byte In BitConverter.GetBytes(Single.Parse(value, CultureInfo.InvariantCulture))
                    result &= b.ToString("X2")
                Next
                Return result
        End Select
        Dim width As Integer = If(segment = "14", 6, If(segment = "08" OrElse segment = "11", 8, 4))
        Return Right(New String("0"c, width) & Hex(CLng(value)), width)
    End Function

    ''' <summary>One written item back into a stored value (the inverse of Format).</summary>
    Private Shared Function Parse(segment As String, text As String) As String
        Select Case segment
            Case "0E", "07"
                Return text
            Case "09", "0A", "0B"
                Dim bytes(3) As Byte
                For i As Integer = 0 To 3
                    bytes(i) = Convert.ToByte(text.Substring(i * 2, 2), 16)
                Next
                Return BitConverter.ToSingle(bytes, 0).ToString("R", CultureInfo.InvariantCulture)
        End Select
        Return Convert.ToInt64(text, 16).ToString()
    End Function

End Class
