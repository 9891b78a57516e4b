' Copies each settings control's value into shared arrays, using CInt(Name) as the column index,
' so the form's Name must hold integer text or every handler throws InvalidCastException. Some
' changes take effect at once: they call Setup_Mod, Setup_Mods or Setup_Waves, passing the
' affected output name. The others only mark pending work, by setting Variable_Change and putting
' the ungreyed image 0 back on btn_Apply. The Apply, Reset and ADT buttons share a hover effect.
' MouseEnter saves the current background in temp1, temp2 or temp3, shows a hover image and nudges
' the button one pixel up and left, and MouseLeave undoes both; the shared chk flag records that a
' nudge is outstanding. Separate MouseLeave handlers then hand focus back to TabControl1.
Partial Public Class frm_PWM50
    Inherits System.Windows.Forms.Form

#Region "Stand Alone Functions"

    '*****Button Hover When Mouse Moves Over The Button*****
    Private Sub btn_Apply_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Apply.MouseEnter
        ' chk is shared by all three buttons, and clearing it here means the test below always
        ' passes, so each enter moves the button once and leaves chk set for the matching leave.
        chk = False
        ' temp1 keeps whichever image the button showed before the hover, greyed or not, so the
        ' leave handler restores that exact state instead of a fixed image.
        temp1 = btn_Apply.BackgroundImage
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(2)
        If Not chk Then
            ' A button at (100, 50) moves to (99, 49) for a raised look; the leave handler adds
            ' the pixel back.
            btn_Apply.Location = New Point(btn_Apply.Location.X - 1, btn_Apply.Location.Y - 1)
            chk = True
        End If
    End Sub

    '*****Button Returns When Mouse Leaves The Button*****
    Private Sub btn_Apply_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Apply.MouseLeave
        ' temp1 is captured only on enter, so the image put back here is the one from before the
        ' hover.
        btn_Apply.BackgroundImage = temp1
        ' The shift is undone only when chk shows it happened, so a leave without a matching enter
        ' cannot make the button drift down and to the right.
        If chk = True Then
            btn_Apply.Location = New Point(btn_Apply.Location.X + 1, btn_Apply.Location.Y + 1)
            chk = False
        End If
    End Sub

    '*****Reset Button*****
    Private Sub btn_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
        ' If the device option is already selected, values are reloaded through Get_Values;
        ' otherwise the option is only checked here, and Get_Values is not called directly.
        If rdbtn_Device.Checked Then Get_Values() Else rdbtn_Device.Checked = True
        ' Image 3 is stored in temp2 as well, so the MouseLeave that follows the click restores
        ' image 3 rather than the image saved when the pointer entered.
        btn_Reset.BackgroundImage = frm_Main.imlst_Buttons.Images(3)
        temp2 = btn_Reset.BackgroundImage
    End Sub

    '*****Button Hover When Mouse Moves Over The Button*****
    Private Sub btn_Reset_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Reset.MouseEnter
        ' Same hover pattern as Apply, using temp2 and hover image 4.
        chk = False
        temp2 = btn_Reset.BackgroundImage
        btn_Reset.BackgroundImage = frm_Main.imlst_Buttons.Images(4)
        If Not chk Then
            btn_Reset.Location = New Point(btn_Reset.Location.X - 1, btn_Reset.Location.Y - 1)
            chk = True
        End If
    End Sub

    '*****Button Returns When Mouse Leaves The Button*****
    Private Sub btn_Reset_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Reset.MouseLeave
        ' Restores the image saved on enter, or image 3 if Reset was clicked during the hover.
        btn_Reset.BackgroundImage = temp2
        If chk = True Then
            btn_Reset.Location = New Point(btn_Reset.Location.X + 1, btn_Reset.Location.Y + 1)
            chk = False
        End If
    End Sub


    '*****ADT*****
    Private Sub btn_ADT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ADT.Click
        ' The form's Name, as an integer, is passed so the opened window works on the same column
        ' the arrays here use.
        Open_Window("Adaptive_Settings", CInt(Name))
        ' Marks settings as pending, because the adaptive window may change them.
        Variable_Change = True
        ' As with Reset, the new image is also saved in temp3 so leaving the button keeps image 5.
        btn_ADT.BackgroundImage = frm_Main.imlst_Buttons.Images(5)
        temp3 = btn_ADT.BackgroundImage
    End Sub

    '*****Button Hover When Mouse Moves Over The Button*****
    Private Sub btn_ADT_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ADT.MouseEnter
        ' Same hover pattern, using temp3 and hover image 6.
        chk = False
        temp3 = btn_ADT.BackgroundImage
        btn_ADT.BackgroundImage = frm_Main.imlst_Buttons.Images(6)
        If Not chk Then
            btn_ADT.Location = New Point(btn_ADT.Location.X - 1, btn_ADT.Location.Y - 1)
            chk = True
        End If
    End Sub

    '*****Button Returns When Mouse Leaves The Button*****
    Private Sub btn_ADT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ADT.MouseLeave
        ' Restores the image saved on enter, or image 5 after a click.
        btn_ADT.BackgroundImage = temp3
        If chk = True Then
            btn_ADT.Location = New Point(btn_ADT.Location.X + 1, btn_ADT.Location.Y + 1)
            chk = False
        End If
    End Sub

