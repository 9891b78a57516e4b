''' <summary>
''' Part lock, chip password and EEPROM, on the stand-in chip at 70h (locked, password FFFF).
''' </summary>
Public Class LockTests

    Private Function Window_Captioned(ByVal caption As String) As Form
        ' SingleOrDefault gives Nothing when no MDI child has the caption and throws if two do.
        ' Each caption passed in must therefore name at most one open window.
        Return MyProject.Forms.frm_Main.MdiChildren.Where(Function(f) f.Text = caption).SingleOrDefault()
    End Function

    Private Sub Type_Password(ByVal keypad As AxShockwaveFlashObjects.AxShockwaveFlash, ByVal digits As String)
        ' The keypad is cleared first so digits left from an earlier entry don't join this one. An
        ' empty string sends only clear_all and enter.
        keypad.RaiseFSCommand("clear_all", "")
        For Each digit As Char In digits
            keypad.RaiseFSCommand("number", digit)
        Next
        keypad.RaiseFSCommand("enter", "")
    End Sub

    <Fact>
    Public Sub Keypad_refuses_a_wrong_password_and_unlocks_with_the_right_one()
        Connect()
        ' With Remember Password (Board 32) off, the lock button leaves the unlock to the keypad
        ' window looked up below.
        Board(32, 0) = 0
        MyProject.Forms.frm_Link.btn_PartLock.PerformClick()
        ' Captions name the device by its address, 70h here.
        Dim pwd As frm_Pwd = Window_Captioned("..345-70h: Chip Password")
        Type_Password(pwd.swf_Pwd, "")                          ' Enter with no digit is ignored
        Assert.False(pwd.lbl_warn.Visible)
        Type_Password(pwd.swf_Pwd, "1234")
        ' Get_Val refreshes Chip_Password(1) from the chip, so the flag checked is the chip's own
        ' lock state.
        Get_Val("Chip Password Flag", 0)
        Assert.Equal(0, Chip_Password(1, 0))
        Assert.True(pwd.lbl_warn.Visible)
        Type_Password(pwd.swf_Pwd, "FFFF")
        Get_Val("Chip Password Flag", 0)
        Assert.Equal(1, Chip_Password(1, 0))
        Assert.NotNull(Window_Captioned("..345-70h: Setup"))
        Close_Windows()
    End Sub

    <Fact>
    Public Sub Lock_Unlock_unlocks_with_the_remembered_password_then_locks_and_closes_the_windows()
        Connect()
        Board(32, 0) = 1
        Board(33, 0) = &HFFFF
        ' With Remember Password on and the stored password FFFF, the first call unlocks without
        ' the keypad, sets Part_Lock and opens Setup. The second call below locks the part again.
        Lock_Unlock("Setup")
        Assert.Equal(1, Part_Lock(0))
        Assert.NotNull(Window_Captioned("..345-70h: Setup"))
        Lock_Unlock("Setup")
        Get_Val("Chip Password Flag", 0)
        Assert.Equal(0, Chip_Password(1, 0))
        Assert.Equal(0, Part_Lock(0))
        Assert.Null(Window_Captioned("..345-70h: Setup"))
        Assert.NotNull(Window_Captioned("..345-70h: Monitor"))
        Close_Windows()
    End Sub

    <Fact>
    Public Sub Reset_window_changes_the_password_of_its_own_device_and_the_new_one_unlocks()
        ' Two devices are connected: index 0 at 70h and index 1 at 71h.
        Connect("2")
        Board(32, 0) = 1
        Board(33, 0) = &HFFFF
        Lock_Unlock("Setup")
        Open_Window("Reset Chip Password", 0)
        Dim reset As frm_Reset = Window_Captioned("..345-70h: Reset Password")
        ' Moving the link bar to index 1 checks that the reset window keeps working on 70h, where
        ' it was opened, and not on the device now selected.
        MyProject.Forms.frm_Link.cmb_MultiDev.SelectedIndex = 1 ' the link bar moved on to 71h
        ' The sequence types the old password FFFF, then the new one 1234, each after an empty
        ' Enter that must be ignored. The window closes itself after the second.
        Type_Password(reset.swf_Pwd, "")                        ' Enter with no digit, at each step
        Type_Password(reset.swf_Pwd, "FFFF")
        Type_Password(reset.swf_Pwd, "")
        Type_Password(reset.swf_Pwd, "1234")
        Assert.True(reset.IsDisposed)
        MyProject.Forms.frm_Link.cmb_MultiDev.SelectedIndex = 0
        ' Locks 70h and asks to unlock it again while the remembered password is still the old
        ' FFFF. The test then expects the keypad window for 70h, where 1234 is typed.
        Lock_Unlock("Setup")
        Lock_Unlock("Setup")
        Dim pwd As frm_Pwd = Window_Captioned("..345-70h: Chip Password")
        Type_Password(pwd.swf_Pwd, "1234")
        Get_Val("Chip Password Flag", 0)
        Assert.Equal(1, Chip_Password(1, 0))
        Close_Windows()
    End Sub

    <Fact>
    Public Sub Nominals_follow_the_lock_state_of_their_own_device()
        Connect("2")
        Board(32, 0) = 1
        Board(33, 0) = &HFFFF
        Lock_Unlock("Setup")                                    ' 70h unlocked, 71h still locked
        ' Refreshes the flag of device 1 (71h), which stays locked because only 70h was unlocked.
        ' Cal_Nom(1) works from that device's state.
        Get_Val("Chip Password Flag", 1)
        Board(5, 1) = 3
        Board(6, 1) = 1
        Cal_Nom(1)
        Assert.Equal(48.0, CDbl(Output_Voltage(1, 1)))          ' the defaults, not (3 + 1) / 1
        Close_Windows()
    End Sub

    <Fact>
    Public Sub Board_settings_saved_to_the_part_come_back()
        Connect()
        Board(1, 0) = 4
        Board(3, 0) = 5
        Board(33, 0) = &H1234
        Save_Board_EEPROM(0)
        Board(1, 0) = 0
        Board(3, 0) = 0
        Board(33, 0) = 0
        ' Reads page B3h back into EEPROM_GUI_Val. Its first three bytes are the 1 2 3 marker that
        ' Save_Board_EEPROM writes ahead of the entries.
        EEPROM(0, &HB3, "R", 511, 0)
        Assert.Equal({1, 2, 3}, {EEPROM_GUI_Val(0, 1, 0), EEPROM_GUI_Val(1, 1, 0), EEPROM_GUI_Val(2, 1, 0)})
        Load_Board_EEPROM(0)
        ' Board 33, the remembered password, is stored in the page too, so 1234h comes back
        ' together with the ratios.
        Assert.Equal({4.0, 5.0, &H1234}, {Board(1, 0), Board(3, 0), Board(33, 0)})
    End Sub

    <Fact>
    Public Sub EEPROM_window_writes_a_page_that_reads_back()
        Connect()
        Open_Window("EEPROM", 0)
        Dim page As frm_EEPROM = Window_Captioned("..345-70h: EEPROM Access")
        ' A page that was never written reads 255 in its first byte.
        Assert.Equal("255", page.lv_dec.Items(0).SubItems(1).Text)
        page.txbx_Input.Text = "Hi"
        page.cmb_Apply.PerformClick()
        ' Clearing the shared buffer makes Reload show what the chip holds, not what Apply left in
        ' memory.
        Array.Clear(EEPROM_GUI_Val, 0, EEPROM_GUI_Val.Length)
        page.cmb_Reload.PerformClick()
        ' "Hi" is stored as its character codes, H = 72 and i = 105, with 0 in the byte after.
        Assert.Equal({"72", "105", "0"}, {page.lv_dec.Items(0).SubItems(1).Text, page.lv_dec.Items(1).SubItems(1).Text, page.lv_dec.Items(2).SubItems(1).Text})
        page.txbx_Input.Text = ""                               ' every character deleted by hand
        Assert.Equal("0", page.lv_dec.Items(0).SubItems(1).Text)
        page.cmb_Apply.PerformClick()
        page.cmb_Reload.PerformClick()
        Assert.Equal("0", page.lv_dec.Items(0).SubItems(1).Text)
        Close_Windows()
    End Sub
End Class
