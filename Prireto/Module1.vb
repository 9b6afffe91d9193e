' Holds the program-wide state, shared through one module: serial port objects and settings, log
' file names, per-device names and emissivities, lists for model, serial number and tau data, and
' fixed message texts for port faults and pyrometer error and status codes. The two Fill_ routines
' load the indexed code tables, and they must run before any lookup in errorscodes, Statuscodes or
' portexcp, or the entries read back as Nothing. RemoveNull cuts a string short, and CenterForm
' sizes a form to the screen. HexString walks a string character by character and feeds each
' character's two-digit hex code to CheckSum, adding up the byte sum in totstrvalue.
Imports System.IO.Ports
Imports System.IO


Module Module1

    Public Model_Array As New ArrayList
    Public SerialNo_Array As New ArrayList
    Public SWVer_Array As New ArrayList
    Public modelName As String = ""
    ''' <summary>
    ''' The default speed matches the 19200 baud that Port below is built with.
    ''' </summary>
    Public BaudRate As Integer = 19200	
    ''' <summary>
    ''' This port is created with default settings; only Port below gets a fixed name and framing at
    ''' construction.
    ''' </summary>
    Public sp As New SerialPort
    Public timePgBar As New System.Windows.Forms.Timer()
    Public getModelNAme As Boolean = True
	Public LogFileSize As Double
    Public OldFileName As String
    Public NewFileName As String
    Public FileName As String
    Public FileNumber As Integer
    Public InitialFileName As String
    Public LogFilePath As String
    Public filenameWOExt As String
	Public Graphfilepath As String = ""
	Public ConnectedAddArrayList As New ArrayList
    Public startIndex As Integer
    ''' <summary>
    ''' Built at module start for COM2 at 19200 baud, no parity, 8 data bits and one stop bit.
    ''' Creating it does not open it, and WithEvents lets its events be bound with Handles clauses.
    ''' </summary>
    Public WithEvents Port As New SerialPort("COM2", 19200, Parity.None, 8, StopBits.One)
    Public Dev_BaudRate As Integer
	Public DeviceName1 As String = "Hot"
    Public DeviceName2 As String = "Cold"
    Public DeviceName3 As String = "Cold Outside"
    Public DeviceNo As Integer

    Public SingleColor_dev2 As String = "Single color"
    Public TwoColor_dev2 As String = "Two color"
    Public Thermopilestr_dev2 As String = "Thermopile"

    Public SingleColor_dev3 As String = "Single color"
    Public TwoColor_dev3 As String = "Two color"
    Public Thermopilestr_dev3 As String = "Thermopile"

    Public SingleColor As String = "Single color"
    Public TwoColor As String = "Two color"
    Public Thermopilestr As String = "Thermopile"

    Public Emissivity_Dev1 As Double
    Public Emissivity_Dev2 As Double
    Public Emissivity_Dev3 As Double
    Public PosScanning As Integer
    Dim iPos As String = ""
    Public ScanningTime As Integer = 1000
    Public ArrayDevName As New ArrayList
    Public strDeviceFilePath As String
    Public srFileReader As StreamReader

    Public ExcaptionCd As Integer
    Public ExcaptionPort_1 As String = "Error: Port is open, check COM !"
    Public ExcaptionPort_2 As String = "Error: Port is open, check COM !"
    Public ExcaptionPort_3 As String = "Error: No data from pyrometer , check COM !"
    Public ExcaptionPort_4 As String = "Error: Port does not exit, check COM !"
    Public Dev2_ExcaptionCd As Integer
    Public Dev2_ExcaptionPort_1 As String = "Error: Port is open, check COM !"
    Public Dev2_ExcaptionPort_2 As String = "Error: Port is open, check COM !"
    Public Dev2_ExcaptionPort_3 As String = "Error: No data from pyrometer , check COM !"
    Public Dev2_ExcaptionPort_4 As String = "Error: Port does not exit, check COM !"

    Public ErrorCode As Integer
    Public ErrCode1 As String = "Invalid check sum"
    Public ErrCode2 As String = "Unknown command"
    Public ErrCode3 As String = "Data Length Error"
    Public ErrCode4 As String = "ETX not Found"
    Public ErrCode5 As String = "Illegal Address"
    Public ErrCode6 As String = "More than 99 items were requested"
    Public ErrCode7 As String = "Unsuccessful write"
	Public ErrLogFile As String
    Public ErrCd As Integer ','(when error occurs, file is saved in this format)
    Public CompID As String = "XYZ" '(Company ID_D071_Set-up Data) 
    Public MsgMode As Integer			
    Public PortExpCd As Integer = 0	
    Public PortExpCd_1 As String = "Could not open the COM port.  Most likely it is already in use, has been removed, or is unavailable."
    Public PortExpCd_2 As String = "Could not open the COM port.  Most likely it is already in use, has been removed, or is unavailable."
    Public PortExpCd_3 As String = "Could not open the COM port.  Most likely it is already in use, has been removed, or is unavailable."
    Public PortExpCd_4 As String = "Could not open the COM port.  Most likely it is already in use, has been removed, or is unavailable."
    Public MsgLowEnergy As String = "Too Low Energy!"
	Public SClr_Tau_Array As New ArrayList
    Public TClr_Tau_Array As New ArrayList
    Public Therm_Tau_Array As New ArrayList
    Public T3_Tau_array As New ArrayList
    Public T3_814_Tau_array As New ArrayList
    Public ResponseTime As Integer
    Public Data_Array As New ArrayList
    Public stritem, testfile As String
    Public WriteSucessful As Boolean = False
    Public RecdValWoHex As Boolean = False
    Public ReadSixByte As Boolean = False
    Public ReadTenBytes As Boolean = False
    Public Read_from As String
    Public noofitems As Integer
    Public start As Integer = 6
    Public INCRT As Integer = 4
    Public str, str1, str2, strcmd, strRecdValue, strcal As String
    Public DeviceAdd As String = ""
    Public Add, SerialNo, SType As String
    Public strData As String = ""
    Public strchksum As String = ""
    Public strHex As String = ""
    Public ii As String = ""
    Public strItem1 As String = ""
    Public strItem2 As String = ""	
    Public strItem3 As String = ""
    ''' <summary>
    ''' Each array is sized to its highest code, so errorscodes(1..7), portexcp(1..4) and
    ''' Statuscodes(1..19) are the filled entries, and index 0 of each stays Nothing.
    ''' </summary>
    Public errorscodes(7) As String 'For pyrometer
    Public portexcp(4) As String 'dev1
    Public Statuscodes(19) As String 'For pyrometer
    Public PyroTemp As String = ""
    Public PyroTemp1 As String = ""
    Public cmd_Segment14 As String = "0E00"

    Public strSTX As Integer
    Public strETX As Integer
    Public strACK As Integer
    Public strNAK As Integer
    Public FindEtxPos As Integer
    Public strChkSum_RecdString As String = ""
    Public totstrvalue As String
    ''' <summary>
    ''' The port list is read once, when the module is first used, so ports attached afterwards are
    ''' not in it until GetPortNames is called again.
    ''' </summary>
    Public ports() As String = IO.Ports.SerialPort.GetPortNames 'To display Portnames in combobox'
    Public keepLoopAlive As Boolean = True
    Public SWVersion As String = "XYZ Prireto 1.0.0"
    Public CompanyName As String = ("XYZ")


    ''' <summary>
    ''' Fills portexcp(1) to portexcp(4) so a port exception code can be turned into text by
    ''' indexing. Calling it again only rewrites the same four entries.
    ''' </summary>
    Public Sub Fill_PortExceptions()
        'port exception codes
        'dev1
        portexcp(1) = "Port does not exist, check sp !"
        portexcp(2) = "The current instance of the SerialPort is already open."
        portexcp(3) = "Access is denied to the port"
        portexcp(4) = "Error: Port does not exit, check COM !"
    End Sub
    ''' <summary>
    ''' Fills errorscodes(1..7) and Statuscodes(1..19) so a numeric pyrometer code indexes its
    ''' message directly. For example, status 3 reads "Big difference between brightness (Too Low
    ''' Energy)".
    ''' </summary>
    Public Sub Fill_Pyrometer_ErrorCodes_and_StatusCodes()
        errorscodes(1) = "Invalid check sum"
        errorscodes(2) = "Unknown command"
        errorscodes(3) = "Data length error"
        errorscodes(4) = "ETX not found"
        errorscodes(5) = "Illegal Address"
        errorscodes(6) = "More than 99 items were requested"
        errorscodes(7) = "Unsuccessful write"

        Statuscodes(1) = "Signal is lower than sensor sensitivity"
        Statuscodes(2) = "Out of range due to T brightness minimum"
        Statuscodes(3) = "Big difference between brightness (Too Low Energy)"
        Statuscodes(4) = "Amplifier in saturation"
        Statuscodes(5) = "Amplifier can’t setup stable gain"
        Statuscodes(6) = "Sharp brightness jump"
        Statuscodes(7) = "Non stable object measurement"
        Statuscodes(8) = "No model number"
        Statuscodes(9) = "Device not calibrated"
        Statuscodes(10) = "Gain factor test not done"
        Statuscodes(11) = "Internal temperature warning"
        Statuscodes(12) = "DMA overflow"
        Statuscodes(13) = "Thermopile ambient temperature too low"
        Statuscodes(14) = "Thermopile ambient temperature too high"
        Statuscodes(15) = "Pyrometer in testing mode"
        Statuscodes(16) = "Pilot light ON"
        Statuscodes(17) = "Measurement below lower basic range"
        Statuscodes(18) = "Measurement exceeds upper basic range"
        Statuscodes(19) = "Pyrometer in warm up period"
    End Sub

    ''' <summary>
    ''' Copies the input one character at a time and stops at the first character whose code is 20,
    ''' dropping it and everything after it. For example, "12.5" &amp; Chr(20) &amp; "xx" gives
    ''' "12.5". Text without that character comes back whole, and empty input gives "".
    ''' </summary>
    Public Function RemoveNull(ByVal strInput As String) As String
        Dim Temp As String
        Dim i As Integer
        Temp = ""
        For i = 1 To Len(strInput)
            If Mid(strInput, i, 1) = Chr(20) Then Exit For
            Temp = Temp & Mid(strInput, i, 1)
        Next
        RemoveNull = Temp
    End Function

    ''' <summary>
    ''' Places the form at the screen origin and sizes it to the primary screen's working area, so
    ''' it covers the desktop apart from areas such as the taskbar.
    ''' </summary>
    Public Sub CenterForm(ByVal frm As Form, Optional ByVal parent As Form = Nothing)
        Dim ptForm As Point = New Point(0, 0)
        With frm
            .Location = ptForm
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
    End Sub
    ''' <summary>
    ''' Reads the first two characters of its argument as a two-digit hexadecimal number, upper or
    ''' lower case, and returns its value. For example, "3F" gives 3*16 + 15 = 63 and "0a" gives 10.
    ''' </summary>
    Function CheckSum(ByVal strChkSum) As Long
        Dim TopVal, BottomVal As Integer
        Dim top As String
        Dim bottom As String

        top = Mid(strChkSum, 1, 1)

        Select Case top
            ' Digits go through CInt and letters A to F map to 10 to 15. Because top is a String,
            ' the number is stored as text here and turned back into an Integer below.
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9" : top = CInt(top)
            Case "A", "a" : top = 10
            Case "B", "b" : top = 11
            Case "C", "c" : top = 12
            Case "D", "d" : top = 13
            Case "E", "e" : top = 14
            Case "F", "f" : top = 15
        End Select
        bottom = Mid(strChkSum, 2, 1)

        Select Case bottom
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9" : bottom = CInt(bottom)
            Case "A", "a" : bottom = 10
            Case "B", "b" : bottom = 11
            Case "C", "c" : bottom = 12
            Case "D", "d" : bottom = 13
            Case "E", "e" : bottom = 14
            Case "F", "f" : bottom = 15
        End Select

        TopVal = CInt(top)
        BottomVal = CInt(bottom)
        ' Low digit plus sixteen times the high digit; "FF" reaches the maximum of 15 + 240 = 255.
        Return CLng(BottomVal * 1 + TopVal * 16)

    End Function

    ''' <summary>
    ''' Sums the character codes of the trimmed string. Each code is written as two hex digits and
    ''' decoded again by CheckSum, so the total left in the shared totstrvalue equals the plain sum
    ''' of the codes. For example, "AB" gives 41 and 42, that is 65 + 66 = 131.
    ''' </summary>
    Public Function HexString(ByVal EvalString) As String
        Dim Count As Integer
        Dim StrLength As Integer
        Dim sThisHexChar As String
        Dim hexcode As String
        Dim FinalString As String = ""
        ' totstrvalue is a String. Assigning 0 and then adding numbers to it uses late-bound
        ' conversion, so after the loop it holds the decimal text of the sum, such as "131".
        totstrvalue = 0
        hexcode = 0
        'Make sure there is no leading or trailing spaces
        EvalString = Trim(EvalString)
        StrLength = Len(EvalString)
        For Count = 1 To StrLength
            ' PadLeft keeps codes below 16 at two digits, so a tab (code 9) becomes "09". Without
            ' it, CheckSum would find no second digit to read.
            sThisHexChar = Hex(Asc(Mid(EvalString, Count, 1))).PadLeft(2, "0"c)
            FinalString = FinalString & " " & Hex(Asc(Mid(EvalString, Count, 1)))
            ' This addition runs on every character, so the total grows with string length. A
            ' 40-character string of "A" adds up to 40 * 65 = 2600.
            totstrvalue = totstrvalue + CheckSum(sThisHexChar)

        Next Count
        StrLength = Nothing
        Count = Nothing
        FinalString = Nothing
        sThisHexChar = Nothing
        hexcode = Nothing
        Return (HexString)
    End Function

End Module
