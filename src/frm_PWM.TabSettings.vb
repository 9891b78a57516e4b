' Handles the settings tab of a PWM configuration form. Each checkbox and combo box change is
' copied into shared arrays, indexed by a setting slot and by this form instance's Name, which
' CInt(Me.Name) turns into an integer. Most handlers then set Variable_Change and switch the Apply
' button to image 0 of frm_Main.imlst_Buttons. The volt-second-balance and overflow handlers
' instead pass an output name (OUTA to OUTD, SR1, SR2) to Setup_Mods or Setup_Waves. The Reset and
' ADT buttons share a hover effect: MouseEnter saves the image and nudges the button one pixel
' up-left, and MouseLeave undoes both. Every handler needs a numeric form Name, since CInt throws
' InvalidCastException on anything else.
Imports TotalPhase, System.Math

Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

#Region " Buttons "
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                                                          '
    '                         Buttons                          '
    '                                                          '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub btn_Apply_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.MouseLeave
        ' Puts back the image kept in temp1. When chk still records a nudge, the button moves one
        ' pixel down and right, back to where it started, and chk is cleared so a repeated leave
        ' cannot move it twice.
        btn_Apply.BackgroundImage = temp1
        If chk = True Then
            btn_Apply.Location = New Point(btn_Apply.Location.X + 1, btn_Apply.Location.Y + 1)
            chk = False
        End If
    End Sub
    Private Sub btn_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
        ' If the Device radio button is already checked, the values are reloaded directly with
        ' Get_Values. Otherwise it is selected, which raises its CheckedChanged event instead of
        ' calling Get_Values here.
        If rdbtn_Device.Checked = True Then
            Get_Values()
        Else
            rdbtn_Device.Checked = True
        End If
        ' The pointer is still over the button when it is clicked, and MouseLeave restores
        ' whatever temp2 holds. Storing the clicked image 3 in temp2 keeps it after the pointer
        ' leaves; without this, the pre-hover image would return.
        btn_Reset.BackgroundImage = frm_Main.imlst_Buttons.Images(3)
        temp2 = btn_Reset.BackgroundImage
    End Sub
    Private Sub btn_Reset_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.MouseEnter
        ' chk is cleared first, so the test below always passes and every MouseEnter nudges the
        ' button. chk is a single field shared by all the buttons here, so it records only the
        ' most recent nudge.
        chk = False
        ' temp2 saves the current image so MouseLeave can restore it after hover image 4 is shown.
        temp2 = btn_Reset.BackgroundImage
        btn_Reset.BackgroundImage = frm_Main.imlst_Buttons.Images(4)
        If chk = False Then
            btn_Reset.Location = New Point(btn_Reset.Location.X - 1, btn_Reset.Location.Y - 1)
            chk = True
        End If
    End Sub
    Private Sub btn_Reset_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.MouseLeave
        ' Undoes MouseEnter by restoring temp2 and moving the button one pixel down and right if
        ' chk is still True. A second MouseLeave handler for btn_Reset, further down, moves focus
        ' to TabControl1.
        btn_Reset.BackgroundImage = temp2
        If chk = True Then
            btn_Reset.Location = New Point(btn_Reset.Location.X + 1, btn_Reset.Location.Y + 1)
            chk = False
        End If
    End Sub
    Private Sub btn_ADT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ADT.Click
        ' Opens the Adaptive_Settings window, passing the same CInt(Me.Name) index that selects
        ' this instance's column in the arrays.
        Open_Window("Adaptive_Settings", CInt(Me.Name))
        Variable_Change = True
        ' As with Reset, temp3 receives the clicked image 5 so the MouseLeave that follows keeps
        ' it rather than reverting to the pre-hover picture.
        btn_ADT.BackgroundImage = frm_Main.imlst_Buttons.Images(5)
        temp3 = btn_ADT.BackgroundImage
    End Sub
    Private Sub btn_ADT_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ADT.MouseEnter
        ' Same hover pattern as Reset, using temp3 and hover image 6. The nudge always happens
        ' because chk was just cleared.
        chk = False
        temp3 = btn_ADT.BackgroundImage
        btn_ADT.BackgroundImage = frm_Main.imlst_Buttons.Images(6)
        If chk = False Then
            btn_ADT.Location = New Point(btn_ADT.Location.X - 1, btn_ADT.Location.Y - 1)
            chk = True
        End If
    End Sub
    Private Sub btn_ADT_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ADT.MouseLeave
        ' Restores temp3 and moves the button back only while chk still records a nudge.
        btn_ADT.BackgroundImage = temp3
        If chk = True Then
            btn_ADT.Location = New Point(btn_ADT.Location.X + 1, btn_ADT.Location.Y + 1)
            chk = False
        End If
    End Sub