#End Region

#Region "Tab Specific Controls"

#Region "Switching"

    Private Sub cmb_VSBT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_VSBT.SelectedIndexChanged
        '*****For APM and SPM*****
        VSBM(0, CInt(Name)) = CInt(IIf(cmb_VSBT.SelectedIndex = 1, 0, 1))
        ' VSBM row 0 becomes 0 for index 1 and 1 for any other index (0, or -1 when nothing is
        ' selected). Row 1 then parses the item text at index 1 or 0 respectively, so the items
        ' must be numeric text. For example, SelectedIndex 1 gives row 0 = 0 and row 1 =
        ' CInt(Items(1)), while -1 gives row 0 = 1 and row 1 = CInt(Items(0)).
        VSBM(1, CInt(Name)) = CInt(cmb_VSBT.Items(CInt(IIf(VSBM(0, CInt(Name)) = 0, 1, 0))))
        ' Setup_Mod runs only after both VSBM entries are updated, so it sees a consistent pair.
        Setup_Mod()
    End Sub

#End Region

#Region "Soft Switching"

    ''' <summary>
    ''' VSBE uses rows 0 to 3 for OUTA and OUTB and rows 8 to 11 for SR1 and SR2, rising then
    ''' falling; rows 4 to 7 are not touched in this file.
    ''' </summary>
    Private Sub ckbx_ARVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_ARVS.CheckedChanged
        '*****OUTA(Rising)*****
        VSBE(0, CInt(Name)) = ckbx_ARVS.Checked
        ' The output name passed to Setup_Mods matches the row just written, so each rising and
        ' falling pair reports the same output.
        Setup_Mods("OUTA")
    End Sub
    Private Sub ckbx_AFVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_AFVS.CheckedChanged
        '*****OUTA(Falling)*****
        VSBE(1, CInt(Name)) = ckbx_AFVS.Checked
        Setup_Mods("OUTA")
    End Sub
    Private Sub ckbx_BRVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BRVS.CheckedChanged
        '*****OUTB(Rising)*****
        VSBE(2, CInt(Name)) = ckbx_BRVS.Checked
        Setup_Mods("OUTB")
    End Sub
    Private Sub ckbx_BFVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BFVS.CheckedChanged
        '*****OUTB(Falling)*****
        VSBE(3, CInt(Name)) = ckbx_BFVS.Checked
        Setup_Mods("OUTB")
    End Sub
    Private Sub ckbx_1RVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_1RVS.CheckedChanged
        '*****SR1(Rising)*****
        VSBE(8, CInt(Name)) = ckbx_1RVS.Checked
        Setup_Mods("SR1")
    End Sub
    Private Sub ckbx_1FVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_1FVS.CheckedChanged
        '*****SR1(Falling)*****
        VSBE(9, CInt(Name)) = ckbx_1FVS.Checked
        Setup_Mods("SR1")
    End Sub
    Private Sub ckbx_2RVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_2RVS.CheckedChanged
        '*****SR2(Rising)*****
        VSBE(10, CInt(Name)) = ckbx_2RVS.Checked
        Setup_Mods("SR2")
    End Sub
    Private Sub ckbx_2FVS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_2FVS.CheckedChanged
        '*****SR2(Falling)*****
        VSBE(11, CInt(Name)) = ckbx_2FVS.Checked
        Setup_Mods("SR2")
    End Sub

    '*****Soft Switching Negative Variables*****
    Private Sub ckbx_ARVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_ARVSN.CheckedChanged
        '*****OUTA(Rising)*****
        VSBS(0, CInt(Name)) = ckbx_ARVSN.Checked
        ' Unlike the VSBE handlers, these VSBS handlers call no setup routine; they only store the
        ' flag and mark the change as pending for Apply.
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    ''' <summary>
    ''' VSBS uses the same row layout as VSBE: row 1 is OUTA falling.
    ''' </summary>
    Private Sub ckbx_AFVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_AFVSN.CheckedChanged
        '*****OUTA(Falling)*****
        VSBS(1, CInt(Name)) = ckbx_AFVSN.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckbx_BRVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BRVSN.CheckedChanged
        '*****OUTB(Rising)*****
        VSBS(2, CInt(Name)) = ckbx_BRVSN.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckbx_BFVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BFVSN.CheckedChanged
        '*****OUTB(Falling)*****
        VSBS(3, CInt(Name)) = ckbx_BFVSN.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    ''' <summary>
    ''' Rows 8 to 11 cover SR1 and SR2, matching VSBE.
    ''' </summary>
    Private Sub ckbx_1RVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_1RVSN.CheckedChanged
        '*****SR1(Rising)*****
        VSBS(8, CInt(Name)) = ckbx_1RVSN.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckbx_1FVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_1FVSN.CheckedChanged
        '*****SR1(Falling)*****
        VSBS(9, CInt(Name)) = ckbx_1FVSN.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckbx_2RVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_2RVSN.CheckedChanged
        '*****SR2(Rising)*****
        VSBS(10, CInt(Name)) = ckbx_2RVSN.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckbx_2FVSN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_2FVSN.CheckedChanged
        '*****SR2(Falling)*****
        VSBS(11, CInt(Name)) = ckbx_2FVSN.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    '*****Soft Switching Delay*****
    Private Sub cmb_dly_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_dly.SelectedIndexChanged
        ' The raw combo index is stored, so it is -1 when the selection is cleared; whatever reads
        ' SR_Delay must treat it as an index into the delay list.
        SR_Delay(CInt(Name)) = cmb_dly.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

