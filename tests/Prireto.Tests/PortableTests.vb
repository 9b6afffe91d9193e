Imports Prireto

' The portable models' panels of Prireto's main form (P-GM, P450 / P250), driven as the program
' joins them, with the simulator (stubs/PyroSim, pgm.txt or p450.txt) as the device.
Public Class PortableTests
    Inherits MainFormTests

    ''' <summary>
    ''' Connect waits on the P-GM serial box, while the internal temperature of 35 comes later from
    ''' the reading loop, so it is waited for on its own.
    ''' </summary>
    <Fact>
    Public Sub PGM_Connect_ShowsPanelWithInternalTemperatureAndLists()
        Using dev As New Device("pgm.txt", "/dev/ttyUSB71")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srnoPGM.Text)
            Assert.True(WaitFor(Function() form.txt_inttempPGM.Text = "35"))
            Assert.True(form.GroupBoxPGM.Visible)
            Assert.Equal("AST P-GM", form.txt_modelnoPGM.Text)
            Assert.Equal("556677", form.txt_srnoPGM.Text)
            Assert.Equal("12.03", form.txt_swverPGM.Text)
            Assert.Equal("300°C...2000°C", form.txt_basicrangePGM.Text)
            Assert.Equal("2 mSec", form.cmb_ResponseTime1PGM.Items(0))
            ' Index 12 is the thirteenth tCL choice in the list.
            Assert.Equal("25 Sec.", form.cmb_tCL11PGM.Items(12))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub PGM_EmissivityAndUnit_WrittenAndShownBack()
        Using dev As New Device("pgm.txt", "/dev/ttyUSB72")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srnoPGM.Text)
            form.txt_emissPGM.Value = 0.9D
            Raise(form.txt_emissPGM, "OnLostFocus")
            ' Flag_Write_Emissivity is cleared once the write is done, so waiting for False puts
            ' the emissivity write before the unit change below.
            Assert.True(WaitFor(Function() Not form.Flag_Write_Emissivity))
            Assert.True(Received(dev, "WD0400010384"))
            form.cmbUnitPGM.SelectedIndex = 1
            Raise(form.cmbUnitPGM, "OnSelectionChangeCommitted")
            Assert.True(Received(dev, "WD0201010001"))
            ' The basic range is shown again in Fahrenheit: 300 °C times 9/5 plus 32 is 572 °F,
            ' and 2000 °C gives 3632 °F.
            Assert.True(WaitFor(Function() form.txt_basicrangePGM.Text = "572°F...3632°F"))
            ' The emissivity set before the unit change must still show 0.9 afterwards.
            Assert.Equal(0.9D, form.txt_emissPGM.Value)
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub P450_Connect_ShowsPanelWithParameters()
        Using dev As New Device("p450.txt", "/dev/ttyUSB73")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srnoP450.Text)
            Assert.True(WaitFor(Function() form.txt_inttempP450.Text = "35"))
            Assert.True(form.GroupBoxPortable.Visible)
            Assert.Equal("AST P450", form.txt_modelnoP450.Text)
            Assert.Equal("667788", form.txt_srnoP450.Text)
            Assert.Equal("12.03", form.txt_swverP450.Text)
            Assert.Equal("300°C...2000°C", form.txt_basicrangeP450.Text)
            Assert.Equal(0.95D, form.txt_emissP450.Value)
            Assert.Equal("°C", form.cmbUnitP450.Text)
            Assert.Equal("Off", form.cmb_tCL1P450.Text)
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub P450_EmissivityTCLAndUnit_WrittenAndShownBack()
        Using dev As New Device("p450.txt", "/dev/ttyUSB74")
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srnoP450.Text)
            form.txt_emissP450.Value = 0.9D
            Raise(form.txt_emissP450, "OnLostFocus")
            Assert.True(WaitFor(Function() Not form.Flag_Write_Emissivity))
            Assert.True(Received(dev, "WD0400010384"))
            form.cmb_tCL1P450.SelectedIndex = 2
            Raise(form.cmb_tCL1P450, "OnSelectionChangeCommitted")
            ' Each write has its own flag, and each is waited on before the next change, so the
            ' three writes do not overlap.
            Assert.True(WaitFor(Function() Not form.Flag_Write_tCL))
            Assert.True(Received(dev, "WD0303010002"))
            form.cmbUnitP450.SelectedIndex = 1
            Raise(form.cmbUnitP450, "OnSelectionChangeCommitted")
            ' The unit write ends when the range shows 572°F...3632°F and Flag_Write_Unit is
            ' cleared; the emissivity and tCL chosen before must survive it.
            Assert.True(WaitFor(Function() form.txt_basicrangeP450.Text = "572°F...3632°F" AndAlso Not form.Flag_Write_Unit))
            Assert.Equal(0.9D, form.txt_emissP450.Value)
            Assert.Equal(2, form.cmb_tCL1P450.SelectedIndex)
            Close(form)
        End Using
    End Sub

    ''' <summary>
    ''' The saved file is loaded back, so saving must come before loading; the file is deleted only
    ''' after the form is closed.
    ''' </summary>
    <Fact>
    Public Sub P450_EventsMemory_ShowSaveLoadClearClose()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "events" & Guid.NewGuid().ToString("N") & ".txt")
        Using dev As New Device("p450.txt", "/dev/ttyUSB75"), boxes As New Dialogs()
            Dim form As frmPrireto = Connect(dev, Function(f) f.txt_srnoP450.Text)
            form.rdShowEvents.PerformClick()
            Assert.Equal("3", form.lblEventsP450.Text)

            Using AnswerFileDialog(form.SaveFileDialog1, file)
                form.rdSaveallEvents.PerformClick()
            End Using
            ' The first saved row is compared whole, with its fields separated by tabs.
            Assert.Equal("1" & vbTab & "12/03/24" & vbTab & "10:15:00" & vbTab & "1200" & vbTab & "0.95", IO.File.ReadAllLines(file)(0))

            Using AnswerFileDialog(form.OpenFileDialog1P450, file)
                form.rdLoadEvents.PerformClick()
            End Using
            Assert.Equal(3, form.ListViewRecordP450.Items.Count)
            Assert.Equal("13/03/24", form.ListViewRecordP450.Items(2).SubItems(1).Text)
            Assert.Equal(3, form.zgRecordAllP450.GraphPane.CurveList(0).Points.Count)
            Assert.True(form.TabControlP450.Visible)

            ' Clearing the memory waits on a question that Dialogs answers Yes, so the event count
            ' drops to 0.
            boxes.Answer = DialogResult.Yes
            form.rdClearMem.PerformClick()
            Assert.Equal("0", form.lblEventsP450.Text)

            form.rdClose.PerformClick()
            Assert.False(form.TabControlP450.Visible)
            Close(form)
        End Using
        IO.File.Delete(file)
    End Sub

End Class