#End Region

#Region " Volt_Second_Balance "
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                                                          '
    '                   Volt_Second_Balance                    '
    '                                                          '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub cmb_VSBT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_VSBT.SelectedIndexChanged
        ' Maps the selection to a mode flag. Index 1 gives VSBM(0) = 0; any other index, including
        ' -1 when nothing is selected, gives 1.
        VSBM(0, CInt(Me.Name)) = IIf(cmb_VSBT.SelectedIndex = 1, 0, 1)
        ' Stores the item text that matches the flag. Selecting index 1 stores 0 and Items(1);
        ' selecting index 0 stores 1 and Items(0). IIf evaluates both branches, which is harmless
        ' here because both are constants.
        VSBM(1, CInt(Me.Name)) = cmb_VSBT.Items(IIf(VSBM(0, CInt(Me.Name)) = 0, 1, 0))
        ' Setup_Mod runs only after both VSBM slots for this instance have been written.
        Setup_Mod()
    End Sub
    Private Sub ckbx_ARVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_ARVS.CheckedChanged
        ' VSBE holds twelve flags per instance in pairs per output: 0-1 OUTA, 2-3 OUTB, 4-5 OUTC,
        ' 6-7 OUTD, 8-9 SR1, 10-11 SR2, with the R box at the even slot and the F box at the odd
        ' one. CheckState is stored as its enum value: 0 unchecked, 1 checked, 2 indeterminate.
        ' CheckedChanged also fires when code sets a box, so filling these controls
        ' programmatically rewrites VSBE and reruns Setup_Mods.
        VSBE(0, CInt(Me.Name)) = ckbx_ARVS.CheckState
        ' Both handlers of a pair pass the same output name, so either box refreshes only its own
        ' output.
        Setup_Mods("OUTA")
    End Sub
    Private Sub ckbx_AFVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_AFVS.CheckedChanged
        VSBE(1, CInt(Me.Name)) = ckbx_AFVS.CheckState
        Setup_Mods("OUTA")
    End Sub
    Private Sub ckbx_BRVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BRVS.CheckedChanged
        ' Output B takes slots 2 and 3.
        VSBE(2, CInt(Me.Name)) = ckbx_BRVS.CheckState
        Setup_Mods("OUTB")
    End Sub
    Private Sub ckbx_BFVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BFVS.CheckedChanged
        VSBE(3, CInt(Me.Name)) = ckbx_BFVS.CheckState
        Setup_Mods("OUTB")
    End Sub
    Private Sub ckbx_CRVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_CRVS.CheckedChanged
        ' Output C takes slots 4 and 5.
        VSBE(4, CInt(Me.Name)) = ckbx_CRVS.CheckState
        Setup_Mods("OUTC")
    End Sub
    Private Sub ckbx_CFVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_CFVS.CheckedChanged
        VSBE(5, CInt(Me.Name)) = ckbx_CFVS.CheckState
        Setup_Mods("OUTC")
    End Sub
    Private Sub ckbx_DRVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DRVS.CheckedChanged
        ' Output D takes slots 6 and 7.
        VSBE(6, CInt(Me.Name)) = ckbx_DRVS.CheckState
        Setup_Mods("OUTD")
    End Sub
    Private Sub ckbx_DFVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DFVS.CheckedChanged
        VSBE(7, CInt(Me.Name)) = ckbx_DFVS.CheckState
        Setup_Mods("OUTD")
    End Sub
    Private Sub ckbx_1RVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_1RVS.CheckedChanged
        ' SR1 continues the same layout at slots 8 and 9, and SR2 at slots 10 and 11.
        VSBE(8, CInt(Me.Name)) = ckbx_1RVS.CheckState
        Setup_Mods("SR1")
    End Sub
    Private Sub ckbx_1FVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_1FVS.CheckedChanged
        VSBE(9, CInt(Me.Name)) = ckbx_1FVS.CheckState
        Setup_Mods("SR1")
    End Sub
    Private Sub ckbx_2RVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_2RVS.CheckedChanged
        VSBE(10, CInt(Me.Name)) = ckbx_2RVS.CheckState
        Setup_Mods("SR2")
    End Sub
    Private Sub ckbx_2FVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_2FVS.CheckedChanged
        VSBE(11, CInt(Me.Name)) = ckbx_2FVS.CheckState
        Setup_Mods("SR2")
    End Sub