#End Region

#Region "BOP"

    Private Sub cmb_ts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_ts.SelectedIndexChanged
        ' PS_Threshold likewise keeps the combo index, not the item text.
        PS_Threshold(CInt(Name)) = cmb_ts.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckbx_AFBOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_AFBOP.CheckedChanged
        ' In Visual Basic, CInt of a Boolean gives -1 for True and 0 for False, so FBOP holds -1
        ' or 0, unlike Overflow below, which holds 1 or 0.
        FBOP(0, CInt(Name)) = CInt(ckbx_AFBOP.Checked)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckbx_BFBOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BFBOP.CheckedChanged
        FBOP(1, CInt(Name)) = CInt(ckbx_BFBOP.Checked)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckbx_1FBOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_1FBOP.CheckedChanged
        ' FBOP uses rows 0, 1, 4 and 5, the same rows Overflow uses for OUTA, OUTB, SR1 and SR2;
        ' rows 2 and 3 are not written here.
        FBOP(4, CInt(Name)) = CInt(ckbx_1FBOP.Checked)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckbx_2FBOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_2FBOP.CheckedChanged
        FBOP(5, CInt(Name)) = CInt(ckbx_2FBOP.Checked)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

#End Region

#Region "Overflow Tab Overflows"

    Private Sub ckbx_O1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckbx_O1.CheckedChanged
        ' IIf maps the check state to 1 or 0 explicitly, and Setup_Waves is called right away, so
        ' this change needs no Apply.
        Overflow(0, CInt(Name)) = CInt(IIf(ckbx_O1.Checked, 1, 0))
        Setup_Waves("OUTA")
    End Sub

    Private Sub ckbx_O2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckbx_O2.CheckedChanged
        Overflow(1, CInt(Name)) = CInt(IIf(ckbx_O2.Checked, 1, 0))
        Setup_Waves("OUTB")
    End Sub

    Private Sub ckbx_O5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckbx_O5.CheckedChanged
        ' Row 4 pairs with SR1 and row 5 with SR2, as Setup_Waves is told here.
        Overflow(4, CInt(Name)) = CInt(IIf(ckbx_O5.Checked, 1, 0))
        Setup_Waves("SR1")
    End Sub

    Private Sub ckbx_O6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckbx_O6.CheckedChanged
        Overflow(5, CInt(Name)) = CInt(IIf(ckbx_O6.Checked, 1, 0))
        Setup_Waves("SR2")
    End Sub

#End Region

