''' <summary>
''' The PGOOD, CTRL, Sync and VOUT windows against the stand-in chip: a command from the panel
''' reaches the chip, and the reopened window shows it again.
''' </summary>
Public Class SettingsWindowTests
    Implements IDisposable
    Public Sub New()
        Connect()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close_Windows()
    End Sub

    ''' <summary>
    ''' Pumps pending messages first so that a Close or Open has taken effect, then returns the
    ''' first MDI child of type T, or Nothing when none is open; the asserts on Nothing rely on
    ''' that.
    ''' </summary>
    Private Function Window(Of T As Form)() As T
        Application.DoEvents()
        For Each child As Form In MyProject.Forms.frm_Main.MdiChildren
            If TypeOf child Is T Then Return child
        Next
        Return Nothing
    End Function

    Private Function Chip(ByVal reg As Integer, ByVal hi As Integer, ByVal lo As Integer) As Integer
        Assert.True(I2C(0, reg, "R", hi, lo, Chip))
    End Function

    <Fact>
    Public Sub PGOOD_enable_reaches_the_chip_and_shows_on_reopen()
        Open_Window("PGOOD", 0)
        Window(Of frm_PGOOD)().swf_PGOOD.RaiseFSCommand("S_OTP", "1")
        Assert.Equal(1, Chip(&HFE0D, 2, 2))
        ' Close from the page must remove the window, so the reopen below builds a new one that
        ' can only show the value by reading it back.
        Window(Of frm_PGOOD)().swf_PGOOD.RaiseFSCommand("Close", "")
        Assert.Null(Window(Of frm_PGOOD)())
        Open_Window("PGOOD", 0)
        Assert.Equal("1", Window(Of frm_PGOOD)().swf_PGOOD.GetVariable("_root.OTP_OFF._visible"))
    End Sub

    <Fact>
    Public Sub PSON_reset_delay_reaches_the_chip_and_shows_on_reopen()
        Open_Window("PSOn", 0)
        Window(Of frm_PSON)().swf_PSON.RaiseFSCommand("Delay", "3")
        Assert.Equal(3, Chip(&HFE07, 2, 0))
        Window(Of frm_PSON)().swf_PSON.RaiseFSCommand("Close", "")
        Assert.Null(Window(Of frm_PSON)())
        Open_Window("PSOn", 0)
        Assert.Equal("3", Window(Of frm_PSON)().swf_PSON.GetVariable("_root.cmb_Delay.selectedIndex"))
    End Sub

    <Fact>
    Public Sub Sync_delay_reaches_the_chip_and_shows_on_reopen()
        Open_Window("SyncNFlag", 0)
        Window(Of frm_SyncSettings)().swf_SyncSettings.RaiseFSCommand("SIDel", "10")
        Assert.Equal(10, Chip(&HFE11, 7, 0))
        Window(Of frm_SyncSettings)().swf_SyncSettings.RaiseFSCommand("Close", "")
        Assert.Null(Window(Of frm_SyncSettings)())
        Open_Window("SyncNFlag", 0)
        Assert.Equal("10", Window(Of frm_SyncSettings)().swf_SyncSettings.GetVariable("_root.Delay_frm.cmb_delay.selectedIndex"))
    End Sub

    <Fact>
    Public Sub VOUT_clamps_a_bar_and_a_trim_above_VOUT_Max_and_writes_and_shows_the_clamp()
        ' The limit is set before the window opens, so opening it is what applies the clamp.
        VOUT_Max(0) = 12
        ' At 1024 codes per volt, 13 V is 13312.
        Dim raw As Integer = 13 * 1024                  ' VOUT_MARGIN_HIGH 13 V
        Assert.True(I2C(0, &H25, "W", 15, 0, raw))
        raw = 11 * 1024                                 ' VOUT_COMMAND 11 V and a trim of 3 V
        Assert.True(I2C(0, &H21, "W", 15, 0, raw))
        raw = 3 * 1024
        Assert.True(I2C(0, &H22, "W", 15, 0, raw))
        Open_Window("VOUT", 0)
        ' Opening the window alone rewrites the margin to 12 x 1024 = 12288.
        Assert.Equal(12 * 1024, Chip(&H25, 15, 0))
        Assert.Equal("64", Window(Of frm_VOUT)().swf_VOUT.GetVariable("ll_bar_3"))     ' 479 - 415
        Assert.Equal(1 * 1024, Chip(&H22, 15, 0))      ' the trim clamped to 12 - 11 V
        Assert.Equal("444", Window(Of frm_VOUT)().swf_VOUT.GetVariable("ll_0"))        ' and shown so
        Window(Of frm_VOUT)().swf_VOUT.RaiseFSCommand("Close", "")
        Assert.Null(Window(Of frm_VOUT)())
    End Sub
End Class
