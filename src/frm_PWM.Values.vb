' Reads this form's PWM settings through Get_Val and displays them, with every setting array keyed
' by the form's Name so each form keeps its own copy. Get_Values must fully succeed before
' Win_Setup copies the arrays into checkboxes and combo boxes and turns stored edge times into
' horizontal positions. Time_2_X and X_2_Time convert between times and x positions for the
' waveforms, mapping one switching period (1000 / SwitchFreq_Val) onto x = 50 to x = 250.
' Variable_Change and the Apply button image are shared: Get_Values clears the flag and shows
' image 1, while Setup_Label sets it and shows image 0.
Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

    Private Sub Get_Values()
        ' Each read must return True; the first failure exits at once, so Win_Setup never runs on
        ' a partial set and the change flag and Apply image stay as they were.
        If Not Get_Val("SwitchFreq", Me.Name) Then Exit Sub
        If Not Get_Val("Full Bridge", Me.Name) Then Exit Sub

        If Not Get_Val("Modulation", Me.Name) Then Exit Sub
        If Not Get_Val("ModH", Me.Name) Then Exit Sub

        If Not Get_Val("OUTA_R", Me.Name) Then Exit Sub
        If Not Get_Val("OUTA_F", Me.Name) Then Exit Sub
        If Not Get_Val("OUTB_R", Me.Name) Then Exit Sub
        If Not Get_Val("OUTB_F", Me.Name) Then Exit Sub
        If Not Get_Val("OUTC_R", Me.Name) Then Exit Sub
        If Not Get_Val("OUTC_F", Me.Name) Then Exit Sub
        If Not Get_Val("OUTD_R", Me.Name) Then Exit Sub
        If Not Get_Val("OUTD_F", Me.Name) Then Exit Sub
        If Not Get_Val("SR1_R", Me.Name) Then Exit Sub
        If Not Get_Val("SR1_F", Me.Name) Then Exit Sub
        If Not Get_Val("SR2_R", Me.Name) Then Exit Sub
        If Not Get_Val("SR2_F", Me.Name) Then Exit Sub

        If Not Get_Val("Pulse Skip", Me.Name) Then Exit Sub
        If Not Get_Val("PS Threshold", Me.Name) Then Exit Sub

        If Not Get_Val("FB Open Loop", Me.Name) Then Exit Sub

        If Not Get_Val("PWMD", Me.Name) Then Exit Sub
        If Not Get_Val("VS Mod", Me.Name) Then Exit Sub
        If Not Get_Val("VS Enable", Me.Name) Then Exit Sub

        If Not Get_Val("DTUpdate", Me.Name) Then Exit Sub
        If Not Get_Val("DTScale", Me.Name) Then Exit Sub
        If Not Get_Val("DTAvgT", Me.Name) Then Exit Sub
        If Not Get_Val("DTThresh", Me.Name) Then Exit Sub
        If Not Get_Val("DT", Me.Name) Then Exit Sub

        If Not Get_Val("SR Delay", Me.Name) Then Exit Sub

        If Not Get_Val("Overflow", Me.Name) Then Exit Sub

        If Not Get_Val("OUT_AB_DTAS", Me.Name) Then Exit Sub
        If Not Get_Val("OUT_CD_DTAS", Me.Name) Then Exit Sub
        If Not Get_Val("SR_12_DTAS", Me.Name) Then Exit Sub
        If Not Get_Val("Duty Cycle Reading", Me.Name) Then Exit Sub

        'Setup the window
        Win_Setup()
        'Reset the Change flag.
        Variable_Change = False
        'Indicate that we are up to date.
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(1)
    End Sub
    ''' <summary>
    ''' Copies the values already read into the controls, so Get_Values must run first.
    ''' </summary>
    Private Sub Win_Setup()
        'Setup the Pulse Skip checkbox
        ckbx_PulseSkip.Checked = PulseSkip(Me.Name)

        ' Edge positions are recomputed from the stored times with the current switching
        ' frequency, so they follow a frequency change read above; index 0 and index 1 are the two
        ' stored times of each channel.
        OUTA_X(0, Me.Name) = Time_2_X(OUTA_T(0, Me.Name))
        OUTA_X(1, Me.Name) = Time_2_X(OUTA_T(1, Me.Name))
        OUTB_X(0, Me.Name) = Time_2_X(OUTB_T(0, Me.Name))
        OUTB_X(1, Me.Name) = Time_2_X(OUTB_T(1, Me.Name))
        OUTC_X(0, Me.Name) = Time_2_X(OUTC_T(0, Me.Name))
        OUTC_X(1, Me.Name) = Time_2_X(OUTC_T(1, Me.Name))
        OUTD_X(0, Me.Name) = Time_2_X(OUTD_T(0, Me.Name))
        OUTD_X(1, Me.Name) = Time_2_X(OUTD_T(1, Me.Name))
        SR1_X(0, Me.Name) = Time_2_X(SR1_T(0, Me.Name))
        SR1_X(1, Me.Name) = Time_2_X(SR1_T(1, Me.Name))
        SR2_X(0, Me.Name) = Time_2_X(SR2_T(0, Me.Name))
        SR2_X(1, Me.Name) = Time_2_X(SR2_T(1, Me.Name))

        ' The stored frequency value is used directly as an index into the combo's item list, as
        ' are SR_Delay and PS_Threshold below.
        cmb_Freq.Text = cmb_Freq.Items(SwitchFreq_Reg(Me.Name))

        ckbx_ATRM.Checked = ModE(0, Me.Name)
        ckbx_ATFM.Checked = ModE(1, Me.Name)
        ckbx_BTRM.Checked = ModE(2, Me.Name)
        ckbx_BTFM.Checked = ModE(3, Me.Name)
        ckbx_CTRM.Checked = ModE(4, Me.Name)
        ckbx_CTFM.Checked = ModE(5, Me.Name)
        ckbx_DTRM.Checked = ModE(6, Me.Name)
        ckbx_DTFM.Checked = ModE(7, Me.Name)
        ckbx_1TRM.Checked = ModE(8, Me.Name)
        ckbx_1TFM.Checked = ModE(9, Me.Name)
        ckbx_2TRM.Checked = ModE(10, Me.Name)
        ckbx_2TFM.Checked = ModE(11, Me.Name)

        ckbx_ATRMN.Checked = ModS(0, Me.Name)
        ckbx_ATFMN.Checked = ModS(1, Me.Name)
        ckbx_BTRMN.Checked = ModS(2, Me.Name)
        ckbx_BTFMN.Checked = ModS(3, Me.Name)
        ckbx_CTRMN.Checked = ModS(4, Me.Name)
        ckbx_CTFMN.Checked = ModS(5, Me.Name)
        ckbx_DTRMN.Checked = ModS(6, Me.Name)
        ckbx_DTFMN.Checked = ModS(7, Me.Name)
        ckbx_1TRMN.Checked = ModS(8, Me.Name)
        ckbx_1TFMN.Checked = ModS(9, Me.Name)
        ckbx_2TRMN.Checked = ModS(10, Me.Name)
        ckbx_2TFMN.Checked = ModS(11, Me.Name)

        ckbx_ARVS.Checked = VSBE(0, Me.Name)
        ckbx_AFVS.Checked = VSBE(1, Me.Name)
        ckbx_BRVS.Checked = VSBE(2, Me.Name)
        ckbx_BFVS.Checked = VSBE(3, Me.Name)
        ckbx_CRVS.Checked = VSBE(4, Me.Name)
        ckbx_CFVS.Checked = VSBE(5, Me.Name)
        ckbx_DRVS.Checked = VSBE(6, Me.Name)
        ckbx_DFVS.Checked = VSBE(7, Me.Name)
        ckbx_1RVS.Checked = VSBE(8, Me.Name)
        ckbx_1FVS.Checked = VSBE(9, Me.Name)
        ckbx_2RVS.Checked = VSBE(10, Me.Name)
        ckbx_2FVS.Checked = VSBE(11, Me.Name)

        ckbx_ARVSN.Checked = VSBS(0, Me.Name)
        ckbx_AFVSN.Checked = VSBS(1, Me.Name)
        ckbx_BRVSN.Checked = VSBS(2, Me.Name)
        ckbx_BFVSN.Checked = VSBS(3, Me.Name)
        ckbx_CRVSN.Checked = VSBS(4, Me.Name)
        ckbx_CFVSN.Checked = VSBS(5, Me.Name)
        ckbx_DRVSN.Checked = VSBS(6, Me.Name)
        ckbx_DFVSN.Checked = VSBS(7, Me.Name)
        ckbx_1RVSN.Checked = VSBS(8, Me.Name)
        ckbx_1FVSN.Checked = VSBS(9, Me.Name)
        ckbx_2RVSN.Checked = VSBS(10, Me.Name)
        ckbx_2FVSN.Checked = VSBS(11, Me.Name)

        ckbx_O1.Checked = Overflow(0, Me.Name)
        ckbx_O2.Checked = Overflow(1, Me.Name)
        ckbx_O3.Checked = Overflow(2, Me.Name)
        ckbx_O4.Checked = Overflow(3, Me.Name)
        ckbx_O5.Checked = Overflow(4, Me.Name)
        ckbx_O6.Checked = Overflow(5, Me.Name)

        Setup_Mod_Cmb()

        Setup_Waves("OUTA")
        Setup_Waves("OUTB")
        Setup_Waves("OUTC")
        Setup_Waves("OUTD")
        Setup_Waves("SR1")
        Setup_Waves("SR2")

        ' Item 0 is shown when VSBM(0) is 1, and item 1 for any other value; the chosen item's
        ' text is then stored back into VSBM(1).
        cmb_VSBT.Text = cmb_VSBT.Items(IIf(VSBM(0, Me.Name) = 1, 0, 1))
        VSBM(1, Me.Name) = cmb_VSBT.Items(IIf(VSBM(0, Me.Name) = 1, 0, 1))

        cmb_dly.Text = cmb_dly.Items(SR_Delay(Me.Name))

        ' The threshold combo can only be used while pulse skipping is on.
        cmb_ts.Enabled = PulseSkip(Me.Name)
        cmb_ts.Text = cmb_ts.Items(PS_Threshold(Me.Name))

        ckbx_Full_Bridge.Checked = Full_Bridge(Me.Name)

        ckbx_DA.Checked = PWMD(0, Me.Name)
        ckbx_DB.Checked = PWMD(1, Me.Name)
        ckbx_DC.Checked = PWMD(2, Me.Name)
        ckbx_DD.Checked = PWMD(3, Me.Name)
        ckbx_D1.Checked = PWMD(4, Me.Name)
        ckbx_D2.Checked = PWMD(5, Me.Name)

        ckbx_AFBOP.Checked = FBOP(0, Me.Name)
        ckbx_BFBOP.Checked = FBOP(1, Me.Name)
        ckbx_CFBOP.Checked = FBOP(2, Me.Name)
        ckbx_DFBOP.Checked = FBOP(3, Me.Name)
        ckbx_1FBOP.Checked = FBOP(4, Me.Name)
        ckbx_2FBOP.Checked = FBOP(5, Me.Name)

        ' Odd indices of each DTAS array hold the checkbox flags and even indices hold the combo
        ' indices, paired as 7/6 and 5/4 for one output and 3/2 and 1/0 for the other.
        ckb_B_TR.Checked = OUT_AB_DTAS(7, Me.Name)
        ckb_B_TF.Checked = OUT_AB_DTAS(5, Me.Name)
        ckb_A_TR.Checked = OUT_AB_DTAS(3, Me.Name)
        ckb_A_TF.Checked = OUT_AB_DTAS(1, Me.Name)
        ckb_D_TR.Checked = OUT_CD_DTAS(7, Me.Name)
        ckb_D_TF.Checked = OUT_CD_DTAS(5, Me.Name)
        ckb_C_TR.Checked = OUT_CD_DTAS(3, Me.Name)
        ckb_C_TF.Checked = OUT_CD_DTAS(1, Me.Name)
        ckb_S2_TR.Checked = SR_12_DTAS(7, Me.Name)
        ckb_S2_TF.Checked = SR_12_DTAS(5, Me.Name)
        ckb_S1_TR.Checked = SR_12_DTAS(3, Me.Name)
        ckb_S1_TF.Checked = SR_12_DTAS(1, Me.Name)

        cmb_B_TR.SelectedIndex = OUT_AB_DTAS(6, Me.Name)
        cmb_B_TF.SelectedIndex = OUT_AB_DTAS(4, Me.Name)
        cmb_A_TR.SelectedIndex = OUT_AB_DTAS(2, Me.Name)
        cmb_A_TF.SelectedIndex = OUT_AB_DTAS(0, Me.Name)
        cmb_D_TR.SelectedIndex = OUT_CD_DTAS(6, Me.Name)
        cmb_D_TF.SelectedIndex = OUT_CD_DTAS(4, Me.Name)
        cmb_C_TR.SelectedIndex = OUT_CD_DTAS(2, Me.Name)
        cmb_C_TF.SelectedIndex = OUT_CD_DTAS(0, Me.Name)
        cmb_S2_TR.SelectedIndex = SR_12_DTAS(6, Me.Name)
        cmb_S2_TF.SelectedIndex = SR_12_DTAS(4, Me.Name)
        cmb_S1_TR.SelectedIndex = SR_12_DTAS(2, Me.Name)
        cmb_S1_TF.SelectedIndex = SR_12_DTAS(0, Me.Name)


        ' A nonzero reading selects the combo index log2 of the value, rounded by CInt, so 4 gives
        ' index 2 and 8 gives index 3. Zero selects index 1.
        If Duty_cycle_reading(Me.Name) Then
            cmb_duty_cycle.SelectedIndex = CInt(Math.Log(Duty_cycle_reading(Me.Name)) / Math.Log(2))
        Else
            cmb_duty_cycle.SelectedIndex = 1
        End If


    End Sub
    ''' <summary>
    ''' Times beyond one period are clamped to the period, so x never passes 250; times below zero
    ''' are not clamped. Example: SwitchFreq_Val 100 gives period 10, time 2.5 gives 2.5 * 200 * 100
    ''' / 1000 + 50 = 100, and time 15 is clamped to 10, giving 250.
    ''' </summary>
    Public Function Time_2_X(ByVal time As Single) As Single
        If time > (1000 / SwitchFreq_Val(Me.Name)) Then _
            time = (1000 / SwitchFreq_Val(Me.Name))

        Return (time * 200 * SwitchFreq_Val(Me.Name) / 1000 + 50)
    End Function
    ''' <summary>
    ''' Inverts Time_2_X, then snaps the result to a multiple of 0.005. Dividing by 5, rounding to 3
    ''' decimals and multiplying back does the snapping, and the last Round removes floating-point
    ''' noise. Example at frequency 100: x = 100.33 gives 2.5165, then 0.5033, rounded to 0.503,
    ''' then 2.515.
    ''' </summary>
    Public Function X_2_Time(ByVal x As Single) As Single
        X_2_Time = (x - 50) * 1000 / (200 * SwitchFreq_Val(Me.Name))
        X_2_Time = Math.Round(X_2_Time / 5, 3)
        X_2_Time *= 5
        X_2_Time = Math.Round(X_2_Time, 3)
    End Function
    ''' <summary>
    ''' Any call marks the settings as changed, even when the label matches no case.
    ''' </summary>
    Public Sub Setup_Label(ByVal label As String)
        Dim period_ns, val As Integer

        Select Case label
            Case "SF"
                ' Assigning to Integer rounds the quotient, and dividing by 5 then multiplying
                ' back rounds the period to a multiple of 5. Example: frequency 300 gives 3333,
                ' then 666.67 rounded to 667, then 3335, shown as "3.335 us".
                period_ns = (1000000 / SwitchFreq_Val(Me.Name))
                val = period_ns / 5
                val *= 5
                lbl_SF.Text = val / 1000 & " us"
        End Select

        ' Flags unapplied changes and switches the Apply button to image 0, the opposite of the
        ' state Get_Values sets.
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
End Class