#End Region

#Region " Negative_VSB "
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                                                          '
    '                       Negative_VSB                       '
    '                                                          '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub ckbx_ARVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_ARVSN.CheckedChanged
        ' VSBS uses the same twelve-slot layout as VSBE: even R, odd F, in pairs for A, B, C, D, 1
        ' and 2. These handlers do not call Setup_Mods. They only store CheckState, set
        ' Variable_Change and show Apply image 0.
        VSBS(0, CInt(Me.Name)) = ckbx_ARVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_AFVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_AFVSN.CheckedChanged
        VSBS(1, CInt(Me.Name)) = ckbx_AFVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_BRVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BRVSN.CheckedChanged
        ' Output B's pair sits at slots 2 and 3, as in VSBE.
        VSBS(2, CInt(Me.Name)) = ckbx_BRVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_BFVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BFVSN.CheckedChanged
        VSBS(3, CInt(Me.Name)) = ckbx_BFVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_CRVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_CRVSN.CheckedChanged
        VSBS(4, CInt(Me.Name)) = ckbx_CRVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_CFVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_CFVSN.CheckedChanged
        VSBS(5, CInt(Me.Name)) = ckbx_CFVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_DRVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DRVSN.CheckedChanged
        ' Output D's pair sits at slots 6 and 7.
        VSBS(6, CInt(Me.Name)) = ckbx_DRVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_DFVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DFVSN.CheckedChanged
        VSBS(7, CInt(Me.Name)) = ckbx_DFVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_1RVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_1RVSN.CheckedChanged
        VSBS(8, CInt(Me.Name)) = ckbx_1RVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_1FVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_1FVSN.CheckedChanged
        VSBS(9, CInt(Me.Name)) = ckbx_1FVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_2RVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_2RVSN.CheckedChanged
        ' Slots 10 and 11 belong to the second SR output, as in VSBE.
        VSBS(10, CInt(Me.Name)) = ckbx_2RVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_2FVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_2FVSN.CheckedChanged
        VSBS(11, CInt(Me.Name)) = ckbx_2FVSN.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
#End Region

#Region " Delay_Settings "
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                                                          '
    '                    Delay_Settings                        '
    '                                                          '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub cmb_dly_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_dly.SelectedIndexChanged
        ' SR_Delay and PS_Threshold keep the raw combo index per instance, not the item text, so
        ' reordering the combo items changes what a stored value means. A cleared selection stores
        ' -1.
        SR_Delay(CInt(Me.Name)) = cmb_dly.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_ts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_ts.SelectedIndexChanged
        ' Same pattern as the delay combo: the index is stored, the change is flagged, and Apply
        ' shows image 0.
        PS_Threshold(CInt(Me.Name)) = cmb_ts.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
#End Region

#Region " Open_Loop "
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                                                          '
    '                        Open_Loop                         '
    '                                                          '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ckbx_AFBOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_AFBOP.CheckedChanged
        ' FBOP has one slot per output per instance, in the order A, B, C, D, SR1, SR2 at indices
        ' 0 to 5. Each slot holds the box's CheckState value.
        FBOP(0, CInt(Me.Name)) = ckbx_AFBOP.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_BFBOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BFBOP.CheckedChanged
        FBOP(1, CInt(Me.Name)) = ckbx_BFBOP.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_CFBOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_CFBOP.CheckedChanged
        FBOP(2, CInt(Me.Name)) = ckbx_CFBOP.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_DFBOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DFBOP.CheckedChanged
        FBOP(3, CInt(Me.Name)) = ckbx_DFBOP.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_1FBOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_1FBOP.CheckedChanged
        ' SR1 and SR2 follow the four main outputs at slots 4 and 5.
        FBOP(4, CInt(Me.Name)) = ckbx_1FBOP.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_2FBOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_2FBOP.CheckedChanged
        FBOP(5, CInt(Me.Name)) = ckbx_2FBOP.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
