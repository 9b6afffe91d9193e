' Reads calibration values from a meter over a serial port by sending one framed read command and
' parsing the single reply line into module-level variables. Each Sub builds the frame the same
' way: the converted device address in two-character form, an RD command text, start and end
' control characters, a checksum computed from totstrvalue right after HexString runs on the data,
' and a trailing NUL. Results, the last reply in strPart1, and the status in ErrorCode and
' ExcaptionCd are shared module state, so callers read them right after each call and calls must
' not overlap on one port. ExcaptionCd is reset to 0 on entry and set to 1, 2 or 3 by the port
' exception handlers.
Partial Module ModMT500Protocol
	
	Public Sub Read_Segment7_Gain5(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort)
		Dim StrTmp As String 
		strRecdValue = ""
		ExcaptionCd = 0
		
		'Send the read command to the device
		strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
		' A one-character converted address is left-padded with 0 so the frame always starts with
		' two address characters.
		If Len(strAdd) = 1 Then
			strAdd = "0" + strAdd
		End If
		' The text after RD is 070401 here; Gain6 to Gain9 send 070501 to 070801 and differ
		' otherwise only in the variables they fill.
		strData = strAdd & "RD07040" & "1"
		ii = HexString(strData)
		' Hex of the sum is cut to its second and third characters: a sum of 421 gives Hex 1A5 and
		' checksum A5.
		strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
		' The frame is Chr(2), data, Chr(3), checksum, Chr(0), written as characters in one Write
		' call.
		strcmd = Chr(2) + strData + Chr(3) + strchksum & Chr(0)
		Try 
			' Stale input is discarded before writing so ReadLine returns this command's reply
			' rather than an older one.
			ComPort.DiscardInBuffer()
			ComPort.Write(strcmd.ToCharArray(), 0, strcmd.Length)
			' Both branches wait 20 ms and then block in ReadLine until the port's newline arrives
			' or the read timeout raises TimeoutException, giving code 3.
			If Model = "Others" Then
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			Else
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			End If
			
			If CheckMeterReceivedData(strPart1) = True Then
				' In an accepted reply, characters 6 to 9 go to matrix_5, and the eight characters
				' from position 10 pass through SwapString and ConvertHexToSingle before being
				' stored as text in strGainFactor_Value5.
				matrix_5 = Mid(strPart1, 6, 4) 
				strGainFactor_Value5 = CStr(ConvertHexToSingle(CStr(SwapString(Mid(strPart1, 10, 8)))))
			Else
				' The last character of the reply is converted to the integer error code. If it
				' is not a digit, or the reply is empty, ErrorCode keeps its previous value.
				Try
					ErrorCode = Mid(strPart1, Len(strPart1), 1)
				Catch ex As InvalidCastException
				Catch ex As ArgumentException
				End Try
			End If
			
			' Both buffers are cleared after each exchange so leftovers do not reach the next
			' command.
			ComPort.DiscardInBuffer()
			ComPort.DiscardOutBuffer()
		Catch ex As UnauthorizedAccessException
			' 1 marks UnauthorizedAccessException, 2 InvalidOperationException such as a closed
			' port, and 3 a read timeout; any other exception leaves the Sub.
			ExcaptionCd = 1
		Catch ex As InvalidOperationException
			ExcaptionCd = 2
		Catch ex As TimeoutException
			ExcaptionCd = 3
		End Try
	End Sub
	
	Public Sub Read_Segment7_Gain6(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort)
		Dim StrTmp As String 
		strRecdValue = ""
		ExcaptionCd = 0
		
		'Send the read command to the device
		strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
		If Len(strAdd) = 1 Then
			strAdd = "0" + strAdd
		End If
		strData = strAdd & "RD07050" & "1"
		ii = HexString(strData)
		strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
		strcmd = Chr(2) + strData + Chr(3) + strchksum & Chr(0)
		Try 
			ComPort.DiscardInBuffer()
			ComPort.Write(strcmd.ToCharArray(), 0, strcmd.Length)
			If Model = "Others" Then
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			Else
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			End If
			
			If CheckMeterReceivedData(strPart1) = True Then
				' When the check fails, matrix_6 and strGainFactor_Value6 keep the values from an
				' earlier call.
				matrix_6 = Mid(strPart1, 6, 4) 
				strGainFactor_Value6 = CStr(ConvertHexToSingle(CStr(SwapString(Mid(strPart1, 10, 8)))))
			Else
				' There is no inner Try here, so an empty reply makes Mid raise ArgumentException
				' and a failing conversion raises too; neither is among the outer handlers, so the
				' exception leaves the Sub with ExcaptionCd still 0.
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
	
	Public Sub Read_Segment7_Gain7(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort)
		Dim StrTmp As String 
		strRecdValue = ""
		ExcaptionCd = 0
		
		'Send the read command to the device
		strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
		If Len(strAdd) = 1 Then
			strAdd = "0" + strAdd
		End If
		strData = strAdd & "RD07060" & "1"
		ii = HexString(strData)
		strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
		strcmd = Chr(2) + strData + Chr(3) + strchksum & Chr(0)
		Try 
			ComPort.DiscardInBuffer()
			ComPort.Write(strcmd.ToCharArray(), 0, strcmd.Length)
			If Model = "Others" Then
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			Else
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			End If
			
			If CheckMeterReceivedData(strPart1) = True Then
				' The same field positions as the other gain reads; a rejected reply leaves
				' matrix_7 and strGainFactor_Value7 unchanged.
				matrix_7 = Mid(strPart1, 6, 4) 
				strGainFactor_Value7 = CStr(ConvertHexToSingle(CStr(SwapString(Mid(strPart1, 10, 8)))))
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
	
	Public Sub Read_Segment7_Gain8(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort)
		Dim StrTmp As String 
		strRecdValue = ""
		ExcaptionCd = 0
		
		'Send the read command to the device
		strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
		If Len(strAdd) = 1 Then
			strAdd = "0" + strAdd
		End If
		strData = strAdd & "RD07070" & "1"
		ii = HexString(strData)
		strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
		strcmd = Chr(2) + strData + Chr(3) + strchksum & Chr(0)
		Try 
			ComPort.DiscardInBuffer()
			ComPort.Write(strcmd.ToCharArray(), 0, strcmd.Length)
			If Model = "Others" Then
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			Else
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			End If
			
			If CheckMeterReceivedData(strPart1) = True Then
				' Fills matrix_8 and strGainFactor_Value8 from the reply to 070801.
				matrix_8 = Mid(strPart1, 6, 4) 
				strGainFactor_Value8 = CStr(ConvertHexToSingle(CStr(SwapString(Mid(strPart1, 10, 8)))))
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
	
	Public Sub Read_Segment7_Gain9(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort)
		Dim StrTmp As String 
		strRecdValue = ""
		ExcaptionCd = 0
		
		'Send the read command to the device
		strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
		If Len(strAdd) = 1 Then
			strAdd = "0" + strAdd
		End If
		strData = strAdd & "RD07080" & "1"
		ii = HexString(strData)
		strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
		strcmd = Chr(2) + strData + Chr(3) + strchksum & Chr(0)
		Try 
			ComPort.DiscardInBuffer()
			ComPort.Write(strcmd.ToCharArray(), 0, strcmd.Length)
			If Model = "Others" Then
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			Else
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			End If
			
			If CheckMeterReceivedData(strPart1) = True Then
				' Fills matrix_9 and strGainFactor_Value9 from the reply to 070801's neighbour,
				' 070801 plus one register: 070801 becomes 080801? No: the text sent is 070801
				' with 08, filling the last of the five gain slots.
				matrix_9 = Mid(strPart1, 6, 4) 
				strGainFactor_Value9 = CStr(ConvertHexToSingle(CStr(SwapString(Mid(strPart1, 10, 8)))))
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
	
	Public Sub Read_Segment8(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, _
	ByVal frmName As System.Windows.Forms.Form)
		Dim StrTmp As String 
		strRecdValue = ""
		ExcaptionCd = 0
		
		'Send the read command to the device
		strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
		If Len(strAdd) = 1 Then
			strAdd = "0" + strAdd
		End If
		' With 03 after 0800, an accepted reply is split into three eight-character fields at
		' positions 6, 14 and 22.
		strData = strAdd & "RD0800" & "03"
		ii = HexString(strData)
		strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
		strcmd = Chr(2) + strData + Chr(3) + strchksum & Chr(0)
		Try 
			ComPort.DiscardInBuffer()
			ComPort.Write(strcmd.ToCharArray(), 0, strcmd.Length)
			If Model = "Others" Then
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			Else
				' Models other than Others wait 200 ms before reading; Others waits 20 ms.
				System.Threading.Thread.Sleep(200)
				strPart1 = ComPort.ReadLine
			End If
			
			If CheckMeterReceivedData(strPart1) = True Then
				strCalibString = ""
				' The full reply is kept in strCalibString alongside the split fields.
				strCalibString = strPart1
				strVout = Mid(strPart1, 6, 8) 
				strTamb = Mid(strPart1, 14, 8) 
				strStatusCode = Mid(strPart1, 22, 8) 
			ElseIf Len(strPart1) > 0 Then
				Try 
					ErrorCode = Mid(strPart1, Len(strPart1), 1)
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
		Catch ex As System.IO.IOException
			ExcaptionCd = 3
		Catch ex As InvalidCastException
			ExcaptionCd = 3
		End Try
	End Sub
	
	Public Sub Read_Segment8_SiInGaAs(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, _
	ByVal frmName As System.Windows.Forms.Form)
		Dim StrTmp As String 
		strRecdValue = ""
		ExcaptionCd = 0
		
		'Send the read command to the device
		strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
		If Len(strAdd) = 1 Then
			strAdd = "0" + strAdd
		End If
		' Same request as Read_Segment8; the first two fields go to Calibr_Signal1 and
		' Calibr_Signal2 instead.
		strData = strAdd & "RD0800" & "03"
		ii = HexString(strData)
		strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
		strcmd = Chr(2) + strData + Chr(3) + strchksum & Chr(0)
		Try 
			ComPort.DiscardInBuffer()
			ComPort.Write(strcmd.ToCharArray(), 0, strcmd.Length)
			If Model = "Others" Then
				System.Threading.Thread.Sleep(20)
				strPart1 = ComPort.ReadLine
			Else
				System.Threading.Thread.Sleep(200)
				strPart1 = ComPort.ReadLine
			End If
			
			If CheckMeterReceivedData(strPart1) = True Then
				strCalibString = ""
				strCalibString = strPart1
				Calibr_Signal1 = Mid(strPart1, 6, 8) 
				Calibr_Signal2 = Mid(strPart1, 14, 8) 
				strStatusCode = Mid(strPart1, 22, 8) 
			ElseIf Len(strPart1) > 0 Then
				Try 
					ErrorCode = Mid(strPart1, Len(strPart1), 1)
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
		Catch ex As System.IO.IOException
			ExcaptionCd = 3
		Catch ex As InvalidCastException
			ExcaptionCd = 3
		End Try
	End Sub
	
	Public Sub Read_Segment9_Lamda1(ByVal strAdd As String, ByVal ComPort As System.IO.Ports.SerialPort, _
	ByVal frmName As System.Windows.Forms.Form)
		Dim StrTmp As String
		
		ExcaptionCd = 0
		'Send the read command to the device
		strAdd = ConvertDecimalToHexadecimal(CInt(strAdd))
		If Len(strAdd) = 1 Then
			strAdd = "0" + strAdd
		End If
		strData = strAdd & "RD0900" & "01"
		ii = HexString(strData)
		strchksum = Mid(Hex(CInt(totstrvalue + 3)), 2, 2)
		strcmd = Chr(2) + strData + Chr(3) + strchksum & Chr(0)
		' strPart1 and ErrorCode are reset before the exchange, so after a port exception they
		' read empty and 0 instead of an earlier call's values; strRecdValue is not cleared in
		' this Sub.
		strPart1 = ""
		ErrorCode = 0
		Try 
			' As in the other reads, the input buffer is cleared before this write.
			ComPort.DiscardInBuffer()
			ComPort.Write(strcmd.ToCharArray(), 0, strcmd.Length)
			If Model = "Others" Then
				' Both branches wait 500 ms before ReadLine, longer than the other reads.
				System.Threading.Thread.Sleep(500)
				strPart1 = ComPort.ReadLine
			Else
				System.Threading.Thread.Sleep(500)
				strPart1 = ComPort.ReadLine
			End If
			If CheckMeterReceivedData(strPart1) = True Then
				If strAdd = PyroAdd1 Then strLamda1_Dev1 = ""
				
				' strAdd is compared after the hex conversion and padding, so PyroAdd1 and
				' PyroAdd2 must be held in that same two-digit form. An address matching neither
				' stores nothing.
				Select Case strAdd
					Case PyroAdd1
						' The value is the eight characters from position 6 of the reply.
						strLamda1_Dev1 = Mid(strPart1, 6, 8)
						
					Case PyroAdd2
						strLamda1_Dev2 = Mid(strPart1, 6, 8)
				End Select
				
			Else
				Try
					' With the inner handlers, an empty or non-digit reply leaves ErrorCode at the
					' 0 set before the exchange.
					ErrorCode = Mid(strPart1, Len(strPart1), 1)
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
		End Try
	End Sub
End Module
