' A stand-in for the pyrometer: reads request frames (STX ... ETX checksum, then NUL) from the device
' side of a pseudo-terminal, answers them from a Pyrometer's state and prints each request and reply.
' Usage: mono PyroSim.exe <device-side-pty-path> <datafile>
' A data file with several "address" lines holds several devices on the same line (bus).
Module Program

    ' Control characters shown by name in the log; others as <hex code>.
    Private ReadOnly Names As New Dictionary(Of Integer, String) From {{0, "NUL"}, {2, "STX"}, {3, "ETX"}, {6, "ACK"}, {20, "DC4"}, {21, "NAK"}}

    Sub Main(args As String())
        Dim devices As New List(Of Pyrometer)
        Dim sections As New List(Of List(Of String))
        For Each text As String In File.ReadAllLines(args(1))
            If sections.Count = 0 OrElse text.StartsWith("address") Then sections.Add(New List(Of String))
            sections(sections.Count - 1).Add(text)
        Next
        For Each section As List(Of String) In sections
            If section.Exists(Function(text) text.StartsWith("address")) Then devices.Add(New Pyrometer(section))
        Next
        Using line As New FileStream(args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            Print("ready: address " & String.Join(", ", devices.Select(Function(device) device.Address)) & " on " & args(0))
            Dim frame As String = ""
            Dim buffer(255) As Byte
            Do
                Dim count As Integer = line.Read(buffer, 0, buffer.Length)
                If count = 0 Then Exit Do
                For i As Integer = 0 To count - 1
                    ' Anything before STX (such as the NUL that ends the last frame) is dropped.
                    If frame <> "" OrElse buffer(i) = 2 Then frame &= ChrW(buffer(i))
                    Dim etx As Integer = frame.IndexOf(ChrW(3))
                    If etx > 0 AndAlso frame.Length = etx + 3 Then
                        Print("request: " & Visible(frame))
                        Dim reply As String = ""
                        For Each device As Pyrometer In devices
                            reply &= device.Answer(frame)
                        Next
                        If reply = "" Then
                            Print("reply:   none (no such address)")
                        Else
                            Dim bytes(reply.Length - 1) As Byte
                            For k As Integer = 0 To reply.Length - 1
                                bytes(k) = CByte(AscW(reply(k)))
                            Next
                            line.Write(bytes, 0, bytes.Length)
                            line.Flush()
                            Print("reply:   " & Visible(reply))
                        End If
                        frame = ""
                    End If
                Next
            Loop
        End Using
    End Sub

    Private Sub Print(text As String)
        Console.WriteLine(text)
        Console.Out.Flush()
    End Sub

    ''' <summary>Shows control characters by name, e.g. Chr(2) as &lt;STX&gt;.</summary>
    Private Function Visible(text As String) As String
        Dim result As String = ""
        For Each c As Char In text
            If Names.ContainsKey(AscW(c)) Then
                result &= "<" & Names(AscW(c)) & ">"
            ElseIf AscW(c) < 32 Then
                result &= "<" & Hex(AscW(c)) & ">"
            Else
                result &= c
            End If
        Next
        Return result
    End Function

End Module
