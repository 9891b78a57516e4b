' Handles the modulation and edge-timing controls for one PWM form instance. The form's numeric
' Name selects the column of every shared per-instance array used here. Checkbox handlers store an
' enable flag in ModE or a sign flag in ModS at a fixed slot, then call Setup_Mods with the output
' key that owns that slot. Mod_Calc turns flags, side-band and dead-time settings into high and
' low widths, a label and a code. Mod_Recalc and Mod_Recalcx clip the extents of two neighbouring
' edges so they stop at each other and inside one period. The Flash FSCommand handlers move the
' OUTB and OUTC edge times, then redraw through Setup_Waves.
Option Strict On
Option Explicit On

Imports System.Math
Imports AxShockwaveFlashObjects
Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

    Private Sub ckbx_Full_Bridge_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_Full_Bridge.CheckedChanged
        ' CInt(Name) requires the form's Name to be a numeric string; every handler and
        ' calculation here indexes the shared arrays with it, so a non-numeric Name raises an
        ' InvalidCastException.
        Full_Bridge(CInt(Name)) = ckbx_Full_Bridge.Checked

        Setup_Mod_Cmb()
    End Sub
    Private Sub ckbx_ATRM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_ATRM.CheckedChanged
        ' ModE slots come in pairs per output: 0 and 1 feed OUTA, 2 and 3 OUTB, 4 and 5 OUTC, 6
        ' and 7 OUTD, 8 and 9 SR1, 10 and 11 SR2; the key passed to Setup_Mods must match the pair
        ' the slot belongs to.
        ModE(0, CInt(Name)) = ckbx_ATRM.Checked
        Setup_Mods("OUTA")
    End Sub
    Private Sub ckbx_ATFM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_ATFM.CheckedChanged

        ModE(1, CInt(Name)) = ckbx_ATFM.Checked
        Setup_Mods("OUTA")
    End Sub

    ''' <summary>
    ''' Builds the high and low widths and a label for one edge from three independent
    ''' contributions, and returns them as a 3-bit code: 1 for modulation, 2 for the side-band term
    ''' and 4 for dead time. valh and vall are reset first, so values the caller passes in are
    ''' always discarded.
    ''' </summary>
    Function Mod_Calc(ByVal mod_on As Boolean, ByVal mod_sign As Boolean, ByVal vs_on As Boolean, ByVal dtthresh As Single, ByVal dtval As Integer, _
                      ByRef valh As Single, ByRef vall As Single, ByRef lbl As String) As Integer
        valh = 0
        vall = 0
        Dim outn As Integer
        Dim mod_bit As Integer = 0
        Dim vsb_bit As Integer = 0
        Dim adt_bit As Integer = 0
        outn = 0
        If (mod_on = True) Then
            mod_bit = 1
            ' mod_sign picks which side receives MHT: True puts it on vall, False on valh, and the
            ' other side stays 0.
            If (mod_sign = True) Then
                valh = 0
                vall = MHT(CInt(Name))
            Else
                valh = MHT(CInt(Name))
                vall = 0
            End If
        End If
        If (vs_on = True) Then
            ' The side-band term VSBM(1, idx)/1000 is added to both sides equally. Example:
            ' mod_on, mod_sign False, MHT 0.2 and VSBM 50 give valh 0.25, vall 0.05 and code 3.
            valh = valh + CSng(VSBM(1, CInt(Name)) / 1000)
            vall = vall + CSng(VSBM(1, CInt(Name)) / 1000)
            vsb_bit = 1
        End If
        ' Dead time counts only when both dtthresh and dtval are nonzero. The sign of dtval
        ' chooses the side and its magnitude divided by 1000 is added, so dtval -30 adds 0.03 to
        ' vall; VB's / is floating-point even for the Integer dtval.
        If (dtthresh <> 0 And dtval <> 0) Then
            If (dtval > 0) Then
                valh = valh + CSng(Abs(dtval / 1000))
            Else
                vall = vall + CSng(Abs(dtval / 1000))
            End If
            adt_bit = 1
        End If
        ' The code covers every combination from 0 to 7, so the Select below always assigns lbl;
        ' code 0 gives an empty label.
        outn = mod_bit + (vsb_bit * 2) + (adt_bit * 4)
        Select Case outn
            Case 0
                lbl = ""
            Case 1
                lbl = "M"
            Case 2
                lbl = "VSB"
            Case 3
                lbl = "M + VSB"
            Case 4
                lbl = "ADT"
            Case 5
                lbl = "M + ADT"
            Case 6
                lbl = "VSB + ADT"
            Case 7
                lbl = "M + VSB + ADT"
        End Select
        Return outn
    End Function
    ''' <summary>
    ''' Clips the modulated extents around two edge times t1 and t2 so they do not cross each other.
    ''' t1mp and t2mp are upper extents and t1mm and t2mm lower extents, all absolute times compared
    ''' directly with t1 and t2 and changed in place.
    ''' </summary>
    Sub Mod_Recalc(ByVal mod_on As Boolean, ByVal mod_sign As Boolean, ByVal mod2_on As Boolean, _
                   ByVal mod2_sign As Boolean, ByVal t1 As Single, ByRef t1mp As Single, ByRef t1mm As Single, _
                   ByVal t2 As Single, ByRef t2mp As Single, ByRef t2mm As Single)
        Dim recalc As Single
        If (t1 < t2) Then
            ' When both are on and face each other, the first extending upward and the second
            ' downward, the gap is split at its midpoint. Example: t1 2 and t2 3 give recalc 0.5,
            ' so t1mp is capped at 2.5 and t2mm raised to at least 2.5. Both on but facing away
            ' leaves all four untouched here.
            If (mod_on = True And mod2_on = True) Then
                If (mod_sign = False And mod2_sign = True) Then
                    recalc = (t2 - t1) / 2
                    If (t1mp > recalc + t1) Then t1mp = recalc + t1
                    If (t2mm < t2 - recalc) Then t2mm = t2 - recalc
                End If
            Else
                ' With only one side on, its extent may run right up to the other edge time
                ' instead of stopping at the midpoint.
                If (mod_on = True) Then
                    If (mod_sign = False) Then t1mp = CSng(IIf(t1mp > t2, t2, t1mp))
                End If
                If (mod2_on = True) Then
                    If (mod2_sign = True) Then t2mm = CSng(IIf(t2mm < t1, t1, t2mm))
                End If
            End If
        Else
            ' Mirror case for t1 at or after t2, with the roles swapped; equal times land here,
            ' where recalc is 0 and both facing extents are pinned to the shared time.
            If (mod_on = True And mod2_on = True) Then
                If (mod_sign = True And mod2_sign = False) Then
                    recalc = (t1 - t2) / 2
                    If (t2mp > recalc + t2) Then t2mp = recalc + t2
                    If (t1mm < t1 - recalc) Then t1mm = t1 - recalc
                End If
            Else
                If (mod_on = True) Then
                    If (mod_sign = True) Then t1mm = CSng(IIf(t1mm < t2, t2, t1mm))
                End If
                If (mod2_on = True) Then
                    If (mod2_sign = False) Then t2mp = CSng(IIf(t2mp > t1, t1, t2mp))
                End If
            End If
        End If
        ' These clamps apply whichever branch ran: lower extents never go below 0 and upper
        ' extents never pass 1000 / SwitchFreq_Val, the same ceiling the FSCommand handlers use
        ' for edge times.
        If (t1mm < 0) Then t1mm = 0
        If (t2mm < 0) Then t2mm = 0
        If (t1mp > 1000 / SwitchFreq_Val(CInt(Name))) Then t1mp = 1000 / SwitchFreq_Val(CInt(Name))
        If (t2mp > 1000 / SwitchFreq_Val(CInt(Name))) Then t2mp = 1000 / SwitchFreq_Val(CInt(Name))
    End Sub
    ''' <summary>
    ''' Identical clipping to Mod_Recalc except the final upper clamp uses 1000 / AuxFreq_Val
    ''' instead of SwitchFreq_Val; a change to the clipping logic has to be made in both.
    ''' </summary>
    Sub Mod_Recalcx(ByVal mod_on As Boolean, ByVal mod_sign As Boolean, ByVal mod2_on As Boolean, _
                   ByVal mod2_sign As Boolean, ByVal t1 As Single, ByRef t1mp As Single, ByRef t1mm As Single, _
                   ByVal t2 As Single, ByRef t2mp As Single, ByRef t2mm As Single)
        Dim recalc As Single
        If (t1 < t2) Then
            If (mod_on = True And mod2_on = True) Then
                If (mod_sign = False And mod2_sign = True) Then
                    recalc = (t2 - t1) / 2
                    If (t1mp > recalc + t1) Then t1mp = recalc + t1
                    If (t2mm < t2 - recalc) Then t2mm = t2 - recalc
                End If
            Else
                If (mod_on = True) Then
                    If (mod_sign = False) Then t1mp = CSng(IIf(t1mp > t2, t2, t1mp))
                End If
                If (mod2_on = True) Then
                    If (mod2_sign = True) Then t2mm = CSng(IIf(t2mm < t1, t1, t2mm))
                End If
            End If
        Else
            If (mod_on = True And mod2_on = True) Then
                If (mod_sign = True And mod2_sign = False) Then
                    recalc = (t1 - t2) / 2
                    If (t2mp > recalc + t2) Then t2mp = recalc + t2
                    If (t1mm < t1 - recalc) Then t1mm = t1 - recalc
                End If
            Else
                If (mod_on = True) Then
                    If (mod_sign = True) Then t1mm = CSng(IIf(t1mm < t2, t2, t1mm))
                End If
                If (mod2_on = True) Then
                    If (mod2_sign = False) Then t2mp = CSng(IIf(t2mp > t1, t1, t2mp))
                End If
            End If
        End If
        If (t1mm < 0) Then t1mm = 0
        If (t2mm < 0) Then t2mm = 0
        If (t1mp > 1000 / AuxFreq_Val(CInt(Name))) Then t1mp = 1000 / AuxFreq_Val(CInt(Name))
        If (t2mp > 1000 / AuxFreq_Val(CInt(Name))) Then t2mp = 1000 / AuxFreq_Val(CInt(Name))
    End Sub
    Private Sub ckbx_BTRM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_BTRM.CheckedChanged
        ' Same pattern for OUTB slots 2 and 3; the remaining ModE handlers follow it for OUTC,
        ' OUTD, SR1 and SR2.
        ModE(2, CInt(Name)) = ckbx_BTRM.Checked
        Setup_Mods("OUTB")
    End Sub
    Private Sub ckbx_BTFM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_BTFM.CheckedChanged
        ModE(3, CInt(Name)) = ckbx_BTFM.Checked
        Setup_Mods("OUTB")
    End Sub
    Private Sub ckbx_CTRM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_CTRM.CheckedChanged
        ModE(4, CInt(Name)) = ckbx_CTRM.Checked
        Setup_Mods("OUTC")
    End Sub
    Private Sub ckbx_CTFM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_CTFM.CheckedChanged
        ModE(5, CInt(Name)) = ckbx_CTFM.Checked
        Setup_Mods("OUTC")
    End Sub
    Private Sub ckbx_DTRM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_DTRM.CheckedChanged
        ModE(6, CInt(Name)) = ckbx_DTRM.Checked
        Setup_Mods("OUTD")
    End Sub
    Private Sub ckbx_DTFM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_DTFM.CheckedChanged
        ModE(7, CInt(Name)) = ckbx_DTFM.Checked
        Setup_Mods("OUTD")
    End Sub
    Private Sub ckbx_1TRM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_1TRM.CheckedChanged
        ModE(8, CInt(Name)) = ckbx_1TRM.Checked
        Setup_Mods("SR1")
    End Sub
    Private Sub ckbx_1TFM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_1TFM.CheckedChanged
        ModE(9, CInt(Name)) = ckbx_1TFM.Checked
        Setup_Mods("SR1")
    End Sub
    Private Sub ckbx_2TRM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_2TRM.CheckedChanged
        ModE(10, CInt(Name)) = ckbx_2TRM.Checked
        Setup_Mods("SR2")
    End Sub
    Private Sub ckbx_2TFM_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_2TFM.CheckedChanged
        ModE(11, CInt(Name)) = ckbx_2TFM.Checked
        Setup_Mods("SR2")
    End Sub
    Private Sub ckbx_ATRMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_ATRMN.CheckedChanged
        ' ModS mirrors the ModE slot numbering but stores the sign checkbox, again followed by
        ' Setup_Mods for the owning output.
        ModS(0, CInt(Name)) = ckbx_ATRMN.Checked
        Setup_Mods("OUTA")
    End Sub
    Private Sub ckbx_ATFMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_ATFMN.CheckedChanged
        ModS(1, CInt(Name)) = ckbx_ATFMN.Checked
        Setup_Mods("OUTA")
    End Sub
    Private Sub ckbx_BTRMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_BTRMN.CheckedChanged
        ModS(2, CInt(Name)) = ckbx_BTRMN.Checked
        Setup_Mods("OUTB")
    End Sub
    Private Sub ckbx_BTFMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_BTFMN.CheckedChanged
        ModS(3, CInt(Name)) = ckbx_BTFMN.Checked
        Setup_Mods("OUTB")
    End Sub
    Private Sub ckbx_CTRMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_CTRMN.CheckedChanged
        ModS(4, CInt(Name)) = ckbx_CTRMN.Checked
        Setup_Mods("OUTC")
    End Sub
    Private Sub ckbx_CTFMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_CTFMN.CheckedChanged
        ModS(5, CInt(Name)) = ckbx_CTFMN.Checked
        Setup_Mods("OUTC")
    End Sub
    Private Sub ckbx_DTRMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_DTRMN.CheckedChanged
        ModS(6, CInt(Name)) = ckbx_DTRMN.Checked
        Setup_Mods("OUTD")
    End Sub
    Private Sub ckbx_DTFMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_DTFMN.CheckedChanged
        ModS(7, CInt(Name)) = ckbx_DTFMN.Checked
        Setup_Mods("OUTD")
    End Sub
    Private Sub ckbx_1TRMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_1TRMN.CheckedChanged
        ModS(8, CInt(Name)) = ckbx_1TRMN.Checked
        Setup_Mods("SR1")
    End Sub
    Private Sub ckbx_1TFMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_1TFMN.CheckedChanged
        ModS(9, CInt(Name)) = ckbx_1TFMN.Checked
        Setup_Mods("SR1")
    End Sub
    Private Sub ckbx_2TRMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_2TRMN.CheckedChanged
        ModS(10, CInt(Name)) = ckbx_2TRMN.Checked
        Setup_Mods("SR2")
    End Sub
    Private Sub ckbx_2TFMN_CheckedChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ckbx_2TFMN.CheckedChanged
        ModS(11, CInt(Name)) = ckbx_2TFMN.Checked
        Setup_Mods("SR2")
    End Sub
    ''' <summary>
    ''' Reacts to commands from the OUTB Flash waveform. Slot 0 of OUTB_T is driven by RE, RL and
    ''' RR, slot 1 by FE, FL and FR.
    ''' </summary>
    Private Sub swf_OUTB_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_OUTB.FSCommand
        Select Case e.command
            Case "RE"
                ' RE and FE carry an x position in e.args, which must parse as a number; X_2_Time
                ' converts it to a time.
                OUTB_T(0, CInt(Name)) = X_2_Time(CSng(e.args))
            Case "FE"
                OUTB_T(1, CInt(Name)) = X_2_Time(CSng(e.args))
            Case "RL"
                ' Left steps move back by 0.005, but any value at or below 0.004 goes to 0
                ' instead, so the time never turns negative. Example: 0.012 becomes 0.007, while
                ' 0.003 becomes 0.
                OUTB_T(0, CInt(Name)) = CSng(IIf(OUTB_T(0, CInt(Name)) > 0.004, OUTB_T(0, CInt(Name)) - 0.005, 0))
                ' Rounding to three decimals removes the Single drift that repeated 0.005 steps
                ' would otherwise build up.
                OUTB_T(0, CInt(Name)) = CSng(Round(OUTB_T(0, CInt(Name)), 3))
            Case "RR"
                ' Right steps move forward by 0.005 but snap to 1000 / SwitchFreq_Val once within
                ' 0.004 of it. Example: with that ceiling at 50, 49.990 becomes 49.995, while
                ' 49.997 goes straight to 50.
                OUTB_T(0, CInt(Name)) = CSng(IIf(OUTB_T(0, CInt(Name)) < 1000 / SwitchFreq_Val(CInt(Name)) - 0.004, OUTB_T(0, CInt(Name)) + 0.005, 1000 / SwitchFreq_Val(CInt(Name))))
                OUTB_T(0, CInt(Name)) = CSng(Round(OUTB_T(0, CInt(Name)), 3))
            Case "FL"
                OUTB_T(1, CInt(Name)) = CSng(IIf(OUTB_T(1, CInt(Name)) > 0.004, OUTB_T(1, CInt(Name)) - 0.005, 0))
                OUTB_T(1, CInt(Name)) = CSng(Round(OUTB_T(1, CInt(Name)), 3))
            Case "FR"
                OUTB_T(1, CInt(Name)) = CSng(IIf(OUTB_T(1, CInt(Name)) < 1000 / SwitchFreq_Val(CInt(Name)) - 0.004, OUTB_T(1, CInt(Name)) + 0.005, 1000 / SwitchFreq_Val(CInt(Name))))
                OUTB_T(1, CInt(Name)) = CSng(Round(OUTB_T(1, CInt(Name)), 3))
        End Select
        ' Both x positions are rebuilt from the times after every command, including unrecognised
        ' ones, so OUTB_X matches OUTB_T before Setup_Waves redraws.
        OUTB_X(0, CInt(Name)) = Time_2_X(OUTB_T(0, CInt(Name)))
        OUTB_X(1, CInt(Name)) = Time_2_X(OUTB_T(1, CInt(Name)))
        Setup_Waves("OUTB")
    End Sub

    ''' <summary>
    ''' Same command handling as the OUTB handler, applied to OUTC_T and OUTC_X and redrawn with
    ''' Setup_Waves("OUTC").
    ''' </summary>
    Private Sub swf_OUTC_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_OUTC.FSCommand
        Select Case e.command
            Case "RE"
                OUTC_T(0, CInt(Name)) = X_2_Time(CSng(e.args))
            Case "FE"
                OUTC_T(1, CInt(Name)) = X_2_Time(CSng(e.args))
            Case "RL"
                OUTC_T(0, CInt(Name)) = CSng(IIf(OUTC_T(0, CInt(Name)) > 0.004, OUTC_T(0, CInt(Name)) - 0.005, 0))
                OUTC_T(0, CInt(Name)) = CSng(Round(OUTC_T(0, CInt(Name)), 3))
            Case "RR"
                OUTC_T(0, CInt(Name)) = CSng(IIf(OUTC_T(0, CInt(Name)) < 1000 / SwitchFreq_Val(CInt(Name)) - 0.004, OUTC_T(0, CInt(Name)) + 0.005, 1000 / SwitchFreq_Val(CInt(Name))))
                OUTC_T(0, CInt(Name)) = CSng(Round(OUTC_T(0, CInt(Name)), 3))
            Case "FL"
                OUTC_T(1, CInt(Name)) = CSng(IIf(OUTC_T(1, CInt(Name)) > 0.004, OUTC_T(1, CInt(Name)) - 0.005, 0))
                OUTC_T(1, CInt(Name)) = CSng(Round(OUTC_T(1, CInt(Name)), 3))
            Case "FR"
                OUTC_T(1, CInt(Name)) = CSng(IIf(OUTC_T(1, CInt(Name)) < 1000 / SwitchFreq_Val(CInt(Name)) - 0.004, OUTC_T(1, CInt(Name)) + 0.005, 1000 / SwitchFreq_Val(CInt(Name))))
                OUTC_T(1, CInt(Name)) = CSng(Round(OUTC_T(1, CInt(Name)), 3))
        End Select
        ' Unrecognised commands change no time but still refresh both x positions and the drawing.
        OUTC_X(0, CInt(Name)) = Time_2_X(OUTC_T(0, CInt(Name)))
        OUTC_X(1, CInt(Name)) = Time_2_X(OUTC_T(1, CInt(Name)))
        Setup_Waves("OUTC")
    End Sub

End Class