#End Region

#Region " Overflow_Control "
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                                                          '
    '                    Overflow_Control                      '
    '                                                          '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ckbx_O1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_O1.CheckedChanged
        ' Overflow stores a plain 0 or 1 from Checked rather than CheckState. Checked is also True
        ' for an indeterminate box, so that case stores 1. Slots 0 to 5 map to OUTA, OUTB, OUTC,
        ' OUTD, SR1, SR2, and the matching name goes to Setup_Waves. These handlers do not set
        ' Variable_Change.
        Overflow(0, CInt(Me.Name)) = IIf(ckbx_O1.Checked, 1, 0)
        Setup_Waves("OUTA")
    End Sub
    Private Sub ckbx_O2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_O2.CheckedChanged
        Overflow(1, CInt(Me.Name)) = IIf(ckbx_O2.Checked, 1, 0)
        Setup_Waves("OUTB")
    End Sub
    Private Sub ckbx_O3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_O3.CheckedChanged
        Overflow(2, CInt(Me.Name)) = IIf(ckbx_O3.Checked, 1, 0)
        Setup_Waves("OUTC")
    End Sub
    Private Sub ckbx_O4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_O4.CheckedChanged
        Overflow(3, CInt(Me.Name)) = IIf(ckbx_O4.Checked, 1, 0)
        Setup_Waves("OUTD")
    End Sub
    Private Sub ckbx_O5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_O5.CheckedChanged
        ' The first SR output is slot 4 and is redrawn through Setup_Waves("SR1").
        Overflow(4, CInt(Me.Name)) = IIf(ckbx_O5.Checked, 1, 0)
        Setup_Waves("SR1")
    End Sub
    Private Sub ckbx_O6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_O6.CheckedChanged
        Overflow(5, CInt(Me.Name)) = IIf(ckbx_O6.Checked, 1, 0)
        Setup_Waves("SR2")
    End Sub
    Private Sub btn_Apply_MouseLeave_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.MouseLeave
        ' This is a second MouseLeave handler on btn_Apply, alongside the hover one above. Moving
        ' keyboard focus to TabControl1 leaves the button unfocused once the pointer is gone.
        TabControl1.Focus()
    End Sub
    Private Sub btn_Reset_MouseLeave_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.MouseLeave
        ' Runs in addition to the hover MouseLeave for btn_Reset.
        TabControl1.Focus()
    End Sub
    Private Sub btn_ADT_MouseLeave_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ADT.MouseLeave
        ' Runs in addition to the hover MouseLeave for btn_ADT.
        TabControl1.Focus()
    End Sub
    Private Sub btn_Close_MouseLeave_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.MouseLeave
        ' btn_Close gets the same focus move when the pointer leaves.
        TabControl1.Focus()
    End Sub
#End Region