#Region "Retain Focus"

    '*****Retain Focus*****
    Private Sub btn_Apply_MouseLeave_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Apply.MouseLeave
        ' This is a second handler on the same MouseLeave event, so leaving Apply both restores
        ' its look and moves focus off the button to TabControl1.
        TabControl1.Focus()
    End Sub

    Private Sub btn_Reset_MouseLeave_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Reset.MouseLeave
        TabControl1.Focus()
    End Sub

    '*****ADT*****
    Private Sub btn_ADT_MouseLeave_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ADT.MouseLeave
        TabControl1.Focus()
    End Sub

    ''' <summary>
    ''' btn_Close has no hover handlers in this file; only the focus return applies to it.
    ''' </summary>
    Private Sub btn_Close_MouseLeave_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Close.MouseLeave
        TabControl1.Focus()
    End Sub

#End Region

#End Region

#Region "Delay"

#Region "Leading Tab"

    ''' <summary>
    ''' OUT_AB_DTAS has eight slots per column: 0 falling combo, 1 falling check, 2 rising combo, 3
    ''' rising check for A, then the same order in slots 4 to 7 for B.
    ''' </summary>
    Private Sub ckb_A_TR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_A_TR.CheckedChanged
        ' CInt of CheckState gives 0 for Unchecked, 1 for Checked and 2 for Indeterminate, so a
        ' checked box stores 1 here, where FBOP stores -1.
        OUT_AB_DTAS(3, CInt(Name)) = CInt(ckb_A_TR.CheckState)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckb_A_TF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_A_TF.CheckedChanged
        OUT_AB_DTAS(1, CInt(Name)) = CInt(ckb_A_TF.CheckState)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    ''' <summary>
    ''' B rising uses check slot 7, four above A's slot 3.
    ''' </summary>
    Private Sub ckb_B_TR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_B_TR.CheckedChanged
        OUT_AB_DTAS(7, CInt(Name)) = CInt(ckb_B_TR.CheckState)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckb_B_TF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_B_TF.CheckedChanged
        OUT_AB_DTAS(5, CInt(Name)) = CInt(ckb_B_TF.CheckState)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    ''' <summary>
    ''' SR_12_DTAS repeats the OUT_AB_DTAS layout, with S1 in slots 0 to 3 and S2 in slots 4 to 7.
    ''' </summary>
    Private Sub ckb_S1_TR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_S1_TR.CheckedChanged
        SR_12_DTAS(3, CInt(Name)) = CInt(ckb_S1_TR.CheckState)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckb_S1_TF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_S1_TF.CheckedChanged
        SR_12_DTAS(1, CInt(Name)) = CInt(ckb_S1_TF.CheckState)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    ''' <summary>
    ''' S2 rising uses check slot 7, four above S1's slot 3.
    ''' </summary>
    Private Sub ckb_S2_TR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_S2_TR.CheckedChanged
        SR_12_DTAS(7, CInt(Name)) = CInt(ckb_S2_TR.CheckState)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub ckb_S2_TF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_S2_TF.CheckedChanged
        SR_12_DTAS(5, CInt(Name)) = CInt(ckb_S2_TF.CheckState)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub cmb_A_TR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_A_TR.SelectedIndexChanged
        ' The combo index is stored as is, so clearing the combo writes -1 into slot 2.
        OUT_AB_DTAS(2, CInt(Name)) = cmb_A_TR.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    ''' <summary>
    ''' A falling's combo fills slot 0, just before its check in slot 1.
    ''' </summary>
    Private Sub cmb_A_TF_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_A_TF.SelectedIndexChanged
        OUT_AB_DTAS(0, CInt(Name)) = cmb_A_TF.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    ''' <summary>
    ''' B rising's combo fills slot 6, next to its check in slot 7.
    ''' </summary>
    Private Sub cmb_B_TR_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_B_TR.SelectedIndexChanged
        OUT_AB_DTAS(6, CInt(Name)) = cmb_B_TR.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub cmb_B_TF_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_B_TF.SelectedIndexChanged
        OUT_AB_DTAS(4, CInt(Name)) = cmb_B_TF.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    ''' <summary>
    ''' S1 rising's combo takes slot 2, matching A's rising slot in the other array.
    ''' </summary>
    Private Sub cmb_S1_TR_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_S1_TR.SelectedIndexChanged
        SR_12_DTAS(2, CInt(Name)) = cmb_S1_TR.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub cmb_S1_TF_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_S1_TF.SelectedIndexChanged
        SR_12_DTAS(0, CInt(Name)) = cmb_S1_TF.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    Private Sub cmb_S2_TR_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_S2_TR.SelectedIndexChanged
        SR_12_DTAS(6, CInt(Name)) = cmb_S2_TR.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

    ''' <summary>
    ''' S2 falling's combo takes slot 4, before S2's check in slot 5.
    ''' </summary>
    Private Sub cmb_S2_TF_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_S2_TF.SelectedIndexChanged
        SR_12_DTAS(4, CInt(Name)) = cmb_S2_TF.SelectedIndex
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)    'Apply Button Is Not Greyed
    End Sub

#End Region

#End Region

End Class
