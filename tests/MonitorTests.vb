''' <summary>
''' Monitor and Flags and Readings on the stand-in chip at 70h (locked, so the scan opens Monitor),
''' with readings and flag bits given through its register file.
''' </summary>
Public Class MonitorTests
    Implements IDisposable

    Public Sub New()
        ' Monitor: VF 1024, VS 1296, CS1 1296 codes, READ_IOUT 20 A. Flags: STATUS_BYTE VOUT OV,
        ' flag register 2 OT, latched flag register 2 OTW, first flag previous OVP / current CS1 OCP.
        ' Readings: READ_VIN 12 V (linear11), READ_VOUT 5 V (linear16).
        Connect(registers:="FEAC=0400" & vbLf & "FEAA=0510" & vbLf & "FEA7=0510" & vbLf & "8C=F050" & vbLf &
                             "78=20" & vbLf & "FEA1=02" & vbLf & "FEA4=01" & vbLf & "FEA6=41" & vbLf &
                             "88=F030" & vbLf & "8B=1400" & vbLf)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close_Windows()
    End Sub

    ''' <summary>Lets the active window's timer poll the chip.</summary>
    Private Sub Poll()
        Dim until As DateTime = DateTime.Now.AddMilliseconds(400)
        Do While DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Function Flags_Window() As frm_IndFlags
        Open_Window("Indicators", 0)
        Poll()
        Return MyProject.Forms.frm_Main.MdiChildren.OfType(Of frm_IndFlags)().Single(Function(f) f.Text = "..345-70h: Flags and Readings")
    End Function

    <Fact>
    Public Sub Monitor_shows_the_readings_and_writes_the_chosen_rate()
        Dim monitor As frm_Monitor_Main = MyProject.Forms.frm_Main.MdiChildren.OfType(Of frm_Monitor_Main)().Single()
        Load_Default_Board(0)                                            ' as the scan window does: nominals of a locked part
        Poll()
        Assert.Equal("39.5 V", monitor.swf_Monitor.GetVariable("_root.lbl_IPV.text"))    ' 1024 / 1296.2 x 50 V
        Assert.Equal("24 V", monitor.swf_Monitor.GetVariable("_root.lbl_VS.text"))       ' 1296 / 2592.4 x 48 V
        Assert.Equal("12.5 A", monitor.swf_Monitor.GetVariable("_root.lbl_CS1.text"))    ' 1296 / 2592.4 x 25 A
        Assert.Equal("20 A", monitor.swf_Monitor.GetVariable("_root.lbl_CS2.text"))
        monitor.swf_Monitor.RaiseFSCommand("Rate", "3")
        Assert.Equal(3, Chip(&HFE65, 1))
    End Sub

    <Fact>
    Public Sub Flags_and_Readings_shows_set_flags_and_readings_in_their_units()
        Dim window As frm_IndFlags = Flags_Window()
        Assert.Equal("10", window.swf_Flag1.GetVariable("_root.r3._x"))                 ' l2 VOUT OV = bit 5
        Assert.Equal("220", window.swf_Flag1.GetVariable("_root.r4._x"))
        Assert.Equal("10", window.swf_Flag9.GetVariable("_root.r2._x"))                 ' l1 OT = bit 1
        Assert.Equal("12 V", window.swf_Ind1.GetVariable("_root.reading.text"))
        Assert.Equal("5 V", window.swf_Ind5.GetVariable("_root.reading.text"))
    End Sub

    <Fact>
    Public Sub Latched_view_reads_the_latched_flags_and_Apply_shows_the_first_flag()
        Dim window As frm_IndFlags = Flags_Window()
        window.rdbtn_LF.Checked = True
        window.btn_LF.PerformClick()
        Poll()
        Assert.Equal("10", window.swf_Flag9.GetVariable("_root.r1._x"))                 ' latched OTW
        Assert.Equal("220", window.swf_Flag9.GetVariable("_root.r2._x"))
        window.btn_Apply.PerformClick()
        Assert.Equal("Previous : OVP", window.lbl_PFF.Text)
        Assert.Equal("Current : CS1 OCP", window.lbl_CFF.Text)
    End Sub
End Class
