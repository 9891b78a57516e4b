''' <summary>
''' Startup, the scan window, the window navigator and the I2C spy, through the program's own
''' windows with the stand-in adapter.
''' </summary>
Public Class StartupTests

    ''' <summary>
    ''' Each test starts with the data files in place and the main window shown.
    ''' </summary>
    Public Sub New()
        Place_Data_Files()
        MyProject.Forms.frm_Main.Show()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Startup_loads_the_maps_shows_the_panels_and_the_scan_connects_the_chip()
        Environment.SetEnvironmentVariable("AARDVARK_STUB", "1")
        Close_Windows()
        ' Clearing the maps first means the asserts below only pass if the splash chain loads them
        ' again.
        Array.Clear(Reg, 0, Reg.Length) : Array.Clear(Freq_Look, 0, Freq_Look.Length) : Array.Clear(OTW_Val, 0, OTW_Val.Length)
        ' Hiding the scan window before the splash shows lets startup run through to a fresh scan.
        MyProject.Forms.frm_Devices.Hide()
        MyProject.Forms.frm_Splash.Show()
        Application.DoEvents()

        Assert.Equal("VOUT_COMMAND", Reg(&H21, 0))
        Assert.Equal(&HF8C3, CInt(Freq_Look(0, 7)))     ' 97.5 kHz
        Assert.Equal(625.0!, Freq_Look(1, 63))
        Assert.NotEqual(0.0!, OTW_Val(3, 255))
        ' The form name is the failure message, so a failing assert names the hidden panel.
        For Each panel As Form In New Form() {MyProject.Forms.frm_Link, MyProject.Forms.frm_Tools, MyProject.Forms.frm_Win_Navi, MyProject.Forms.frm_Struct_Navi, MyProject.Forms.frm_DashBoard, MyProject.Forms.frm_Devices}
            Assert.True(panel.Visible, panel.Name)
        Next
        Assert.Equal(1, MyProject.Forms.frm_Devices.clb_Devices.Items.Count)
        Assert.EndsWith(" 70h", CStr(MyProject.Forms.frm_Devices.clb_Devices.Items(0)))

        MyProject.Forms.frm_Devices.btn_Connect.PerformClick()
        Application.DoEvents()
        ' A chip found by the scan gives real mode with one device whose address column 2 holds
        ' 70h.
        Assert.False(Simulation_Mode)
        Assert.Equal(1, Num_Dev)
        Assert.Equal(&H70L, Device_Address(0, 2))
        Assert.Contains(MyProject.Forms.frm_Main.MdiChildren, Function(w) w.Text = "..345-70h: Monitor")
        Assert.Contains("..345-70h: Monitor", MyProject.Forms.frm_Win_Navi.lst_Win.Items.Cast(Of String))
        Assert.Equal(4.0, Board(1, 0))                  ' the default board file's primary turns
    End Sub

    <Fact>
    Public Sub A_chip_whose_ID_reads_4150h_is_scanned_as_an_ADP1050()
        ' Dev_Type is shared by every test in this serial run; the Finally puts ADP1051 back even
        ' when an assert fails.
        Try
            Connect("1", "AD=4150")
            Assert.Equal("ADP1050", Dev_Type)
            Assert.Equal("ADP1050", MyProject.Forms.frm_Tools.lblrf.Text)
        Finally
            Dev_Type = "ADP1051"
        End Try
    End Sub

    <Fact>
    Public Sub With_no_adapter_Connect_gives_simulation_mode_whose_board_a_chip_found_later_does_not_inherit()
        Close_Windows()
        ' This test does not go through Connect, so the register map is loaded here.
        Load_Reg_Map()
        Environment.SetEnvironmentVariable("AARDVARK_STUB", "0")
        MyProject.Forms.frm_Devices.Hide()              ' showing it again runs a new scan
        MyProject.Forms.frm_Devices.Show()
        Application.DoEvents()
        Assert.Equal(0, MyProject.Forms.frm_Devices.clb_Devices.Items.Count)

        MyProject.Forms.frm_Devices.btn_Connect.PerformClick()
        Application.DoEvents()
        Assert.True(Simulation_Mode)
        Assert.Equal(&HFA, Reg_Value(&H33, 0))          ' FREQUENCY_SWITCH from Simulation.51s
        Assert.Equal("Simulation", MyProject.Forms.frm_Tools.lblrf.Text)
        Assert.False(MyProject.Forms.frm_Devices.Visible)

        Board(33, 0) = &H1234                           ' a password remembered in simulation
        ' Switching the stub back on and connecting again keeps the same process state, so the
        ' reset of Board row 33 must come from that connect path.
        Environment.SetEnvironmentVariable("AARDVARK_STUB", "1")
        MyProject.Forms.frm_Devices.Show()
        Application.DoEvents()
        MyProject.Forms.frm_Devices.btn_Connect.PerformClick()
        Application.DoEvents()
        Assert.False(Simulation_Mode)
        Assert.Equal(0.0, Board(33, 0))                 ' is not handed to the chip found next
    End Sub

    <Fact>
    Public Sub Navigator_adds_removes_and_ignores_an_unknown_caption()
        ' Clearing the list first keeps the final assert independent of windows left by earlier
        ' tests.
        MyProject.Forms.frm_Win_Navi.lst_Win.Items.Clear()
        MyProject.Forms.frm_Win_Navi.Add_Win("..345-70h: Setup")
        MyProject.Forms.frm_Win_Navi.Add_Win("..345-70h: Monitor")
        MyProject.Forms.frm_Win_Navi.Del_Win("..345-70h: Setup")
        ' A caption that was never added, here for 71h, is ignored without error.
        MyProject.Forms.frm_Win_Navi.Del_Win("..345-71h: Setup")
        Assert.Equal(New String() {"..345-70h: Monitor"}, MyProject.Forms.frm_Win_Navi.lst_Win.Items.Cast(Of String).ToArray())
    End Sub

    <Fact>
    Public Sub Spy_logs_a_read_only_while_Read_is_ticked_and_not_paused()
        ' Connect provides device 0 at 70h for the I2C calls below.
        Connect()
        Dim data As Integer
        MyProject.Forms.frm_Spy.Show()
        MyProject.Forms.frm_Spy.lv.Items.Clear()
        MyProject.Forms.frm_Spy.ckbx_Read.Checked = True
        I2C(0, &H21, "R", 15, 0, data)
        Assert.Equal(1, MyProject.Forms.frm_Spy.lv.Items.Count)
        ' A ListView item's SubItems include the item itself, so one logged read fills seven
        ' columns.
        Assert.Equal(7, MyProject.Forms.frm_Spy.lv.Items(0).SubItems.Count)

        ' Neither the paused read nor the read after Read is unticked may add a row.
        MyProject.Forms.frm_Spy.ckbx_Pause.Checked = True
        I2C(0, &H21, "R", 15, 0, data)
        MyProject.Forms.frm_Spy.ckbx_Pause.Checked = False
        MyProject.Forms.frm_Spy.ckbx_Read.Checked = False
        I2C(0, &H21, "R", 15, 0, data)
        MyProject.Forms.frm_Spy.Close()
        Assert.Equal(1, MyProject.Forms.frm_Spy.lv.Items.Count)
    End Sub
End Class