#Region " Dead_Time "
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                                                          '
    '                    Dead_Time                             '
    '                                                          '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ckb_A_TR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_A_TR.CheckedChanged
        ' OUT_AB_DTAS packs eight dead-time values for outputs A and B. Slot 0 holds A's TF combo,
        ' 1 A's TF checkbox, 2 A's TR combo, 3 A's TR checkbox, and 4 to 7 the same four for B.
        ' Combo slots hold SelectedIndex and checkbox slots hold CheckState. OUT_CD_DTAS (C, D)
        ' and SR_12_DTAS (SR1, SR2) follow the same layout.
        OUT_AB_DTAS(3, CInt(Me.Name)) = ckb_A_TR.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_A_TF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_A_TF.CheckedChanged
        OUT_AB_DTAS(1, CInt(Me.Name)) = ckb_A_TF.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_B_TR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_B_TR.CheckedChanged
        ' B's TR checkbox lands at slot 7, four above A's slot 3.
        OUT_AB_DTAS(7, CInt(Me.Name)) = ckb_B_TR.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_B_TF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_B_TF.CheckedChanged
        OUT_AB_DTAS(5, CInt(Me.Name)) = ckb_B_TF.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_C_TR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_C_TR.CheckedChanged
        ' Output C takes the A positions in OUT_CD_DTAS, and D takes the B positions.
        OUT_CD_DTAS(3, CInt(Me.Name)) = ckb_C_TR.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_C_TF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_C_TF.CheckedChanged
        OUT_CD_DTAS(1, CInt(Me.Name)) = ckb_C_TF.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_D_TR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_D_TR.CheckedChanged
        ' D's TR checkbox is slot 7 of OUT_CD_DTAS, matching B's slot in OUT_AB_DTAS.
        OUT_CD_DTAS(7, CInt(Me.Name)) = ckb_D_TR.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_D_TF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_D_TF.CheckedChanged
        OUT_CD_DTAS(5, CInt(Me.Name)) = ckb_D_TF.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_S1_TR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_S1_TR.CheckedChanged
        ' SR1 uses the A positions and SR2 the B positions within SR_12_DTAS.
        SR_12_DTAS(3, CInt(Me.Name)) = ckb_S1_TR.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_S1_TF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_S1_TF.CheckedChanged
        SR_12_DTAS(1, CInt(Me.Name)) = ckb_S1_TF.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_S2_TR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_S2_TR.CheckedChanged
        SR_12_DTAS(7, CInt(Me.Name)) = ckb_S2_TR.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckb_S2_TF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_S2_TF.CheckedChanged
        SR_12_DTAS(5, CInt(Me.Name)) = ckb_S2_TF.CheckState
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_A_TR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_A_TR.SelectedIndexChanged
        ' A's TR combo sits at slot 2, just below its checkbox at slot 3. A cleared selection
        ' stores -1.
        OUT_AB_DTAS(2, CInt(Me.Name)) = cmb_A_TR.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_A_TF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_A_TF.SelectedIndexChanged
        ' A's TF combo is slot 0, the lowest of the eight.
        OUT_AB_DTAS(0, CInt(Me.Name)) = cmb_A_TF.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_B_TR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_B_TR.SelectedIndexChanged
        OUT_AB_DTAS(6, CInt(Me.Name)) = cmb_B_TR.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_B_TF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_B_TF.SelectedIndexChanged
        ' B's TF combo is slot 4, the start of B's block of four.
        OUT_AB_DTAS(4, CInt(Me.Name)) = cmb_B_TF.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_C_TR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_C_TR.SelectedIndexChanged
        OUT_CD_DTAS(2, CInt(Me.Name)) = cmb_C_TR.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_C_TF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_C_TF.SelectedIndexChanged
        OUT_CD_DTAS(0, CInt(Me.Name)) = cmb_C_TF.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_D_TR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_D_TR.SelectedIndexChanged
        OUT_CD_DTAS(6, CInt(Me.Name)) = cmb_D_TR.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_D_TF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_D_TF.SelectedIndexChanged
        OUT_CD_DTAS(4, CInt(Me.Name)) = cmb_D_TF.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_S1_TR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_S1_TR.SelectedIndexChanged
        ' SR1's TR combo uses slot 2, the same position as A's in OUT_AB_DTAS.
        SR_12_DTAS(2, CInt(Me.Name)) = cmb_S1_TR.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_S1_TF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_S1_TF.SelectedIndexChanged
        SR_12_DTAS(0, CInt(Me.Name)) = cmb_S1_TF.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_S2_TR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_S2_TR.SelectedIndexChanged
        SR_12_DTAS(6, CInt(Me.Name)) = cmb_S2_TR.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_S2_TF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_S2_TF.SelectedIndexChanged
        ' SR2's TF combo uses slot 4, the start of the second block in SR_12_DTAS.
        SR_12_DTAS(4, CInt(Me.Name)) = cmb_S2_TF.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub cmb_duty_cycle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_duty_cycle.SelectedIndexChanged
        ' Stores a power of two chosen by index: index 0 gives 1, 1 gives 2, 3 gives 8. The ^
        ' operator yields a Double, and a cleared selection (-1) gives 0.5. Unlike the
        ' neighbouring handlers, this one neither sets Variable_Change nor changes the Apply
        ' image.
        Duty_cycle_reading(CInt(Me.Name)) = 2 ^ cmb_duty_cycle.SelectedIndex
    End Sub

#End Region

End Class
