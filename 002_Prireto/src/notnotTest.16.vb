Partial Public Class notnotTest
    Inherits System.Windows.Forms.Form

#Region "Start and connect"
    ''' <summary>
    ''' Start: fills the code lists, addresses, response-time and tCL lists, lists the COM ports and
    ''' restores the saved one, sets up the live and offline graphs and shows the model's panel.
    ''' </summary>
    Private Sub notnotTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Fill_PortExceptions()
        Fill_Pyrometer_ErrorCodes_and_StatusCodes()
        Fill_DeviceAddress()
        Add_ResponseTime()
        Add_ResponseTimePGM()
        Fill_TCLPGM_Portable()
        cmb_ResponseTime.Items.AddRange(SClr_Tau_Array.ToArray())
        cmb_tCL1.Items.AddRange(tCL_Array.ToArray())
        cmb_ResponseTime1PGM.Items.AddRange(Tau_Array_PGM.ToArray())
        cmb_tCL11PGM.Items.AddRange(Pyrometer_TCL.ToArray())
        cmb_tCL1P450.Items.AddRange(Pyrometer_TCL.ToArray())
        Get_ComPorts()
        Read_SaveSoftwareSettings()
        Zg1_Settings_OnFormLoad()
        Zg_Reocrd_Graph_BasicSettingsNew()
        Show_Model_GroupBox()
    End Sub

    ''' <summary>
    ''' Shows the panel of the connected model kind (P-GM, P450 / P250, or the fixed model) and
    ''' hides the other two.
    ''' </summary>
    Private Sub Show_Model_GroupBox()
        GroupBoxPGM.Visible = (modelName = "AST P-GM" Or modelName = "AST P-GM +")
        GroupBoxPortable.Visible = (modelName = "AST P450" Or modelName = "AST P250")
        groupBoxPrireto.Visible = Not (GroupBoxPGM.Visible Or GroupBoxPortable.Visible)
    End Sub

    Private Sub BW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW.DoWork
        ' A P450 / P250 is read by Timer1P450 (BWP450).
        If Not (modelName = "AST P450" Or modelName = "AST P250") Then Main2()
    End Sub
#End Region

End Class
