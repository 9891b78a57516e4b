Partial Public Class frm_PWM50
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The stored times, drawing positions, picture and labels (rise, fall, rise modulation, fall
    ''' modulation) of one output; n is its output slot, so its edges are 2n and 2n + 1.
    ''' </summary>
    Private Sub Output_Parts(ByVal output As String, ByRef n As Integer, ByRef t(,) As Single, ByRef x(,) As Single, _
                             ByRef swf As AxShockwaveFlashObjects.AxShockwaveFlash, ByRef lbl() As Label)
        Select Case output
            Case "OUTA" : n = 0 : t = OUTA_T : x = OUTA_X : swf = swf_OUTA : lbl = New Label() {lbl_AR, lbl_AF, lbl_ARM, lbl_AFM}
            Case "OUTB" : n = 1 : t = OUTB_T : x = OUTB_X : swf = swf_OUTB : lbl = New Label() {lbl_BR, lbl_BF, lbl_BRM, lbl_BFM}
            Case "SR1" : n = 4 : t = SR1_T : x = SR1_X : swf = swf_SR1 : lbl = New Label() {lbl_1R, lbl_1F, lbl_1RM, lbl_1FM}
            Case "SR2" : n = 5 : t = SR2_T : x = SR2_X : swf = swf_SR2 : lbl = New Label() {lbl_2R, lbl_2F, lbl_2RM, lbl_2FM}
        End Select
    End Sub

    ''' <summary>
    ''' Draws how far each edge of the output may move: MH later or ML earlier with modulation (by
    ''' its sign), and the VSB step both ways; the label names what moves it.
    ''' </summary>
    Public Sub Setup_Mods(ByVal output As String)
        Dim n As Integer, t(,) As Single = Nothing, x(,) As Single = Nothing, swf As AxShockwaveFlashObjects.AxShockwaveFlash = Nothing, lbl() As Label = Nothing
        Output_Parts(output, n, t, x, swf, lbl)
        For e As Integer = 0 To 1
            Dim m As Boolean = ModE(2 * n + e, Me.Name), neg As Boolean = ModS(2 * n + e, Me.Name)
            Dim vs As Single = IIf(VSBE(2 * n + e, Me.Name) <> 0, Time_2_X(VSBM(1, Me.Name) / 1000) - 50, 0)
            swf.SetVariable("_root." & Mid("RF", e + 1, 1) & "MH._x", x(e, Me.Name) + IIf(m And Not neg, MH(Me.Name), 0) + vs)
            swf.SetVariable("_root." & Mid("RF", e + 1, 1) & "ML._x", x(e, Me.Name) - IIf(m And neg, ML(Me.Name), 0) - vs)
            lbl(2 + e).Text = IIf(m, IIf(vs <> 0, "M + VSB", "M"), IIf(vs <> 0, "VSB", ""))
        Next
    End Sub

    ''' <summary>
    ''' Draws the output's edges at their x positions, shows their times and marks the settings
    ''' as changed.
    ''' </summary>
    Public Sub Setup_Waves(ByVal output As String)
        Dim n As Integer, t(,) As Single = Nothing, x(,) As Single = Nothing, swf As AxShockwaveFlashObjects.AxShockwaveFlash = Nothing, lbl() As Label = Nothing
        Output_Parts(output, n, t, x, swf, lbl)
        swf.SetVariable("_root.RE._x", x(0, Me.Name))
        swf.SetVariable("_root.FE._x", x(1, Me.Name))
        swf.SetVariable("_root.OV._visible", Overflow(n, Me.Name))
        lbl(0).Text = "TR = " & t(0, Me.Name) & " us"
        lbl(1).Text = "TF = " & t(1, Me.Name) & " us"
        Setup_Mods(output)
        Setup_Label(output)
    End Sub

    ''' <summary>
    ''' Lists the eight modulation limit codes as times at the current frequency (halved for a
    ''' full bridge, as in Setup_Mod) and selects the stored code.
    ''' </summary>
    Public Sub Setup_Mod_Cmb()
        Dim code As Integer = ModH(1, Me.Name)
        cmb_ModH.Items.Clear()
        For ind As Integer = 0 To 7
            cmb_ModH.Items.Add(Mod_Conversion(ind, SwitchFreq_Val(Me.Name)) / IIf(Full_Bridge(Me.Name), 2, 1))
        Next
        cmb_ModH.SelectedIndex = code
    End Sub

    ''' <summary>
    ''' A new frequency moves every edge drawing and changes the modulation times, so the window is
    ''' set up again from the stored values.
    ''' </summary>
    Private Sub cmb_Freq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Freq.SelectedIndexChanged
        SwitchFreq_Reg(Me.Name) = cmb_Freq.SelectedIndex
        SwitchFreq_Val(Me.Name) = SF_Conversion(cmb_Freq.SelectedIndex, Me.Name)
        Setup_Label("SF")
        Setup_Mod()
        Win_Setup()
    End Sub

    Private Sub ckbx_Full_Bridge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_Full_Bridge.CheckedChanged
        Full_Bridge(Me.Name) = ckbx_Full_Bridge.Checked
        Setup_Mod_Cmb()
    End Sub

    ''' <summary>
    ''' The first eight boxes set ModE and the negative ones ModS, for edges 0 to 3 (OUTA, OUTB)
    ''' and 8 to 11 (SR1, SR2).
    ''' </summary>
    Private Sub ckbx_Mod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles ckbx_ATRM.CheckedChanged, ckbx_ATFM.CheckedChanged, ckbx_BTRM.CheckedChanged, ckbx_BTFM.CheckedChanged, _
                ckbx_1TRM.CheckedChanged, ckbx_1TFM.CheckedChanged, ckbx_2TRM.CheckedChanged, ckbx_2TFM.CheckedChanged, _
                ckbx_ATRMN.CheckedChanged, ckbx_ATFMN.CheckedChanged, ckbx_BTRMN.CheckedChanged, ckbx_BTFMN.CheckedChanged, _
                ckbx_1TRMN.CheckedChanged, ckbx_1TFMN.CheckedChanged, ckbx_2TRMN.CheckedChanged, ckbx_2TFMN.CheckedChanged
        Dim box As Integer = Array.IndexOf(New CheckBox() {ckbx_ATRM, ckbx_ATFM, ckbx_BTRM, ckbx_BTFM, ckbx_1TRM, ckbx_1TFM, ckbx_2TRM, ckbx_2TFM, _
                            ckbx_ATRMN, ckbx_ATFMN, ckbx_BTRMN, ckbx_BTFMN, ckbx_1TRMN, ckbx_1TFMN, ckbx_2TRMN, ckbx_2TFMN}, sender)
        Dim edge As Integer = New Integer() {0, 1, 2, 3, 8, 9, 10, 11}(box Mod 8)
        If box < 8 Then ModE(edge, Me.Name) = sender.Checked Else ModS(edge, Me.Name) = sender.Checked
        Setup_Mods(New String() {"OUTA", "OUTB", "OUTC", "OUTD", "SR1", "SR2"}(edge \ 2))
    End Sub

    ''' <summary>
    ''' Edge commands from the pictures, as frm_PWM's swf_OUTB_FSCommand does for OUTB.
    ''' </summary>
    Private Sub swf_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) _
                Handles swf_OUTA.FSCommand, swf_OUTB.FSCommand, swf_SR1.FSCommand, swf_SR2.FSCommand
        Dim n As Integer, t(,) As Single = Nothing, x(,) As Single = Nothing, swf As AxShockwaveFlashObjects.AxShockwaveFlash = Nothing, lbl() As Label = Nothing
        Dim period As Single = 1000 / SwitchFreq_Val(Me.Name)
        Output_Parts(Mid(sender.Name, 5), n, t, x, swf, lbl)
        Select Case e.command
            Case "RE" : t(0, Me.Name) = X_2_Time(e.args)
            Case "FE" : t(1, Me.Name) = X_2_Time(e.args)
            Case "RL" : t(0, Me.Name) = Math.Round(IIf(t(0, Me.Name) > 0.004, t(0, Me.Name) - 0.005, 0), 3)
            Case "RR" : t(0, Me.Name) = Math.Round(IIf(t(0, Me.Name) < period - 0.004, t(0, Me.Name) + 0.005, period), 3)
            Case "FL" : t(1, Me.Name) = Math.Round(IIf(t(1, Me.Name) > 0.004, t(1, Me.Name) - 0.005, 0), 3)
            Case "FR" : t(1, Me.Name) = Math.Round(IIf(t(1, Me.Name) < period - 0.004, t(1, Me.Name) + 0.005, period), 3)
        End Select
        x(0, Me.Name) = Time_2_X(t(0, Me.Name))
        x(1, Me.Name) = Time_2_X(t(1, Me.Name))
        Setup_Waves(Mid(sender.Name, 5))
    End Sub

    ''' <summary>
    ''' PWMD slots 0, 1, 4 and 5 are the disable boxes of OUTA, OUTB, SR1 and SR2.
    ''' </summary>
    Private Sub ckbx_D_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles ckbx_DA.CheckedChanged, ckbx_DB.CheckedChanged, ckbx_D1.CheckedChanged, ckbx_D2.CheckedChanged
        PWMD(Array.IndexOf(New CheckBox() {ckbx_DA, ckbx_DB, Nothing, Nothing, ckbx_D1, ckbx_D2}, sender), Me.Name) = sender.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub

    Private Sub ckbx_PulseSkip_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_PulseSkip.CheckedChanged
        PulseSkip(Me.Name) = ckbx_PulseSkip.Checked
        ' The threshold can be edited only while pulse skipping is on.
        cmb_ts.Enabled = ckbx_PulseSkip.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub

    ''' <summary>
    ''' Shows the time between the two chosen edges (item i is edge slot i). The AUX items have no
    ''' edge in this window.
    ''' </summary>
    Private Sub cmb_DeltaT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles cmb_DeltaT1.SelectedIndexChanged, cmb_DeltaT2.SelectedIndexChanged
        Dim t()(,) As Single = {OUTA_T, OUTB_T, OUTC_T, OUTD_T, SR1_T, SR2_T}
        Dim i1 As Integer = cmb_DeltaT1.SelectedIndex, i2 As Integer = cmb_DeltaT2.SelectedIndex
        If i1 < 0 Or i1 > 11 Or i2 < 0 Or i2 > 11 Then
            lbl_deltaT.Text = ""
        Else
            lbl_deltaT.Text = "T = " & Math.Round(Math.Abs(t(i2 \ 2)(i2 Mod 2, Me.Name) - t(i1 \ 2)(i1 Mod 2, Me.Name)), 3) & " us"
        End If
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        frm_Win_Navi.Del_Win(Me.Text)
        Me.Close()
    End Sub
End Class
