' Loads one PWM configuration into this form and converts between timing values and horizontal
' drawing positions. The shared settings arrays are indexed by Me.Name, so each open instance
' reads only its own slot. Win_Setup copies stored flags, indices and times into the controls,
' turns each channel's two edge times into X positions with Time_2_X, and then calls the combo and
' wave setup helpers. X_2_Time reverses Time_2_X and snaps the result to 0.005 steps. Setup_Label
' refreshes a label and marks the form as having unapplied changes.
Partial Public Class frm_PWM50
    Inherits System.Windows.Forms.Form

    Private Sub Win_Setup()
        ckbx_PulseSkip.Checked = PulseSkip(Me.Name)
        ' Each channel stores a start and end time (index 0 and 1), and both are converted with
        ' the current switching frequency. The frequency must therefore already be set before this
        ' runs.
        OUTA_X(0, Me.Name) = Time_2_X(OUTA_T(0, Me.Name))
        OUTA_X(1, Me.Name) = Time_2_X(OUTA_T(1, Me.Name))
        OUTB_X(0, Me.Name) = Time_2_X(OUTB_T(0, Me.Name))
        OUTB_X(1, Me.Name) = Time_2_X(OUTB_T(1, Me.Name))
        SR1_X(0, Me.Name) = Time_2_X(SR1_T(0, Me.Name))
        SR1_X(1, Me.Name) = Time_2_X(SR1_T(1, Me.Name))
        SR2_X(0, Me.Name) = Time_2_X(SR2_T(0, Me.Name))
        SR2_X(1, Me.Name) = Time_2_X(SR2_T(1, Me.Name))
        cmb_Freq.Text = cmb_Freq.Items(SwitchFreq_Reg(Me.Name))
        ckbx_ATRM.Checked = ModE(0, Me.Name)
        ckbx_ATFM.Checked = ModE(1, Me.Name)
        ckbx_BTRM.Checked = ModE(2, Me.Name)
        ckbx_BTFM.Checked = ModE(3, Me.Name)
        ckbx_1TRM.Checked = ModE(8, Me.Name)
        ckbx_1TFM.Checked = ModE(9, Me.Name)
        ckbx_2TRM.Checked = ModE(10, Me.Name)
        ckbx_2TFM.Checked = ModE(11, Me.Name)
        ckbx_ATRMN.Checked = ModS(0, Me.Name)
        ckbx_ATFMN.Checked = ModS(1, Me.Name)
        ckbx_BTRMN.Checked = ModS(2, Me.Name)
        ckbx_BTFMN.Checked = ModS(3, Me.Name)
        ckbx_1TRMN.Checked = ModS(8, Me.Name)
        ckbx_1TFMN.Checked = ModS(9, Me.Name)
        ckbx_2TRMN.Checked = ModS(10, Me.Name)
        ckbx_2TFMN.Checked = ModS(11, Me.Name)
        ckbx_ARVS.Checked = VSBE(0, Me.Name)
        ckbx_AFVS.Checked = VSBE(1, Me.Name)
        ckbx_BRVS.Checked = VSBE(2, Me.Name)
        ckbx_BFVS.Checked = VSBE(3, Me.Name)
        ckbx_1RVS.Checked = VSBE(8, Me.Name)
        ckbx_1FVS.Checked = VSBE(9, Me.Name)
        ckbx_2RVS.Checked = VSBE(10, Me.Name)
        ckbx_2FVS.Checked = VSBE(11, Me.Name)
        ckbx_ARVSN.Checked = VSBS(0, Me.Name)
        ckbx_AFVSN.Checked = VSBS(1, Me.Name)
        ckbx_BRVSN.Checked = VSBS(2, Me.Name)
        ckbx_BFVSN.Checked = VSBS(3, Me.Name)
        ckbx_1RVSN.Checked = VSBS(8, Me.Name)
        ckbx_1FVSN.Checked = VSBS(9, Me.Name)
        ckbx_2RVSN.Checked = VSBS(10, Me.Name)
        ckbx_2FVSN.Checked = VSBS(11, Me.Name)
        ' A zero overflow value clears the box and any other value checks it; indexes 2 and 3 are
        ' not shown here.
        ckbx_O1.Checked = IIf(Overflow(0, Me.Name) = 0, False, True)
        ckbx_O2.Checked = IIf(Overflow(1, Me.Name) = 0, False, True)
        ckbx_O5.Checked = IIf(Overflow(4, Me.Name) = 0, False, True)
        ckbx_O6.Checked = IIf(Overflow(5, Me.Name) = 0, False, True)

        Setup_Mod_Cmb()
        Setup_Waves("OUTA")
        Setup_Waves("OUTB")
        Setup_Waves("SR1")
        Setup_Waves("SR2")

        ' If VSBM(0) is 1, the first item is picked, otherwise the second. The chosen item is then
        ' written back into VSBM(1).
        cmb_VSBT.Text = cmb_VSBT.Items(IIf(VSBM(0, Me.Name) = 1, 0, 1))
        VSBM(1, Me.Name) = cmb_VSBT.Items(IIf(VSBM(0, Me.Name) = 1, 0, 1))
        cmb_dly.Text = cmb_dly.Items(SR_Delay(Me.Name))
        ' The threshold combo is usable only while pulse skipping is on.
        cmb_ts.Enabled = PulseSkip(Me.Name)
        cmb_ts.Text = cmb_ts.Items(PS_Threshold(Me.Name))
        ckbx_Full_Bridge.Checked = Full_Bridge(Me.Name)
        ckbx_DA.Checked = PWMD(0, Me.Name)
        ckbx_DB.Checked = PWMD(1, Me.Name)
        ckbx_D1.Checked = PWMD(4, Me.Name)
        ckbx_D2.Checked = PWMD(5, Me.Name)

        ckbx_AFBOP.Checked = IIf(FBOP(0, Me.Name) = 0, False, True)
        ckbx_BFBOP.Checked = IIf(FBOP(1, Me.Name) = 0, False, True)
        ckbx_1FBOP.Checked = IIf(FBOP(4, Me.Name) = 0, False, True)
        ckbx_2FBOP.Checked = IIf(FBOP(5, Me.Name) = 0, False, True)

        ' Odd indexes in the DTAS arrays drive the checkboxes, where nonzero means checked. The
        ' even index just below each one holds that edge's combo index.
        ckb_B_TR.Checked = IIf(OUT_AB_DTAS(7, Me.Name) = 0, False, True)
        ckb_B_TF.Checked = IIf(OUT_AB_DTAS(5, Me.Name) = 0, False, True)
        ckb_A_TR.Checked = IIf(OUT_AB_DTAS(3, Me.Name) = 0, False, True)
        ckb_A_TF.Checked = IIf(OUT_AB_DTAS(1, Me.Name) = 0, False, True)
        ckb_S2_TR.Checked = IIf(SR_12_DTAS(7, Me.Name) = 0, False, True)
        ckb_S2_TF.Checked = IIf(SR_12_DTAS(5, Me.Name) = 0, False, True)
        ckb_S1_TR.Checked = IIf(SR_12_DTAS(3, Me.Name) = 0, False, True)
        ckb_S1_TF.Checked = IIf(SR_12_DTAS(1, Me.Name) = 0, False, True)

        cmb_B_TR.SelectedIndex = OUT_AB_DTAS(6, Me.Name)
        cmb_B_TF.SelectedIndex = OUT_AB_DTAS(4, Me.Name)
        cmb_A_TR.SelectedIndex = OUT_AB_DTAS(2, Me.Name)
        cmb_A_TF.SelectedIndex = OUT_AB_DTAS(0, Me.Name)
        cmb_S2_TR.SelectedIndex = SR_12_DTAS(6, Me.Name)
        cmb_S2_TF.SelectedIndex = SR_12_DTAS(4, Me.Name)
        cmb_S1_TR.SelectedIndex = SR_12_DTAS(2, Me.Name)
        cmb_S1_TF.SelectedIndex = SR_12_DTAS(0, Me.Name)
    End Sub

    Function Time_2_X(ByVal time As Single) As Single
        ' Clamps the time to one switching period, 1000 / frequency. With a frequency of 500, the
        ' period is 2, so a time of 3 becomes 2.
        If time > 1000 / SwitchFreq_Val(Me.Name) Then time = 1000 / SwitchFreq_Val(Me.Name)
        ' Maps one period onto X from 50 to 250. Example: frequency 500 and time 1 give
        ' 1*200*500/1000 + 50 = 150.
        Time_2_X = ((time * 200 * SwitchFreq_Val(Me.Name)) / 1000) + 50
    End Function
    Function X_2_Time(ByVal x As Single) As Single
        ' Inverts Time_2_X but does not clamp. Example: x = 150.3 at frequency 500 gives 1.003,
        ' then 1.003/5 = 0.2006 rounds to 0.201, and times 5 gives 1.005.
        X_2_Time = ((x - 50) * 1000) / (200 * SwitchFreq_Val(Me.Name))
        X_2_Time = Math.Round(X_2_Time / 5, 3)
        X_2_Time *= 5
        ' The final rounding removes floating-point residue left by the multiply.
        X_2_Time = Math.Round(X_2_Time, 3)
    End Function
    Sub Setup_Label(ByVal label As String)
        ' Only "SF" updates text, showing the period in us, for example 500 gives "2 us". Any
        ' other label still falls through to the change flag below.
        Select Case label
            Case "SF"
                lbl_SF.Text = 1000 / SwitchFreq_Val(Me.Name) & " us"
        End Select
        ' Marks unapplied changes and swaps the Apply button image to index 0 of the main form's
        ' list.
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
End Class
