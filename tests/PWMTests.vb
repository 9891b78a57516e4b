Imports System.IO
Imports TotalPhase

''' <summary>
''' The PWM and SR settings windows on the stand-in chip, which starts at 250 kHz with OUTA rising
''' at 1.28 us and falling at 2.56 us.
''' </summary>
Public Class PWMTests
    Implements IDisposable
    Private ReadOnly _regs As String = Path.GetTempFileName()
    Private ReadOnly _kept As New Dictionary(Of String, Byte())   ' files beside the host before the test
    Private _placed As String                                      ' folder this test created beside the host

    Public Sub New()
        ' The register files are read beside the running executable, the test host under dotnet
        ' test: the shipped ones are put there for the test and what was there is put back after.
        Dim target As String = Path.Combine(Application.StartupPath, "Restricted", "Registers")
        If Not Directory.Exists(target) Then _placed = If(Directory.Exists(Path.GetDirectoryName(target)), target, Path.GetDirectoryName(target))
        Directory.CreateDirectory(target)
        For Each f As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Restricted", "Registers"))
            Dim dest As String = Path.Combine(target, Path.GetFileName(f))
            _kept(dest) = If(File.Exists(dest), File.ReadAllBytes(dest), Nothing)
            File.Copy(f, dest, True)
        Next
        File.WriteAllText(_regs, "33=00FA" & vbLf & "FE3E=10" & vbLf & "FE3F=20" & vbLf & "FE3C=40" & vbLf)
        Environment.SetEnvironmentVariable("AARDVARK_STUB_REGS", _regs)
        Connect()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close_Windows()
        Environment.SetEnvironmentVariable("AARDVARK_STUB_REGS", Nothing)
        File.Delete(_regs)
        For Each kept As KeyValuePair(Of String, Byte()) In _kept
            If kept.Value Is Nothing Then File.Delete(kept.Key) Else File.WriteAllBytes(kept.Key, kept.Value)
        Next
        If _placed IsNot Nothing Then Directory.Delete(_placed, True)
    End Sub

    ''' <summary>Reads a register straight from the chip, low byte first.</summary>
    Private Function Chip(ByVal reg As Integer, ByVal bytes As Integer) As Integer
        Dim ptr() As Byte = If(reg > 255, New Byte() {&HFE, CByte(reg And 255)}, New Byte() {CByte(reg)})
        Dim buf(15) As Byte
        AardvarkApi.aa_i2c_write(CInt(Device_Address(0, 0)), &H70, AardvarkI2cFlags.AA_I2C_NO_STOP, CUShort(ptr.Length), ptr)
        AardvarkApi.aa_i2c_read(CInt(Device_Address(0, 0)), &H70, AardvarkI2cFlags.AA_I2C_NO_FLAGS, CUShort(bytes), buf)
        Return buf(0) + 256 * If(bytes > 1, buf(1), 0)
    End Function

    Private Function Open(Of T As Form)(ByVal page As String) As T
        MyProject.Forms.frm_Main.Show()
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
