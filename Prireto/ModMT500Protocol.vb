' Holds the shared state for talking to up to three serial-connected devices, and builds and sends
' one framed write command. Most members are public module fields shared by every caller of the
' module: per-device settings with _Dev1/_Dev2/_Dev3 suffixes, status message text, scratch
' strings for building frames, file streams, and ArrayLists for logged data. WriteSegment1_T turns
' a maximum and a minimum into two hex fields and frames them with STX, ETX and a checksum. It
' sends the frame on the given port, and when CheckAcknowledgement accepts the reply it copies the
' values into the matching device's T_Max/T_Min fields. FlushMemory and Create_Password_Dll are
' standalone helpers that touch none of the protocol fields. Option Strict Off is what lets the
' implicit string-to-number conversions below compile.
Option Strict Off
Option Explicit On
Imports System.IO.Ports
Imports System.IO
Partial Module ModMT500Protocol
    Public PWDRequire As Boolean = True
    ''' <summary>
    ''' Defaults show only the first device's temperature, and NumberofDevice below likewise starts
    ''' at 1.
    ''' </summary>
    Public ShowTempDev1 As Boolean = True
    Public ShowTempDev2 As Boolean = False
    Public ShowTempDev3 As Boolean = False
    Public Temperarary_TMin As Integer
    Public Temperarary_TMax As Integer
    Public OldAddress As String
    Public Model As String
    Public Flag_DataLogging As Boolean = False
    Public Flag_Communication As Boolean = False

    ''' <summary>
    ''' Win32 import used by FlushMemory; passing -1 for both sizes asks Windows to trim the process
    ''' working set rather than set fixed limits.
    ''' </summary>
    Public Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal process As IntPtr, ByVal minimumWorkingSetSize As Int32, ByVal maximumWorkingSetSize As Int32) As Int32

    Public RegistrationTime As Integer
    Public SetTime As Integer
    ''' <summary>
    ''' Creates DRVSPACE.dll in the application's startup folder as an empty file. FileMode.Create
    ''' truncates any existing file of that name to zero bytes, and nothing is written before the
    ''' stream closes. IO errors, such as a read-only folder, propagate to the caller.
    ''' </summary>
    Public Sub Create_Password_Dll()
        Dim FilePath As String
        Dim DLLPath As String = "DRVSPACE.dll"
        FilePath = System.Windows.Forms.Application.StartupPath & "\" & DLLPath
        Dim fs1 As New FileStream(FilePath, FileMode.Create, FileAccess.ReadWrite)
        Dim sw1 As New StreamWriter(fs1)
        fs1.Close()
    End Sub

    Public GlobalTemperature_Array As New ArrayList
    Public Temp_onTimer As Boolean = False
    Public Flag_SwitchMode As Boolean = False
    Public NumberofDevice As Integer = 1
    ''' <summary>
    ''' Forces a full collection and waits for finalizers so the objects they release can also be
    ''' reclaimed. Then, on NT-family Windows, it asks the OS to trim the working set, which moves
    ''' pages out of physical memory without freeing any further managed objects.
    ''' </summary>
    Public Sub FlushMemory()
        Dim MyProcess As Process = Process.GetCurrentProcess()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        ' The P/Invoke runs only on Win32NT; on other platforms only the two GC steps take effect.
        If Environment.OSVersion.Platform.Equals(PlatformID.Win32NT) Then SetProcessWorkingSetSize(MyProcess.Handle, -1, -1)
    End Sub
    ''' <summary>
    ''' WriteSegment1_T compares these device addresses as strings against the caller's original
    ''' address: a match with PyroAdd1 updates the _Dev1 fields, and so on. They start empty, so no
    ''' device matches until they are assigned.
    ''' </summary>
    Public PyroAdd1 As String = ""
    Public PyroAdd2 As String = ""
    Public PyroAdd3 As String = ""
    Public PyroAdd4 As String = ""
    Public ReturnAddNo1, ReturnAddNo2, ReturnAddNo3 As String
    Public PyroOldAdd As String = ""
    Public ComPortNumber As String
    Public ComPortNumber2 As String
    Public ComPortNumber3 As String
    Public GlobalLineAddress As String = ""
    Public DeviceConnected As Boolean = False
    Public DeviceConnected2 As Boolean = False
    Public DeviceConnected3 As Boolean = False
    'variable for rs232 communication starts
    Public PyroTemp_Dev1 As String
    Public PyroTemp_Dev2 As String
    Public PyroTemp_Dev3 As String
    Public CalEmiss_Dev1 As String
    Public CalEmiss_Dev2 As String
    Public CalEmiss_Dev3 As String
    Public PyroIntTemp_Dev1 As String
    Public PyroIntTemp_Dev2 As String
    Public PyroIntTemp_Dev3 As String
    Public FBght_Dev1 As String
    Public FBght_Dev2 As String
    Public FBght_Dev3 As String
    Public SBght_Dev1 As String
    Public SBght_Dev2 As String
    Public SBght_Dev3 As String
    Public HeadTemp_Dev1 As String
    Public HeadTemp_Dev2 As String
    Public HeadTemp_Dev3 As String
    ''' <summary>
    ''' Numeric status code for the first device; the strStatusCd_0 to _14 messages carry the
    ''' matching number as their suffix. The second device's Dev2_strStatusCd below is a String, not
    ''' a number.
    ''' </summary>
    Public strStatusCd As Double
    Public strStatusCd_0 As String = "No Error"
    Public strStatusCd_1 As String = "Signal is lower than sensor sensitivity"
    Public strStatusCd_2 As String = "Out of range due to T brightness minimum"
    Public strStatusCd_3 As String = "Big difference between brightness"
    Public strStatusCd_4 As String = "Amplifier in saturation"
    Public strStatusCd_5 As String = "Amplifier can’t setup stable gain"
    Public strStatusCd_6 As String = "Sharp brightness jump"
    Public strStatusCd_7 As String = "Non stable object measurement"
    Public strStatusCd_8 As String = "No model number"
    Public strStatusCd_9 As String = "Device not calibrated "
    Public strStatusCd_10 As String = "Gain factor test not done"
    Public strStatusCd_11 As String = "Internal temperature warning"
    Public strStatusCd_12 As String = "DMA overflow"
    Public strStatusCd_13 As String = "Thermopile ambient temperature too low"
    Public strStatusCd_14 As String = "Thermopile ambient temperature too high"
    Public Dev2_strStatusCd As String = ""
    Public Dev2_strStatusCd_0 As String = "No Error"
    Public Dev2_strStatusCd_1 As String = "Signal is lower than sensor sensitivity"
    Public Dev2_strStatusCd_2 As String = "Out of range due to T brightness minimum"
    Public Dev2_strStatusCd_3 As String = "Big difference between brightness"
    Public Dev2_strStatusCd_4 As String = "Amplifier in saturation"
    Public Dev2_strStatusCd_5 As String = "Amplifier can’t setup stable gain"
    Public Dev2_strStatusCd_6 As String = "Sharp brightness jump"
    Public Dev2_strStatusCd_7 As String = "Non stable object measurement"
    Public Dev2_strStatusCd_8 As String = "No model number"
    Public Dev2_strStatusCd_9 As String = "Device not calibrated "
    Public Dev2_strStatusCd_10 As String = "Gain factor test not done"
    Public Dev2_strStatusCd_11 As String = "Internal temperature warning"
    Public Dev2_strStatusCd_12 As String = "DMA overflow"
    Public Dev2_strStatusCd_13 As String = "Thermopile ambient temperature too low"
    Public Dev2_strStatusCd_14 As String = "Thermopile ambient temperature too high"
    ''' <summary>
    ''' WriteSegment1_T writes these only after CheckAcknowledgement accepts the reply, so they hold
    ''' the last limits sent successfully, in the caller's decimal text before the 273 offset.
    ''' </summary>
    Public T_Max_Dev1 As String
    Public T_Max_Dev2 As String
    Public T_Max_Dev3 As String
    Public T_Min_Dev1 As String
    Public T_Min_Dev2 As String
    Public T_Min_Dev3 As String
    Public TA_Max_Dev1 As String
    Public TA_Max_Dev2 As String
    Public TA_Max_Dev3 As String
    Public TA_Min_Dev1 As String
    Public TA_Min_Dev2 As String
    Public TA_Min_Dev3 As String
    Public TBr_Min_Dev1 As String
    Public TBr_Min_Dev2 As String
    Public TBr_Min_Dev3 As String
    Public Tau_Dev1 As String
    Public Tau_Dev2 As String
    Public Tau_Dev3 As String
    Public Sigma_Dev1 As String
    Public Sigma_Dev2 As String
    Public Sigma_Dev3 As String
    Public AllowedDiff_Dev1 As String
    Public AllowedDiff_Dev2 As String
    Public AllowedDiff_Dev3 As String
    Public Celsius_Dev1 As String
    Public Celsius_Dev2 As String
    Public Celsius_Dev3 As String
    Public MovAvg_Dev1 As String
    Public MovAvg_Dev2 As String
    Public MovAvg_Dev3 As String
    Public BBodyDet_Dev1 As String
    Public BBodyDet_Dev2 As String
    Public BBodyDet_Dev3 As String
    Public ColourFlag_Dev1 As String
    Public ColourFlag_Dev2 As String
    Public ColourFlag_Dev3 As String
    Public PeakOnOff_Dev1 As String
    Public PeakOnOff_Dev2 As String
    Public PeakOnOff_Dev3 As String
    Public PTotSampleNo_Dev1 As String
    Public PTotSampleNo_Dev2 As String
    Public PTotSampleNo_Dev3 As String
    Public PAvgNo_Dev1 As String
    Public PAvgNo_Dev2 As String
    Public PAvgNo_Dev3 As String
    Public PDelayNo_Dev1 As String
    Public PDelayNo_Dev2 As String
    Public PDelayNo_Dev3 As String
    Public PTypeStart_Dev1 As String
    Public PTypeStart_Dev2 As String
    Public PTypeStart_Dev3 As String
    Public PHolderValue_Dev1 As String
    Public PHolderValue_Dev2 As String
    Public PHolderValue_Dev3 As String
    Public Emiss_Dev1 As String
    Public Emiss_Dev2 As String
    Public Emiss_Dev3 As String
    Public Emiss_comp_Dev1 As String
    Public Emiss_comp_Dev2 As String
    Public Emiss_comp_Dev3 As String
    Public EmissSlope_Dev1 As String
    Public EmissSlope_Dev2 As String
    Public EmissSlope_Dev3 As String
    Public Signal_Gainfact As String
    Public Select_SignalNo As String
    Public Select_DAcValue As String
    Public Set_GainLevel As String
    Public strGainFactor_Value1 As String
    Public matrix_1 As String
    Public strGainFactor_Value2 As String
    Public matrix_2 As String
    Public strGainFactor_Value3 As String
    Public matrix_3 As String
    Public strGainFactor_Value4 As String
    Public matrix_4 As String
    Public strCalibString As String
    Public strVout As String
    Public strTamb As String
    Public strStatusCode As String
    Public strLamda1_Dev1 As String
    Public strLamda2_Dev1 As String
    Public strLamda1_Dev2 As String
    Public strLamda2_Dev2 As String
    Public strLamda1_Dev3 As String
    Public strLamda2_Dev3 As String
    Public strCalibS_Coeff_1 As String
    Public strCalibS_Coeff_2 As String
    Public strCoeff_poly_A0 As String
    Public strCoeff_poly_A1 As String
    Public strCoeff_poly_A2 As String
    Public strCoeff_poly_A3 As String
    Public strCoeff_poly_A4 As String
    Public strCoeff_poly_A5 As String
    Public strCoeff_poly_A6 As String
    Public ValueCoeff_poly_A0 As Double
    Public ValueCoeff_poly_A1 As Double
    Public ValueCoeff_poly_A2 As Double
    Public ValueCoeff_poly_A3 As Double
    Public ValueCoeff_poly_A4 As Double
    Public ValueCoeff_poly_A5 As Double
    Public ValueCoeff_poly_A6 As Double
    Public strTCCoeff_Alpha1 As String
    Public strTCCoeff_Alpha2 As String
    Public strChksum_GFT As String
    Public strChksum_Lamda_C As String
    Public strChksum_Coeff_Poly As String
    Public strChksum_SMNum As String
    Public strSModelNumber As String
    Public strLaserCntrl_1 As String
    Public strLaserCntrl_2 As String
    Public strLaserCntrl_3 As String
    Public strLaserCntrl_4 As String
    Public strOutput_mA_1 As String
    Public strOutput_mA_2 As String
    Public strOutput_mA_3 As String
    Public strOutput_mA_4 As String
    Public Comm_Dev1 As String
    Public Comm_Dev2 As String
    Public Comm_Dev3 As String
    Public Comm_Dev4 As String
    Public strLF_Memory As String
    Public strSetReset_EEPROM As String
    Public strHghTemp As Integer
    Public strResetRecord As String
    Public SWVer_Dev1 As String
    Public SWVer_Dev2 As String
    Public SWVer_Dev3 As String
    Public SensorType_Dev1 As String
    Public SensorType_Dev2 As String
    Public SensorType_Dev3 As String
    Public SensorSerialNo_Dev1 As String
    Public SensorSerialNo_Dev2 As String
    Public SensorSerialNo_Dev3 As String
    Public ModeNo As String
    Public AlarmSetPoint1_Dev1 As String
    Public AlarmSetPoint2_Dev1 As String
    Public AlarmSetPoint1_Dev2 As String
    Public AlarmSetPoint2_Dev2 As String
    Public AlarmSetPoint1_Dev3 As String
    Public AlarmSetPoint2_Dev3 As String
    Public Hystersis_Dev1 As String
    Public Hystersis_Dev2 As String
    Public LCDBackLight_Dev1 As String
    Public LCDBackLight_Dev2 As String
    'variable for rs232 communication ends

    'variables required in verifydata function starts
    Public strData As String = ""
    Public strchksum As String = ""
    Public strcmd As String = ""
    Public strHex As String = ""
    Public ii As String = ""
    Public strItem1 As String = ""
    Public strItem2 As String = ""
    Public strItem3 As String = ""
    Public str As String
    Public strValue As String
    'variables required in verifydata function ends
    Public ErrString As String
    Public FindEtxPos As Integer
    Public strChkSum_RecdString As String = ""
    ''' <summary>
    ''' Created for COM2 at 19200 baud, no parity, 8 data bits and one stop bit, but not opened
    ''' here. WriteSegment1_T sends on whatever SerialPort it is passed, which need not be this one.
    ''' WithEvents lets handlers attach to its events with Handles.
    ''' </summary>
    Public WithEvents port As New SerialPort("COM2", 19200, Parity.None, 8, StopBits.One)
    Public strRecdValue As String = ""
    Public strSeprate As String = ""
    Public strPart1 As String
    Public strPart2 As String
    Public strPart3 As String
    Public SwithStatus As Boolean = False
    Public GlobalCalibSignal1Channel As String
    Public GlobalCalibSignal2Channel As String

    Public FirstComma As String = ","
    Public SecondComma As String = ","
    Public ThirdComma As String = ","
    Public FourthComma As String = ","
    Public PartI As String = ""
    Public PartII As String = ""
    Public PartIII As String = ""
    Public PartIV As String = ""
    Public FullString As String = ""

    Public Next1 As String
    Public Next2 As String
    Public Next3 As String
    Public Next4 As String
    Public fs As FileStream
    Public fw As StreamWriter
    Public fs_ErrLog As FileStream
    Public fw_ErrLog As StreamWriter
    Public fs_Data As FileStream
    Public fw_Data As StreamWriter

    Public fs_Temperature As FileStream
    Public fw_Temperature As StreamWriter

    ''' <summary>
    ''' WriteSegment1_T reads this right after calling HexString to form the checksum, so it must
    ''' hold the value for the current strData at that moment.
    ''' </summary>
    Public totstrvalue As String
    Public strSTX As Integer
    Public strETX As Integer
    ''' <summary>
    ''' Same values as the Chr(2) and Chr(3) that frame each command; the 3 added in the checksum
    ''' equals ETX.
    ''' </summary>
    Public Const STX As Integer = 2
    Public Const ETX As Integer = 3
    Public strACK As Integer
    Public strNAK As Integer
    Public EmissivitySlopeFilePath As String
    Public EmissivitySlopeFilePathSecDevice As String
    Public FileNameSingleColour As String = "AlloyS.txt"
    Public FileNameTwoColour As String = "AlloyT.txt"
    Public FileNameSingleColourSecDevice As String = "AlloySS.txt"
    Public FileNameTwoColourSecDevice As String = "AlloyST.txt"
    Public EmissivitySlopeArray As New ArrayList
    Public EmissivitySlopeArraySecDevice As New ArrayList
    Public SignalArrayData As New ArrayList
    Public DataCollection As New ArrayList
    Public Zoom1Signal As New ArrayList
    Public Zoom1DataCollection As New ArrayList
    Public Zoom2Signal As New ArrayList
    Public Zoom2DataCollection As New ArrayList
    Public Temperature As New ArrayList
    Public Temperature2 As New ArrayList
    Public Temperature3 As New ArrayList
    Public ZoomArray1Data As New ArrayList
    Public ZoomArray1DataSecDevice As New ArrayList
    Public DataCollection2 As New ArrayList
    Public ZoomArray2Data As New ArrayList
    Public ZoomArray2DataSecDevice As New ArrayList
    Public DataCollection3 As New ArrayList
    Public ZoomArray3Data As New ArrayList
    ''' <summary>
    ''' Declared without New, so it is Nothing until assigned, and calling Add on it first throws
    ''' NullReferenceException.
    ''' </summary>
    Public ZoomArray3DataSecDevice As ArrayList
    Public DataCollection4 As New ArrayList

    Public LogMin As String
    Public LogMax As String
    Public LogStartDt As String
    Public LogStopDt As String
    Public LogStartTime As String
    Public LogStopTime As String
    Public LogTotalReadings As String
    Public LogCelFer As String

    Public LogMin2 As String
    Public LogMax2 As String
    Public LogStartDt2 As String
    Public LogStopDt2 As String
    Public LogStartTime2 As String
    Public LogStopTime2 As String
    Public LogTotalReadings2 As String
    Public LogCelFer2 As String

    Public ColPutTempHot As New ArrayList
    ''' <summary>
    ''' Also declared without New, so it must be assigned before use, unlike ColPutTempHot above.
    ''' </summary>
    Public ColPutTempCool As ArrayList

    Public DeviceFileArray As New ArrayList
    Public DeviceFileName As String = "Device.txt"
    Public DeviceFilePath As String

    Public Minu As Integer
    Public Maxu As Integer

    Public TimeCountArray As New ArrayList
    Public DataColTotLines2 As Integer
    Public TimeCounter As Integer = 1

    Public sInputLine As String
    Public StTime1 As String
    Public StTime2 As String
    Public StTime3 As String
    Public StTime4 As String
    Public StTime5 As String
    Public StopTime As String

    Public strSeprate1 As String
    Public strSeprate2 As String
    Public strSeprate3 As String
    ''' <summary>
    ''' Sends the device at address strAdd a WD command carrying T_max and T_min, and on acceptance
    ''' records both values in that device's module fields. Both inputs are decimal strings, each
    ''' offset by 273 and written as hex. Results come back through fields, not a return value:
    ''' ExcaptionCd for port failures (0 none, 1 access denied, 2 invalid port state, 3 timeout) and
    ''' ErrorCode for the digit from a rejected reply.
    ''' </summary>
    Public Sub WriteSegment1_T(ByVal strAdd As String, _
                               ByVal T_max As String, _
                               ByVal T_min As String, ByVal ComPort As SerialPort)

        ' Cleared first so a value left from an earlier call cannot be read as this call's result.
        ExcaptionCd = 0
        ' Example: T_max "1000" gives 1273, and Hex gives "4F9", which the padding below turns
        ' into "04F9". CInt runs outside the Try, so a non-numeric T_max or T_min raises
        ' InvalidCastException to the caller.
        strItem1 = Hex(CInt(T_max) + 273)
        strItem2 = Hex(CInt(T_min) + 273)
        ' Left-pads to four hex digits. Longer results pass through unchanged, so the field is
        ' exactly four characters only for sums from 0 to 65535; a negative sum, for instance,
        ' yields Hex's eight-digit form.
        If Len(strItem1) = 1 Then
            strItem1 = "000" & strItem1
        ElseIf Len(strItem1) = 2 Then
            strItem1 = "00" & strItem1
        ElseIf Len(strItem1) = 3 Then
            strItem1 = "0" & strItem1
        Else
            strItem1 = strItem1
        End If

        ' Same padding for the minimum; for example, T_min "0" becomes 273, hex "111", padded
        ' "0111".
        If Len(strItem2) = 1 Then
            strItem2 = "000" & strItem2
        ElseIf Len(strItem2) = 2 Then
            strItem2 = "00" & strItem2
        ElseIf Len(strItem2) = 3 Then
            strItem2 = "0" & strItem2
        Else
            strItem2 = strItem2
        End If

        ' The decimal address is kept before conversion because the Select Case below compares
        ' this form, not the hex form, with PyroAdd1 to PyroAdd3.
        OldAddress = strAdd
        ' Option Strict Off lets Hex take the string: "17" becomes "11", and "5" becomes "05"
        ' after padding. Addresses of 256 or more give three hex digits and are not trimmed.
        strAdd = Hex(strAdd)
        If Len(strAdd) = 1 Then
            strAdd = "0" & strAdd
        End If

        ' Frame body: the two-digit address, the fixed "WD010002" text, then max and min. Address
        ' "5" with 1000 and 0 gives "05WD01000204F90111".
        strData = strAdd & "WD010002" & strItem1 & strItem2
        ii = HexString(strData)
        ' The + converts totstrvalue to a number and adds 3; Mid keeps the second and third hex
        ' characters. Example: 700 plus 3 is 703, hex "2BF", checksum "BF". A sum below 256 has at
        ' most two hex digits, so Mid returns one character or none.
        strchksum = Mid(Hex(CInt(totstrvalue + 003)), 2, 2)
        ' Final frame: STX, body, ETX, the checksum characters and a trailing NUL character.
        strcmd = Chr(2) + strData + Chr(3) + strchksum + Chr(0)

        strPart1 = ""
        ErrorCode = 0
        Try
            ' Stale input is discarded first so that ReadLine returns the reply to this command,
            ' not bytes left from an earlier exchange. An unopened port throws
            ' InvalidOperationException here, caught as ExcaptionCd 2.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
            ComPort.Write(strcmd, 0, strcmd.Length)
            ' Short pause before reading. ReadLine then blocks until the port's NewLine text
            ' arrives or its ReadTimeout expires, and a timeout gives ExcaptionCd 3.
            Threading.Thread.Sleep(20)
            strPart1 = ComPort.ReadLine()
            ' On acceptance, the sent limits go to the fields of whichever PyroAdd matches the
            ' original decimal address. The first matching Case wins, and an address matching none
            ' updates nothing.
            If CheckAcknowledgement(strPart1) = True Then
                Select Case OldAddress
                    Case PyroAdd1
                        T_Max_Dev1 = T_max
                        T_Min_Dev1 = T_min
                    Case PyroAdd2
                        T_Max_Dev2 = T_max
                        T_Min_Dev2 = T_min
                    Case PyroAdd3
                        T_Max_Dev3 = T_max
                        T_Min_Dev3 = T_min
                    Case PyroAdd3
                        T_Max_Dev3 = T_max
                        T_Min_Dev3 = T_min
                End Select
            Else
                Try
                    ' On a rejected reply the last character is taken as the error digit. A
                    ' non-digit makes CInt throw InvalidCastException, and an empty reply makes
                    ' Mid throw ArgumentException because the start is 0. Both are swallowed,
                    ' leaving ErrorCode at 0.
                    ErrorCode = CInt(Mid(strPart1, Len(strPart1), 1))

                Catch ex As InvalidCastException
                Catch ex1 As ArgumentException
                End Try

            End If
            ' Clears bytes after the line terminator and any output still queued, so the next
            ' command starts from empty buffers.
            ComPort.DiscardInBuffer()
            ComPort.DiscardOutBuffer()
        Catch ex2 As UnauthorizedAccessException
            ' Codes 1 to 3 tell the caller which port failure ended the exchange; exception types
            ' not listed here are not caught and reach the caller.
            ExcaptionCd = 1
        Catch ex3 As InvalidOperationException
            ExcaptionCd = 2
        Catch ex4 As TimeoutException
            ExcaptionCd = 3
        End Try
    End Sub

End Module
