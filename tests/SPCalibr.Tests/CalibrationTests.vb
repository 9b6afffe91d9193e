Imports SPCalibr

''' <summary>The calibration form's jobs, behind the password form, against the simulated device.</summary>
Public Class CalibrationTests

    ''' <summary>
    ''' Shows a new calibration form, selects port and model, then presses Connect; the caller's
    ''' Using block disposes the form it returns.
    ''' </summary>
    Private Shared Function Connect(device As Device, model As String) As frmSPCalibr_rev1
        Dim form As New frmSPCalibr_rev1
        form.Show()
        form.cmbComPorts.SelectedItem = device.PortName
        form.cmbModel.SelectedItem = model
        form.btnConnect.PerformClick()
        Return form
    End Function

    ' The device answers at address 12, whose hex form 0C differs from the decimal one.
    <Fact>
    Public Sub ConnectShowsTheDeviceInCalibrationMode()
        Using boxes As New Dialogs, device As New Device("single10.txt"), form = Connect(device, "Others")
            ' On connect the form writes 0006 with the same WD1200 frame head that disconnect and
            ' closing write with 0004.
            Assert.True(Sent(device, "0CWD1200010006"))
            Assert.Equal("PELNELIN SIM 1C", form.txtModelNo.Text)
            Assert.Equal("123457", form.txtSerialNo.Text)
            Assert.Equal("12.03", form.txtSWVersion.Text)
            Assert.Equal("Single color", form.txtSensorType.Text)
            Assert.Equal(0.95D, form.txtEmissivity1.Value)
            ' WaitFor asserts on timeout itself, so it needs no Assert around it.
            WaitFor(Function() form.txtTemperature1_SPC.Text = "1000")
            form.btt_X_SPC.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub ConnectWithoutPortAsksForOne()
        ' No Device exists here, so no port is selected before Connect.
        Using boxes As New Dialogs, form As New frmSPCalibr_rev1
            form.Show()
            form.cmbModel.SelectedItem = "Others"
            form.btnConnect.PerformClick()
            Assert.Contains("Please, select a correct COM Port", boxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub AfterAFailedConnectTheNextOneScansAgain()
        Using boxes As New Dialogs, form As New frmSPCalibr_rev1
            ' This Device lives only while Show runs, so the port list is filled from it and the
            ' port is gone before the first connect.
            Using device As New Device("single.txt")
                form.Show()
            End Using
            form.cmbComPorts.SelectedItem = "/dev/ttyUSB51"
            form.cmbModel.SelectedItem = "Others"
            form.btnConnect.PerformClick()
            Assert.False(form.btt_X_SPC.Enabled)
            Using device As New Device("single.txt")
                ' A new Device serves the port again, and this connect must find it rather than
                ' keep the earlier failure.
                form.btnConnect.PerformClick()
                Assert.True(form.btt_X_SPC.Enabled)
                form.btt_X_SPC.PerformClick()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LiveTemperatureShowsTheDeviceStatus()
        Using boxes As New Dialogs, device As New Device("tests/SPCalibr.Tests/status.txt"), form = Connect(device, "Others")
            ' While the device reports that status, the temperature box stays empty.
            WaitFor(Function() form._StatusBar1_Panel1.Text = strStatusCd_3)
            Assert.Equal("", form.txtTemperature1_SPC.Text)
            form.btt_X_SPC.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub StepButtonsWriteTheCalibrationValueWithinItsRange()
        Using boxes As New Dialogs, device As New Device("single.txt"), form = Connect(device, "Others")
            form.btt_Up1.PerformClick()
            ' One step up gives 3C8, and the written frame ends with those hex digits padded to
            ' four, 03C8.
            Assert.Equal("3C8", form.txt_hex.Text)
            Assert.True(Sent(device, "01WD1C000103C8"))
            ' With 10 in the box the step is refused with the range message and the text stays 10.
            form.txt_hex.Text = "10"
            form.btt_Up1.PerformClick()
            Assert.Equal("10", form.txt_hex.Text)
            Assert.Contains("The range is from 1 to 10000!", boxes.Texts)
            form.btt_X_SPC.PerformClick()
        End Using
    End Sub

    ' A two-colour device switched to two colour: the ratio and the second calibration value are written.
    ' Connected after a single-colour device and before it again, each shows its own value: a ratio
    ' above 1 after the single-colour limits, an emissivity below 0.75 after the two-colour ones.
    <Fact>
    Public Sub TwoColourWritesRatioAndSecondCalibrationValue()
        Using boxes As New Dialogs, device As New Device("two.txt"), first As New Device("single.txt", "/dev/ttyUSB52"), form = Connect(first, "Others")
            ' 0.5 is typed while the single-colour device is connected and is expected back when
            ' that device is connected again.
            form.txtEmissivity1.Value = 0.5D
            form.btt_X_SPC.PerformClick()
            form.cmbComPorts.SelectedItem = device.PortName
            form.btnConnect.PerformClick()
            Assert.Equal(1.02D, form.txtEmissivity1.Value)
            Assert.True(form.Rdbtt_TwoClr.Checked)
            form.Rdbtt_SingleClr.PerformClick()
            Assert.True(Sent(device, "01WD0204010000"))
            form.Rdbtt_TwoClr.PerformClick()
            Assert.True(Sent(device, "01WD0204010001"))
            ' Setting Value alone writes the ratio; btt_DN2 then steps the second calibration
            ' value, written at 1C01 rather than the 1C00 used for the first.
            form.txtEmissivity1.Value = 1.05D
            Assert.True(Sent(device, "01WD040101041A"))
            form.btt_DN2.PerformClick()
            Assert.True(Sent(device, "01WD1C010103F0"))
            form.btt_X_SPC.PerformClick()
            form.cmbComPorts.SelectedItem = first.PortName
            form.btnConnect.PerformClick()
            Assert.Equal(0.5D, form.txtEmissivity1.Value)
            form.btt_X_SPC.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub EmissivityChangeIsWritten()
        Using boxes As New Dialogs, device As New Device("single.txt"), form = Connect(device, "Others")
            ' The change is written as soon as Value is set, without raising any event.
            form.txtEmissivity1.Value = 0.9D
            Assert.True(Sent(device, "01WD0400010384"))
            form.btt_X_SPC.PerformClick()
        End Using
    End Sub

    ' G2: the value comes from the user's temperature against the brightness temperature.
    <Fact>
    Public Sub G2SetWritesTheValueForTheUserTemperature()
        Using boxes As New Dialogs, device As New Device("g2.txt"), form = Connect(device, "G2")
            WaitFor(Function() form.txtTemperature1_SPC.Text = "1000")
            ' The user's 1100 is set against the 1000 the device shows; the result 256 goes into
            ' txt_hex1 and is written padded to four digits, 0256.
            form.txt_userTemperature.Value = 1100
            form.btt_set.PerformClick()
            Assert.Equal("256", form.txt_hex1.Text)
            Assert.True(Sent(device, "01WD1C00010256"))
            form.btt_X_SPC.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub DisconnectSwitchesTheDeviceBackAndClosesThePort()
        Using boxes As New Dialogs, device As New Device("single.txt"), form = Connect(device, "Others")
            form.btt_X_SPC.PerformClick()
            Assert.True(Sent(device, "01WD1200010004"))
            Assert.True(form.btnConnect.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheFormSwitchesTheDeviceBack()
        Using boxes As New Dialogs, device As New Device("single.txt"), form = Connect(device, "Others")
            ' Application.DoEvents lets the closing handlers run before the log is checked for the
            ' 0004 frame.
            form.Close()
            Application.DoEvents()
            Assert.True(Sent(device, "01WD1200010004"))
        End Using
    End Sub
End Class
