Imports SPCalibr

''' <summary>The device-address tool against the simulated device.</summary>
Public Class AddressToolTests

    ''' <summary>
    ''' Called twice in the test, so the second call reads the device again at its new address.
    ''' </summary>
    Private Shared Sub Connect(form As frmPyroAddress, device As Device)
        form.cmbComPorts.SelectedItem = device.PortName
        form.btnConnect.PerformClick()
    End Sub

    <Fact>
    Public Sub ValidAddressIsWrittenAndTheDeviceAnswersThere()
        ' Dialogs answers each question Yes, so the address write is confirmed.
        Using boxes As New Dialogs With {.Answer = DialogResult.Yes}, device As New Device("single.txt"), form As New frmPyroAddress
            form.Show()
            Connect(form, device)
            Assert.Equal("01", form.txt_old_address.Text)
            Assert.Equal("123456", form.txtSerialNo.Text)
            Assert.Equal("Single color", form.txtSensorType.Text)
            form.txt_new_address.Text = "abc"
            form.btt_Write.PerformClick()
            form.txt_new_address.Text = "256"
            form.btt_Write.PerformClick()
            ' The first captured text comes before the bad entries, so Skip(1) leaves the two
            ' rejections in order: abc is not a number, and 256 lies above 255.
            Assert.Equal({"Enter valid device address", "Address range is within 1 to 255"}, boxes.Texts.Skip(1).ToArray())
            form.txt_new_address.Text = "12"
            form.btt_Write.PerformClick()
            Assert.Contains("New device Address is : 12 Write sucessfully.", boxes.Texts)
            Connect(form, device)
            Assert.Equal("12", form.txt_old_address.Text)
            Assert.Equal("12.03", form.txtSWVersion.Text)
            form.btt_X_SPC.PerformClick()
        End Using
    End Sub
End Class
