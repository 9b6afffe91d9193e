Option Strict Off
Option Explicit On
Imports ZedGraph
Imports System
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop

Partial Public Class frmPrireto
	Inherits System.Windows.Forms.Form

	Private Sub txt_PAvgNo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_PAvgNo.Validated
		If (cmbDeviceList.Items.Count > 0) Then
			If Not IsNumeric(txt_PAvgNo.Text) Then
				' Non-numeric input silently reverts to the cached value with no message.
				txt_PAvgNo.Text = PAvgNo_Array.Item(cmbDeviceList.SelectedIndex) 'user typed a letter not a number!
			Else
				' CInt rounds decimal input, so "50.4" passes as 50 and "0.6" passes as 1. The
				' range check and the hex value both use the rounded number.
				If CInt(txt_PAvgNo.Text) < 1 Or CInt(txt_PAvgNo.Text) > 50 Then
					MessageBox.Show("Picker average samples value should be within 1 to 50", Me.Text)
					txt_PAvgNo.Text = PAvgNo_Array.Item(cmbDeviceList.SelectedIndex)
				Else
					' A write is sent only when the text differs from the cached value for this
					' device. Re-entering the same value does not touch the serial link.
					If PAvgNo_Array.Item(cmbDeviceList.SelectedIndex) <> txt_PAvgNo.Text Then
						
							Stop_BW1()
							
							' The value goes to the device as hex text, so 20 is sent as "14".
							' Stop_BW1 runs before the write, and Start_BW1 runs after it on both
							' success and failure, so any change here must keep that pairing.
							Call Write_Segment_rev1("030201", Hex(CInt(txt_PAvgNo.Text)), BaudRate, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
							
							' The cached value is updated only after a successful write. On
							' failure it keeps the old value, so the next edit is compared against
							' what the device last accepted.
							If WriteSucessful = True Then 'sucessfull write
								PAvgNo_Array.Item(cmbDeviceList.SelectedIndex) = txt_PAvgNo.Text
							Else
								View_Port_Or_ErrorCode_Message()
							End If
							Start_BW1()
					
					End If
				End If
			End If
		End If
	End Sub
	Private Sub txt_PDelayNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_PDelayNo.GotFocus
		txt_PDelayNo.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub txt_PDelayNo_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_PDelayNo.Validated
		If (cmbDeviceList.Items.Count > 0) Then
			If Not IsNumeric(txt_PDelayNo.Text) Then
				txt_PDelayNo.Text = PDelayNo_Array.Item(cmbDeviceList.SelectedIndex)
			Else
				' Delay may be 0, while the average count starts at 1.
				If CInt(txt_PDelayNo.Text) < 0 Or CInt(txt_PDelayNo.Text) > 50 Then
					MessageBox.Show("Picker delay number value should be within 0 to 50", Me.Text)
					txt_PDelayNo.Text = PDelayNo_Array.Item(cmbDeviceList.SelectedIndex)
				Else
					If PDelayNo_Array.Item(cmbDeviceList.SelectedIndex) <> txt_PDelayNo.Text Then
						
							Stop_BW1()
							
							Call Write_Segment_rev1("030301", Hex(CInt(txt_PDelayNo.Text)), BaudRate, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
							
							If WriteSucessful = True Then 'sucessfull write
								PDelayNo_Array.Item(cmbDeviceList.SelectedIndex) = txt_PDelayNo.Text
							Else
								View_Port_Or_ErrorCode_Message()
							End If
							Start_BW1()
						
					End If
				End If
			End If
		End If
	End Sub
	Private Sub txt_TBr_Min_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TBr_Min.GotFocus
		txt_TBr_Min.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub txt_TBr_Min_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TBr_Min.LostFocus
		' color4 must hold three values from 0 to 255, or FromArgb throws. GotFocus turns the box
		' white, and LostFocus restores this colour.
		txt_TBr_Min.BackColor = System.Drawing.Color.FromArgb(color4(0), color4(1), color4(2))
	End Sub
	Private Sub txt_TBr_Min_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TBr_Min.Validated
		If (cmbDeviceList.Items.Count > 0) Then
			If Not IsNumeric(txt_TBr_Min.Text) Then
				txt_TBr_Min.Text = TBr_Min_Array.Item(cmbDeviceList.SelectedIndex) 'user typed a letter not a number!
			Else
				' No range check or device write happens here. This only clears Flag_Read and
				' raises Flag_Write_Min_Bright, so the value goes out wherever those flags are
				' acted on.
				If TBr_Min_Array.Item(cmbDeviceList.SelectedIndex) <> txt_TBr_Min.Text Then
					Flag_Read = False
					Flag_Write_Min_Bright = True
				End If
			End If
		End If
	End Sub
	Private Sub txt_sigma_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sigma.GotFocus
		txt_sigma.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub txt_sigma_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sigma.Validated
		If (cmbDeviceList.Items.Count > 0) Then
			If Not IsNumeric(txt_sigma.Text) Then
				txt_sigma.Text = Sigma_Array.Item(cmbDeviceList.SelectedIndex)
			Else
				' CInt rounds, so "99.4" is accepted as 99. The value is only flagged for writing,
				' not sent here.
				If CInt(txt_sigma.Text) < 0 Or CInt(txt_sigma.Text) > 99 Then 'limit the value to less than 100
					MessageBox.Show("Sigma value should be within 0 to 99", Me.Text)
					txt_sigma.Text = Sigma_Array.Item(cmbDeviceList.SelectedIndex)
				Else
					If Sigma_Array.Item(cmbDeviceList.SelectedIndex) <> txt_sigma.Text Then
						Flag_Read = False
						Flag_Write_Sigma = True
					End If
				End If
			End If
		End If
	End Sub
	Private Sub txt_movavg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_movavg.GotFocus
		txt_movavg.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub txt_movavg_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_movavg.Validated
		If (cmbDeviceList.Items.Count > 0) Then
			If Not IsNumeric(txt_movavg.Text) Then
				txt_movavg.Text = MovAvg_Array.Item(cmbDeviceList.SelectedIndex)
			Else
				If CInt(txt_movavg.Text) < 1 Or CInt(txt_movavg.Text) > 30 Then
					MessageBox.Show("Moving Average value should be within 1 to 30", Me.Text)
					txt_movavg.Text = MovAvg_Array.Item(cmbDeviceList.SelectedIndex)
				Else
					If MovAvg_Array.Item(cmbDeviceList.SelectedIndex) <> txt_movavg.Text Then
						Flag_Read = False
						Flag_Write_MovAvg = True
					End If
				End If
			End If
		End If
	End Sub
	Private Sub txt_SwitchOffLevel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SwitchOffLevel.GotFocus
		txt_SwitchOffLevel.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub txt_SwitchOffLevel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SwitchOffLevel.LostFocus
		txt_SwitchOffLevel.BackColor = System.Drawing.Color.FromArgb(color4(0), color4(1), color4(2))
		If (cmbDeviceList.Items.Count > 0) Then
			' This compares on LostFocus instead of Validated, and takes the NumericUpDown Value
			' as a Decimal. Its range comes from the control's Minimum and Maximum, not from a
			' check in this method.
			If AllowedDiff_Array.Item(cmbDeviceList.SelectedIndex) <> txt_SwitchOffLevel.Value Then
				Flag_Read = False
				Flag_Write_SwitchOffLevel = True
			End If
		End If
	End Sub
	'-----------ResponseTime = 0.02 Seconds
	'-----------ResponseTime = 0.05 Seconds
	'-----------ResponseTime = 0.1 Seconds
	'-----------ResponseTime = 0.2 Seconds
	'-----------ResponseTime = 0.3 Seconds
	'-----------ResponseTime = 0.5 Seconds
	'-----------ResponseTime = 1 Seconds
	'-----------ResponseTime = 2 Seconds
	'-----------ResponseTime = 3 Seconds
	'-----------ResponseTime =4 Seconds
	'-----------ResponseTime = 5 Seconds
	'-----------ResponseTime = 10 Seconds
	Private Sub cmb_ResponseTime_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_ResponseTime.GotFocus
		cmb_ResponseTime.BackColor = System.Drawing.Color.White
	End Sub
	''' <summary>
	''' SelectionChangeCommitted fires only on a user choice, not when code sets SelectedIndex, so
	''' loading device values into the combo raises no write. This handler does not check that any
	''' device is listed.
	''' </summary>
	Private Sub cmb_ResponseTime_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_ResponseTime.SelectionChangeCommitted
		Flag_Read = False
		Flag_Write_Response = True
	End Sub
	''' <summary>
	''' This maps the display index to the device code and also sets ResponseTime in milliseconds.
	''' For example, index 1 returns code 3 and sets ResponseTime to 50. Codes do not scale with the
	''' time, so keep the table as it is. An index outside 0 to 11 returns 0 and leaves ResponseTime
	''' unchanged.
	''' </summary>
	Private Function Get_Index_Value_From_ResponseTime_PGM() As Integer
		If cmb_ResponseTime1PGM.SelectedIndex = 0 Then 'Now, when we display the Response Time combobox,
			Get_Index_Value_From_ResponseTime_PGM = 1 'When Display ResponseTime = 20ms
			ResponseTime = 20 'Then ResponseTime = 20ms
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 1 Then 'When Display ResponseTime = 50ms
			Get_Index_Value_From_ResponseTime_PGM = 3 'Then ResponseTime = 60ms
			ResponseTime = 50
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 2 Then 'When Display ResponseTime = 100ms
			Get_Index_Value_From_ResponseTime_PGM = 5 'Then ResponseTime = 100ms
			ResponseTime = 100
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 3 Then 'When Display ResponseTime = 200ms
			Get_Index_Value_From_ResponseTime_PGM = 10 'Then ResponseTime = 200ms
			ResponseTime = 200
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 4 Then 'When Display ResponseTime = 300ms
			Get_Index_Value_From_ResponseTime_PGM = 30 'Then ResponseTime = 300ms
			ResponseTime = 300
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 5 Then 'When Display ResponseTime = 500ms
			Get_Index_Value_From_ResponseTime_PGM = 50 'Then ResponseTime = 500ms
			ResponseTime = 500
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 6 Then 'When Display ResponseTime = 1 Sec
			Get_Index_Value_From_ResponseTime_PGM = 100 'Then ResponseTime = 1sec
			ResponseTime = 1000
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 7 Then 'When Display ResponseTime = 2 Sec
			Get_Index_Value_From_ResponseTime_PGM = 300 'Then ResponseTime = 2Sec
			ResponseTime = 2000
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 8 Then 'When Display ResponseTime = 3 Sec
			Get_Index_Value_From_ResponseTime_PGM = 500 'Then ResponseTime = 3sec
			ResponseTime = 3000
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 9 Then 'When Display ResponseTime = 4 Sec
			Get_Index_Value_From_ResponseTime_PGM = 1000 'Then ResponseTime = ?
			ResponseTime = 4000
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 10 Then 'When Display ResponseTime = 5 Sec
			Get_Index_Value_From_ResponseTime_PGM = 3000 'Then ResponseTime = ?
			ResponseTime = 5000
		ElseIf cmb_ResponseTime1PGM.SelectedIndex = 11 Then 'When Display ResponseTime = 10 Sec
			Get_Index_Value_From_ResponseTime_PGM = 5000 'Then ResponseTime = ?sec
			ResponseTime = 10000
		End If
	End Function
	''' <summary>
	''' This is the same table as Get_Index_Value_From_ResponseTime_PGM but reads cmb_ResponseTime.
	''' If one table changes, the other must change with it.
	''' </summary>
	Private Function Get_Index_Value_From_ResponseTime_SingleColour() As Integer
		If cmb_ResponseTime.SelectedIndex = 0 Then 'Now, when we display the Response Time combobox,
			Get_Index_Value_From_ResponseTime_SingleColour = 1 'When Display ResponseTime = 20ms
			ResponseTime = 20 'Then ResponseTime = 20ms
		ElseIf cmb_ResponseTime.SelectedIndex = 1 Then 'When Display ResponseTime = 50ms
			Get_Index_Value_From_ResponseTime_SingleColour = 3 'Then ResponseTime = 60ms
			ResponseTime = 50
		ElseIf cmb_ResponseTime.SelectedIndex = 2 Then 'When Display ResponseTime = 100ms
			Get_Index_Value_From_ResponseTime_SingleColour = 5 'Then ResponseTime = 100ms
			ResponseTime = 100
		ElseIf cmb_ResponseTime.SelectedIndex = 3 Then 'When Display ResponseTime = 200ms
			Get_Index_Value_From_ResponseTime_SingleColour = 10 'Then ResponseTime = 200ms
			ResponseTime = 200
		ElseIf cmb_ResponseTime.SelectedIndex = 4 Then 'When Display ResponseTime = 300ms
			Get_Index_Value_From_ResponseTime_SingleColour = 30 'Then ResponseTime = 300ms
			ResponseTime = 300
		ElseIf cmb_ResponseTime.SelectedIndex = 5 Then 'When Display ResponseTime = 500ms
			Get_Index_Value_From_ResponseTime_SingleColour = 50 'Then ResponseTime = 500ms
			ResponseTime = 500
		ElseIf cmb_ResponseTime.SelectedIndex = 6 Then 'When Display ResponseTime = 1 Sec
			Get_Index_Value_From_ResponseTime_SingleColour = 100 'Then ResponseTime = 1sec
			ResponseTime = 1000
		ElseIf cmb_ResponseTime.SelectedIndex = 7 Then 'When Display ResponseTime = 2 Sec
			Get_Index_Value_From_ResponseTime_SingleColour = 300 'Then ResponseTime = 2Sec
			ResponseTime = 2000
		ElseIf cmb_ResponseTime.SelectedIndex = 8 Then 'When Display ResponseTime = 3 Sec
			Get_Index_Value_From_ResponseTime_SingleColour = 500 'Then ResponseTime = 3sec
			ResponseTime = 3000
		ElseIf cmb_ResponseTime.SelectedIndex = 9 Then 'When Display ResponseTime = 4 Sec
			Get_Index_Value_From_ResponseTime_SingleColour = 1000 'Then ResponseTime = ?
			ResponseTime = 4000
		ElseIf cmb_ResponseTime.SelectedIndex = 10 Then 'When Display ResponseTime = 5 Sec
			Get_Index_Value_From_ResponseTime_SingleColour = 3000 'Then ResponseTime = ?
			ResponseTime = 5000
		ElseIf cmb_ResponseTime.SelectedIndex = 11 Then 'When Display ResponseTime = 10 Sec
			Get_Index_Value_From_ResponseTime_SingleColour = 5000 'Then ResponseTime = ?sec
			ResponseTime = 10000
		End If
	End Function
	' below code is for G2 sensor
	Private Function Get_Index_Value_From_ResponseTime_G2() As Integer
		Dim strHex As Object
		If cmb_ResponseTime.SelectedIndex = 0 Then
			strHex = Hex(2)
			Get_Index_Value_From_ResponseTime_G2 = 2
		ElseIf cmb_ResponseTime.SelectedIndex = 1 Then 'When Display ResponseTime = 50ms
			strHex = Hex(7)
			Get_Index_Value_From_ResponseTime_G2 = 7
		ElseIf cmb_ResponseTime.SelectedIndex = 2 Then 'When Display ResponseTime = 100ms
			strHex = Hex(15)
			Get_Index_Value_From_ResponseTime_G2 = 15
		ElseIf cmb_ResponseTime.SelectedIndex = 3 Then 'When Display ResponseTime = 200ms
			strHex = Hex(35)
			Get_Index_Value_From_ResponseTime_G2 = 35
		ElseIf cmb_ResponseTime.SelectedIndex = 4 Then 'When Display ResponseTime = 300ms
			strHex = Hex(90)
			Get_Index_Value_From_ResponseTime_G2 = 90
		ElseIf cmb_ResponseTime.SelectedIndex = 5 Then 'When Display ResponseTime = 500ms
			strHex = Hex(195)
			Get_Index_Value_From_ResponseTime_G2 = 195
		End If
	End Function
	''' <summary>
	''' This list starts one step later than the single-colour list, so index 0 gives code 10, not
	''' 1. Unlike the single-colour mapping, it does not set ResponseTime, so ResponseTime keeps its
	''' last value.
	''' </summary>
	Private Function Get_Index_Value_From_ResponseTime_TwoColour() As Integer
		If cmb_ResponseTime.SelectedIndex = 0 Then 'Now, when we display the Response Time combobox,
			Get_Index_Value_From_ResponseTime_TwoColour = 10 'When Display ResponseTime = 50ms
		ElseIf cmb_ResponseTime.SelectedIndex = 1 Then 'When Display ResponseTime = 300ms
			Get_Index_Value_From_ResponseTime_TwoColour = 30
		ElseIf cmb_ResponseTime.SelectedIndex = 2 Then 'When Display ResponseTime = 500ms
			Get_Index_Value_From_ResponseTime_TwoColour = 50 'Then ResponseTime = 500ms
		ElseIf cmb_ResponseTime.SelectedIndex = 3 Then 'When Display ResponseTime = 1 Sec
			Get_Index_Value_From_ResponseTime_TwoColour = 100 'Then ResponseTime = 1sec
		ElseIf cmb_ResponseTime.SelectedIndex = 4 Then 'When Display ResponseTime = 2 Sec
			Get_Index_Value_From_ResponseTime_TwoColour = 300 'Then ResponseTime = 2Sec
		ElseIf cmb_ResponseTime.SelectedIndex = 5 Then 'When Display ResponseTime = 3 Sec
			Get_Index_Value_From_ResponseTime_TwoColour = 500 'Then ResponseTime = 3sec
		ElseIf cmb_ResponseTime.SelectedIndex = 6 Then 'When Display ResponseTime = 4 Sec
			Get_Index_Value_From_ResponseTime_TwoColour = 1000 'Then ResponseTime = ?
		ElseIf cmb_ResponseTime.SelectedIndex = 7 Then 'When Display ResponseTime = 5 Sec
			Get_Index_Value_From_ResponseTime_TwoColour = 3000 'Then ResponseTime = ?
		ElseIf cmb_ResponseTime.SelectedIndex = 8 Then 'When Display ResponseTime = 10 Sec
			Get_Index_Value_From_ResponseTime_TwoColour = 5000 'Then ResponseTime = ?sec
		End If
	End Function
	Private Function Get_Index_Value_From_ResponseTime_Thermopile() As Integer

		' ModelArray(1) must be set before this runs, since ToString is called on it. Contains is
		' a case-sensitive match, so the model text must carry "EL 50H" exactly as written.
		If ModelArray(1).ToString.Contains("EL 50H") Then
			If cmb_ResponseTime.SelectedIndex = 0 Then 'Now, when we display the Response Time combobox,
				Get_Index_Value_From_ResponseTime_Thermopile = 30 'When Display ResponseTime = 50ms
			ElseIf cmb_ResponseTime.SelectedIndex = 1 Then 'When Display ResponseTime = 300ms
				Get_Index_Value_From_ResponseTime_Thermopile = 50
			ElseIf cmb_ResponseTime.SelectedIndex = 2 Then 'When Display ResponseTime = 500ms
				Get_Index_Value_From_ResponseTime_Thermopile = 100 'Then ResponseTime = 500ms
			ElseIf cmb_ResponseTime.SelectedIndex = 3 Then 'When Display ResponseTime = 1 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 300 'Then ResponseTime = 1sec
			ElseIf cmb_ResponseTime.SelectedIndex = 4 Then 'When Display ResponseTime = 2 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 500 'Then ResponseTime = 2Sec
			ElseIf cmb_ResponseTime.SelectedIndex = 5 Then 'When Display ResponseTime = 3 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 1000 'Then ResponseTime = 3sec
			ElseIf cmb_ResponseTime.SelectedIndex = 6 Then 'When Display ResponseTime = 4 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 3000 'Then ResponseTime = ?
			ElseIf cmb_ResponseTime.SelectedIndex = 7 Then 'When Display ResponseTime = 5 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 5000 'Then ResponseTime = ?sec
			End If
		Else
			If cmb_ResponseTime.SelectedIndex = 0 Then 'Now, when we display the Response Time combobox,
				Get_Index_Value_From_ResponseTime_Thermopile = 10 'When Display ResponseTime = 50ms
			ElseIf cmb_ResponseTime.SelectedIndex = 1 Then 'When Display ResponseTime = 300ms
				Get_Index_Value_From_ResponseTime_Thermopile = 30
			ElseIf cmb_ResponseTime.SelectedIndex = 2 Then 'When Display ResponseTime = 500ms
				Get_Index_Value_From_ResponseTime_Thermopile = 50 'Then ResponseTime = 500ms
			ElseIf cmb_ResponseTime.SelectedIndex = 3 Then 'When Display ResponseTime = 1 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 100 'Then ResponseTime = 1sec
			ElseIf cmb_ResponseTime.SelectedIndex = 4 Then 'When Display ResponseTime = 2 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 300 'Then ResponseTime = 2Sec
			ElseIf cmb_ResponseTime.SelectedIndex = 5 Then 'When Display ResponseTime = 3 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 500 'Then ResponseTime = 3sec
			ElseIf cmb_ResponseTime.SelectedIndex = 6 Then 'When Display ResponseTime = 4 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 1000 'Then ResponseTime = ?
			ElseIf cmb_ResponseTime.SelectedIndex = 7 Then 'When Display ResponseTime = 5 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 3000 'Then ResponseTime = ?
			ElseIf cmb_ResponseTime.SelectedIndex = 8 Then 'When Display ResponseTime = 10 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 5000 'Then ResponseTime = ?sec
			End If
		End If
		' This block runs after the EL 50H choice and overrides it for T3-814, T3-514 and T3-390
		' models. It covers only indices 0 to 7, so index 8 on such a model keeps the code set
		' above, which is 5000 when the model is not EL 50H.
		If ModelArray(1).ToString.Contains("T3-814") Or ModelArray(1).ToString.Contains("T3-514") Or ModelArray(1).ToString.Contains("T3-390") Then
			If cmb_ResponseTime.SelectedIndex = 0 Then 'Now, when we display the Response Time combobox,
				Get_Index_Value_From_ResponseTime_Thermopile = 30 'When Display ResponseTime = 50ms
			ElseIf cmb_ResponseTime.SelectedIndex = 1 Then 'When Display ResponseTime = 300ms
				Get_Index_Value_From_ResponseTime_Thermopile = 50
			ElseIf cmb_ResponseTime.SelectedIndex = 2 Then 'When Display ResponseTime = 500ms
				Get_Index_Value_From_ResponseTime_Thermopile = 100 'Then ResponseTime = 500ms
			ElseIf cmb_ResponseTime.SelectedIndex = 3 Then 'When Display ResponseTime = 1 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 300 'Then ResponseTime = 1sec
			ElseIf cmb_ResponseTime.SelectedIndex = 4 Then 'When Display ResponseTime = 2 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 500 'Then ResponseTime = 2Sec
			ElseIf cmb_ResponseTime.SelectedIndex = 5 Then 'When Display ResponseTime = 3 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 1000 'Then ResponseTime = 3sec
			ElseIf cmb_ResponseTime.SelectedIndex = 6 Then 'When Display ResponseTime = 4 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 3000 'Then ResponseTime = ?
			ElseIf cmb_ResponseTime.SelectedIndex = 7 Then 'When Display ResponseTime = 5 Sec
				Get_Index_Value_From_ResponseTime_Thermopile = 5000 'Then ResponseTime = ?sec
			End If

		End If

		' Therm_Tau_Array must already exist. Each call appends these nine labels again.
		With Therm_Tau_Array
			.Add("20 mSec")
			.Add("60 mSec")
			.Add("100 mSec")
			.Add("200 mSec")
			.Add("600 mSec")
			.Add("1 Sec.")
			.Add("2 Sec.")
			.Add("6 Sec.")
			.Add("10 Sec.")
			
		End With
	End Function
	''' <summary>
	''' The code is chosen by index first. The T3 block below then overrides indices 0 to 7 for
	''' those models, so indices 8 and 9 keep the values set here.
	''' </summary>
	Private Function Get_Index_Value_From_ResponseTime_ThermopileOLd() As Integer
		If cmb_ResponseTime.SelectedIndex = 0 Then 'Now, when we display the Response Time combobox,
			Get_Index_Value_From_ResponseTime_ThermopileOLd = 5 'When Display ResponseTime = 50ms
		ElseIf cmb_ResponseTime.SelectedIndex = 1 Then 'When Display ResponseTime = 300ms
			Get_Index_Value_From_ResponseTime_ThermopileOLd = 10 'Then ResponseTime = 300ms
		ElseIf cmb_ResponseTime.SelectedIndex = 2 Then 'When Display ResponseTime = 500ms
			Get_Index_Value_From_ResponseTime_ThermopileOLd = 30 'Then ResponseTime = 500ms
		ElseIf cmb_ResponseTime.SelectedIndex = 3 Then 'When Display ResponseTime = 1 Sec
			Get_Index_Value_From_ResponseTime_ThermopileOLd = 50 'Then ResponseTime = 1sec
		ElseIf cmb_ResponseTime.SelectedIndex = 4 Then 'When Display ResponseTime = 2 Sec
			Get_Index_Value_From_ResponseTime_ThermopileOLd = 100 'Then ResponseTime = 2Sec
		ElseIf cmb_ResponseTime.SelectedIndex = 5 Then 'When Display ResponseTime = 3 Sec
			Get_Index_Value_From_ResponseTime_ThermopileOLd = 300 'Then ResponseTime = 3sec
		ElseIf cmb_ResponseTime.SelectedIndex = 6 Then 'When Display ResponseTime = 4 Sec
			Get_Index_Value_From_ResponseTime_ThermopileOLd = 500 'Then ResponseTime = ?
		ElseIf cmb_ResponseTime.SelectedIndex = 7 Then 'When Display ResponseTime = 5 Sec
			Get_Index_Value_From_ResponseTime_ThermopileOLd = 1000 'Then ResponseTime = ?
		ElseIf cmb_ResponseTime.SelectedIndex = 8 Then 'When Display ResponseTime = 10 Sec
			Get_Index_Value_From_ResponseTime_ThermopileOLd = 3000 'Then ResponseTime = ?sec
		ElseIf cmb_ResponseTime.SelectedIndex = 9 Then 'When Display ResponseTime = 10 Sec
			Get_Index_Value_From_ResponseTime_ThermopileOLd = 5000 'Then ResponseTime = ?sec
		End If
		If ModelArray(1).ToString.Contains("T3-814") Or ModelArray(1).ToString.Contains("T3-514") Or ModelArray(1).ToString.Contains("T3-390") Then
			If cmb_ResponseTime.SelectedIndex = 0 Then 'Now, when we display the Response Time combobox,
				Get_Index_Value_From_ResponseTime_ThermopileOLd = 30 'When Display ResponseTime = 50ms
			ElseIf cmb_ResponseTime.SelectedIndex = 1 Then 'When Display ResponseTime = 300ms
				Get_Index_Value_From_ResponseTime_ThermopileOLd = 50
			ElseIf cmb_ResponseTime.SelectedIndex = 2 Then 'When Display ResponseTime = 500ms
				Get_Index_Value_From_ResponseTime_ThermopileOLd = 100 'Then ResponseTime = 500ms
			ElseIf cmb_ResponseTime.SelectedIndex = 3 Then 'When Display ResponseTime = 1 Sec
				Get_Index_Value_From_ResponseTime_ThermopileOLd = 300 'Then ResponseTime = 1sec
			ElseIf cmb_ResponseTime.SelectedIndex = 4 Then 'When Display ResponseTime = 2 Sec
				Get_Index_Value_From_ResponseTime_ThermopileOLd = 500 'Then ResponseTime = 2Sec
			ElseIf cmb_ResponseTime.SelectedIndex = 5 Then 'When Display ResponseTime = 3 Sec
				Get_Index_Value_From_ResponseTime_ThermopileOLd = 1000 'Then ResponseTime = 3sec
			ElseIf cmb_ResponseTime.SelectedIndex = 6 Then 'When Display ResponseTime = 4 Sec
				Get_Index_Value_From_ResponseTime_ThermopileOLd = 3000 'Then ResponseTime = ?
			ElseIf cmb_ResponseTime.SelectedIndex = 7 Then 'When Display ResponseTime = 5 Sec
				Get_Index_Value_From_ResponseTime_ThermopileOLd = 5000 'Then ResponseTime = ?sec
			End If

		End If

		With Therm_Tau_Array
			.Add("20 mSec")
			.Add("60 mSec")
			.Add("100 mSec")
			.Add("200 mSec")
			.Add("600 mSec")
			.Add("1 Sec.")
			.Add("2 Sec.")
			.Add("6 Sec.")
			.Add("10 Sec.")

		End With
	End Function
	Private Sub cmbSensorType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSensorType.GotFocus
		cmbSensorType.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub cmbSensorType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSensorType.SelectionChangeCommitted
		If (cmbDeviceList.Items.Count > 0) Then
			Flag_Read = False
			Flag_Write_SensorType = True
		End If
	End Sub
	Private Sub cmb_PickerOnOff_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_PickerOnOff.GotFocus
		cmb_PickerOnOff.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub cmb_PickerOnOff_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_PickerOnOff.SelectionChangeCommitted
		If (cmbDeviceList.Items.Count > 0) Then
			Stop_BW1()
			' stritem is a String, so the device gets "0" or "1" and Peak_Array stores that text.
			' Unlike the flagged fields, this value is written at once.
			If cmb_PickerOnOff.SelectedIndex = 0 Then stritem = 0 Else stritem = 1
			Call Write_Segment_rev1("030001", Hex(stritem), BaudRate, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
			If WriteSucessful = True Then 'sucessfull write
				Peak_Array.Item(cmbDeviceList.SelectedIndex) = stritem
			Else
				View_Port_Or_ErrorCode_Message()
			End If
			Start_BW1()
		End If
	End Sub
	Private Sub cmb_PickerHolder_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_PickerHolder.GotFocus
		cmb_PickerHolder.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub cmb_PickerHolder_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_PickerHolder.SelectionChangeCommitted
		If (cmbDeviceList.Items.Count > 0) Then
			Stop_BW1()
			If cmb_PickerHolder.SelectedIndex = 0 Then stritem = 0 Else stritem = 1
			Call Write_Segment_rev1("030501", Hex(stritem), BaudRate, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
			If WriteSucessful = True Then 'sucessfull write
				PHoldValue_Array.Item(cmbDeviceList.SelectedIndex) = stritem
			Else
				View_Port_Or_ErrorCode_Message()
			End If
			Start_BW1()
		End If
	End Sub
	Private Sub cmb_PickerTypes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_PickerTypes.GotFocus
		cmb_PickerTypes.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub cmb_PickerTypes_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_PickerTypes.SelectionChangeCommitted
		If (cmbDeviceList.Items.Count > 0) Then
			Stop_BW1()
			' Indices 0 to 2 map straight to picker type codes 0 to 2.
			If cmb_PickerTypes.SelectedIndex = 0 Then stritem = 0
			If cmb_PickerTypes.SelectedIndex = 1 Then stritem = 1
			If cmb_PickerTypes.SelectedIndex = 2 Then stritem = 2
			Call Write_Segment_rev1("030401", Hex(stritem), BaudRate, ConnectedAddArrayList.Item(cmbDeviceList.SelectedIndex), sp)
			If WriteSucessful = True Then 'sucessfull write
				PSType_Array.Item(cmbDeviceList.SelectedIndex) = stritem
			Else
				View_Port_Or_ErrorCode_Message()
			End If
			Start_BW1()
		End If
	End Sub
	Private Sub cmb_analog_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_analog.GotFocus
		cmb_analog.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub cmb_analog_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_analog.SelectionChangeCommitted
		If (cmbDeviceList.Items.Count > 0) Then
			Stop_BW1()
			Flag_Read = False
			Flag_Write_AnalogRange = True
		End If
	End Sub
	Private Sub txtMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMin.GotFocus
		txtMin.BackColor = System.Drawing.Color.White
	End Sub
	Private Sub txtMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMin.LostFocus
		txtMin.BackColor = System.Drawing.Color.FromArgb(color4(0), color4(1), color4(2))
	End Sub
	Private Sub txtMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMin.Validated
		' On non-numeric input, focus returns to the box and the axes are left untouched.
		If Not IsNumeric(txtMin.Text) Then
			MsgBox("Entered value should be numeric", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
			txtMin.Focus()
			Exit Sub
		End If
		' The comparison is strict, so equal minimum and maximum values are rejected. Val reads
		' txtMax leniently, so non-numeric max text counts as 0 and fails this check.
		If Val(txtMax.Text) > Val(txtMin.Text) Then

			myPane.YAxis.Scale.Min = txtMin.Text
			myPane.YAxis.Scale.Max = txtMax.Text
			' Minutes are converted to seconds for the X span. For example, 30 minutes gives 1800,
			' so the axis runs from now to now plus 1800 seconds.
			userDefMinute = txt_minutes.Text * 60
			myPane.XAxis.Scale.Min = New XDate(DateTime.Now)
			myPane.XAxis.Scale.Max = New XDate(DateTime.Now.AddSeconds(userDefMinute))
			myPane.XAxis.Scale.MinorUnit = DateUnit.Minute
			myPane.XAxis.Scale.MajorUnit = ZedGraph.DateUnit.Hour
			' AxisChange recalculates the scales before Invalidate redraws them. Settings are
			' saved only when the new axis range is accepted.
			zg1.AxisChange()
			zg1.Invalidate()
			SaveSoftwareSettings()
		Else

			MsgBox("Value should be less than Y Axis Maximum", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
			txtMin.Focus()
		End If
	End Sub
	Private Sub txtMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMax.GotFocus
		txtMax.BackColor = System.Drawing.Color.White
	End Sub
End Class
