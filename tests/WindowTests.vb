''' <summary>
''' Device windows reached the way a user reaches them: through Open_Window and the FSCommand of a
''' window's own page, on the stand-in chip at 70h.
''' </summary>
Public Class WindowTests

    ''' <summary>
    ''' Single on this list asserts both that the window exists and that it was not opened twice.
    ''' </summary>
    Private Function Windows_Captioned(ByVal caption As String) As List(Of Form)
        Return MyProject.Forms.frm_Main.MdiChildren.Where(Function(f) f.Text = caption).ToList()
    End Function

    <Fact>
    Public Sub Setup_page_command_opens_the_named_window_once_for_the_device()
        Connect()
        Open_Window("Setup", 0)
        Dim setup As frm_Setup_Main = Windows_Captioned("..345-70h: Setup").Single()
        Assert.Equal("51", setup.swf_Setup.GetVariable("_root.dev"))
        ' Raising VIN twice must still leave one VIN window, so the second command reuses the
        ' first.
        setup.swf_Setup.RaiseFSCommand("VIN", "")
        setup.swf_Setup.RaiseFSCommand("VIN", "")
        Dim vin As Form = Windows_Captioned("..345-70h: VIN Settings").Single()
        Assert.IsType(Of frm_VIN)(vin)
        ' The window's Name is the device index as text, which is what Close_Windows matches with
        ' IsNumeric.
        Assert.Equal("0", vin.Name)
        Close_Windows()
    End Sub

    <Fact>
    Public Sub Monitor_Flags_Readings_opens_the_flags_window_beside_it()
        Connect()
        Dim monitor As frm_Monitor_Main = Windows_Captioned("..345-70h: Monitor").Single()
        ' The flags window opens beside the Monitor without replacing or duplicating it.
        monitor.swf_Monitor.RaiseFSCommand("Flags_Readings", "")
        Assert.IsType(Of frm_IndFlags)(Windows_Captioned("..345-70h: Flags and Readings").Single())
        Assert.Single(Windows_Captioned("..345-70h: Monitor"))
        Close_Windows()
    End Sub

    <Fact>
    Public Sub A_window_opened_again_becomes_the_active_one_for_its_device()
        Connect("2")
        Open_Window("Registers", 0)
        Open_Window("Registers", 1)
        ' Reopening an existing window activates it, and activation sets Selected_ID to that
        ' window's device; DoEvents lets activation run before each assert.
        Open_Window("Registers", 0)
        Application.DoEvents()
        Assert.Equal(0, Selected_ID)
        Open_Window("Registers", 1)
        Application.DoEvents()
        Assert.Equal(1, Selected_ID)
        Close_Windows()
    End Sub

    <Fact>
    Public Sub Register_Map_writes_a_value_and_reads_it_back()
        Connect()
        Open_Window("Registers", 0)
        Dim regs As frm_Registers = Windows_Captioned("..345-70h: Register Map").Single()
        Dim item As ListViewItem = regs.lv_Reg.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "21 h")
        Assert.Equal("VOUT_COMMAND", item.SubItems(1).Text)
        item.Selected = True
        ' The value is typed as hex with no suffix, so 1234 is written as &H1234.
        regs.txbx_Value.Text = "1234"
        regs.btn_Write.PerformClick()
        Dim data As Integer
        I2C(0, &H21, "R", 15, 0, data)
        Assert.Equal(&H1234, data)
        ' After the write, the row shows the value read back with an h suffix.
        Assert.Equal("1234h", item.SubItems(3).Text)
        Close_Windows()
    End Sub
End Class
