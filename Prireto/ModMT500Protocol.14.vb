Partial Module ModMT500Protocol
    ''' <summary>
    ''' Picks five evenly spaced time labels and StopTime from the log lines for a graph as wide as
    ''' pb.
    ''' </summary>
    Sub SetLabelsAtGrid(ByVal ArrayDataCollection As ArrayList, ByVal pb As System.Windows.Forms.PictureBox)
        ' Cleared first because the chain below only fills a label that is still empty.
        StTime1 = ""
        StTime2 = ""
        StTime3 = ""
        StTime4 = ""
        StTime5 = ""
        StopTime = ""
        ' Any failure, such as an empty list, moves on to the next statement and leaves the labels
        ' as set so far.
        On Error Resume Next
        Dim i As Integer
        Dim arraycount As Long
        ' Rounded to a whole pixel; a width of 500 gives 100 between labels.
        Dim widthBetweenLabels As Long = pb.Width / 5
        Dim timetoDisplay As Long = widthBetweenLabels
        arraycount = ArrayDataCollection.Count

        For i = 1 To 5
            If i = 1 Then
                StTime1 = AbstractComma(ArrayDataCollection.Item(0))
            Else
                If Len(StTime2) = 0 Then
                    StTime2 = AbstractComma(ArrayDataCollection(CInt((timetoDisplay) / (pb.Width / arraycount))))
                Else
                    If Len(StTime3) = 0 Then
                        StTime3 = AbstractComma(ArrayDataCollection(CInt((timetoDisplay) / (pb.Width / arraycount))))
                    Else
                        If Len(StTime4) = 0 Then
                            StTime4 = AbstractComma(ArrayDataCollection(CInt((timetoDisplay) / (pb.Width / arraycount))))
                        Else
                            If Len(StTime5) = 0 Then
                                StTime5 = AbstractComma(ArrayDataCollection(CInt((timetoDisplay) / (pb.Width / arraycount))))
                            End If
                        End If
                    End If
                End If
            End If
            If Len(StTime2) > 0 Then
                timetoDisplay = timetoDisplay + widthBetweenLabels
            End If
        Next
        StopTime = AbstractComma(ArrayDataCollection(arraycount - 1))
        ' Falls back to the line before when the last entry is Nothing.
        If ArrayDataCollection(arraycount - 1) Is Nothing Then

            StopTime = AbstractComma(ArrayDataCollection(arraycount - 2))
        End If

    End Sub

    ''' <summary>
    ''' Returns the second comma-separated field, so "x,12:00:05,y,z" gives "12:00:05", and leaves
    ''' the other fields in the module variables PartI to PartIV.
    ''' </summary>
    Public Function AbstractComma(ByVal Input As String) As Object
        On Error Resume Next
        sInputLine = Input
        PartII = ""

        FirstComma = InStr(sInputLine, ",") 'To search for position of FirstComma in text

        'To take portion of text before the 1st Comma
        PartI = Mid(sInputLine, 1, FirstComma - 1)

        Next1 = Mid(sInputLine, FirstComma + 1, Len(sInputLine) - FirstComma)

        SecondComma = InStr(Next1, ",") 'To search for position of 2nd Comma text

        'To take portion of text between 1st and 2nd Commas
        PartII = Mid(Next1, 1, SecondComma - 1)


        AbstractComma = PartII
        Next2 = Mid(Next1, SecondComma + 1, Len(Next1) - SecondComma)
        ThirdComma = InStr(Next2, ",") 'To search for position of 3rd Comma text


        PartIII = Mid(Next2, 1, ThirdComma - 1)

        ' PartIII keeps a trailing comma; PartIV is everything after the third comma.
        PartIII = PartIII + ","
        Next3 = Mid(Next2, ThirdComma + 1, Len(Next2) - ThirdComma)
        PartIV = Next3
    End Function

    ''' <summary>
    ''' Reads up to eight hex digits, most significant byte first, as an IEEE single: "3F800000"
    ''' gives 1.0. Fewer digits are padded with zero bytes on the right, so "3F80" also gives 1.0.
    ''' An odd count or more than eight digits raises the FormatException.
    ''' </summary>
    Function ConvertHexToSingle(ByVal hexVal As String) As Single
        '*************************************************
        'level 1
        'PURPOSE: Converts the specified hexidecimal string value
        'to a single decimal value.
        'PARAMETERS:
        '	hexVal
        '		hexidecimal string to convert to a decimal value
        'RETURNS:
        '	Decimal
        'NOTES:
        '	The following is an example of a hexidecimal value
        '		F2034680
        '*************************************************

        Try
            Dim startPos As Integer = 0 'starting position
            Dim index As Integer = 0 'byte array index
            Dim retVal As Single 'function return value
            ' Bytes are filled in text order and reversed before BitConverter, which reads them in
            ' the little-endian order of Windows hosts.
            Dim bytVal(3) As Byte 'Byte array

            'loop through the hexidecimal string
            For startPos = 0 To hexVal.Length - 1 Step 2

                'set the value of the byte in the array
                bytVal(index) = Byte.Parse(hexVal(startPos).ToString & hexVal(startPos + 1).ToString, System.Globalization.NumberStyles.HexNumber)

                'increment the array index
                index += 1
            Next startPos

            'reverse the byte order in the array
            Array.Reverse(bytVal)

            'get the atomic single value
            retVal = BitConverter.ToSingle(bytVal, 0)

            'return the single value
            Return retVal

        Catch ex As Exception
            Throw New FormatException("The supplied hex value is either empty or " +
                "in an incorrect format.  Use the following format: 00000000", ex)
        End Try
    End Function

    ''' <summary>
    ''' Inverse of ConvertHexToSingle: 1.0 gives "3F800000", high byte first, in uppercase.
    ''' </summary>
    Public Function ConvertSingleToHex(ByVal SngValue As Single) As String
        '*************************************************
        'level 1
        'PURPOSE: Converts the single value passed in to a
        'hexidecimal string.
        'PARAMETERS:
        '	SngValue
        '		Single value to convert to hexidecimal string
        'RETURNS:
        'String
        '*************************************************
        Dim strHex As String = ""
        Dim bytes() As Byte 'byte array
        'get the Byte array for the passed in single value
        bytes = BitConverter.GetBytes(SngValue)
        'loop through the byte array from the greatest
        'index value to the lowest
        For byteIndex As Integer = bytes.GetUpperBound(0) To 0 Step -1
            ' Hex drops leading zeros, so a byte below 16 gets a "0" to keep two digits per byte.
            If Hex(bytes(byteIndex)).Length = 1 Then strHex &= "0"
            'append the two-digit hex value to the current string
            strHex &= Hex(bytes(byteIndex))
        Next
        'return the hex value
        Return strHex
    End Function
    Public Sub convertCelsiustoFahrenheitTemperature_formulla()
    End Sub
End Module
