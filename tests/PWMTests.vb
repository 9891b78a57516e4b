''' <summary>
''' The PWM and SR settings windows on the stand-in chip, which starts at 250 kHz with OUTA rising
''' at 1.28 us and falling at 2.56 us.
''' </summary>
Public Class PWMTests
    Implements IDisposable

    Public Sub New()
        Connect(registers:="33=00FA" & vbLf & "FE3E=10" & vbLf & "FE3F=20" & vbLf & "FE3C=40" & vbLf)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close_Windows()
    End Sub

    Private Function Open(Of T As Form)(ByVal page As String) As T
        Open_Window(page, 0)
        Application.DoEvents()
        Return MyProject.Forms.frm_Main.MdiChildren.OfType(Of T)().Single()
    End Function

    <Fact>
    Public Sub Opening_frm_PWM_shows_the_chips_frequency_and_edges()
        Dim pwm As frm_PWM = Open(Of frm_PWM)("PWM_SR")
        Assert.Equal("250", pwm.cmb_Freq.Text)
        Assert.Equal("TR = 1.28 us", pwm.lbl_AR.Text)
        Assert.Equal("TF = 2.56 us", pwm.lbl_AF.Text)
        Assert.Equal("114", pwm.swf_OUTA.GetVariable("_root.RE._x"))     ' 1.28 of 4 us on x 50..250
    End Sub

    <Fact>
    Public Sub Frequency_edge_disable_and_pulse_skip_applied_reach_the_chip()
        Dim pwm As frm_PWM = Open(Of frm_PWM)("PWM_SR")
        pwm.cmb_Freq.SelectedIndex = 17                                 ' 173.5 kHz
        pwm.swf_OUTA.RaiseFSCommand("FE", "150")                        ' 100 of 200 x = 2.88 us
        pwm.ckbx_DC.Checked = True
        pwm.ckbx_PulseSkip.Checked = True
        pwm.btn_Apply.PerformClick()
        Assert.Equal(&HF95B, Chip(&H33, 2))
        Assert.Equal(&H24, Chip(&HFE3F, 1))                             ' 576 x 5 ns = &H240
        Assert.Equal(&H4, Chip(&HFE53, 1))
        Assert.Equal(&H80, Chip(&HFE3C, 1) And &H80)
    End Sub

    <Fact>
    Public Sub An_edge_moved_on_frm_PWM50_and_applied_reaches_the_chip()
        Dim pwm As frm_PWM50 = Open(Of frm_PWM50)("PWM_SR50")
        pwm.swf_SR1.RaiseFSCommand("RE", "150")                         ' 100 of 200 x = 2 us
        pwm.btn_Apply.PerformClick()
        Assert.Equal(&H19, Chip(&HFE4A, 1))                             ' 400 x 5 ns = &H190
    End Sub
End Class
