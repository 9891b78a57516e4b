' Writes one of four fixed PWM presets into shared arrays keyed by this form's Name, and tracks
' whether the user has edits that are not yet applied. Topology_Settings picks the preset from the
' device type and Board(23). It fills full-bridge, modulation, frequency, output-enable and timing
' entries, then calls Win_Setup. The device radio button's CheckedChanged handler chooses between
' Get_Values and those presets, and checks Variable_Change first so pending edits can be applied,
' dropped or kept. The Apply button applies edits and clears Variable_Change, and its MouseEnter
' handler swaps the button image and nudges the button.
Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

#Region "TOPOLOGY SETTINGS"
    ''' <summary>
    ''' Every entry is indexed by Me.Name, so each open instance of this form keeps its own preset.
    ''' Each branch writes every PWMD, ModE and ModS slot it uses instead of relying on what was
    ''' there before.
    ''' </summary>
    Public Sub Topology_Settings()
        ' The device string must match exactly; any other value, including an empty one, takes the
        ' non-ADP1051 presets in the outer Else.
        If Dev_Type = "ADP1051" Then
            ' Zero loads the non-sync preset, and any nonzero value takes the sync branch.
            If Board(23, Me.Name) = 0 Then 'NOT SYNC RECT MODE
                Full_Bridge(Me.Name) = True
                ' Three of the four presets share these ModH/ModL values; only the non-ADP1051
                ' sync preset uses 7 and 3.
                ModH(1, Me.Name) = 4 : ModL(1, Me.Name) = 0
                SwitchFreq_Reg(Me.Name) = 17
                ' The value is derived from the same code 17 just stored in SwitchFreq_Reg, so a
                ' change to that code must be made in both places or the register and the value
                ' will disagree.
                SwitchFreq_Val(Me.Name) = SF_Conversion(17, Me.Name)

                ' In this preset only PWMD(6) is True; the ADP1051 sync preset also sets PWMD(4)
                ' and PWMD(5).
                PWMD(0, Me.Name) = False
                PWMD(1, Me.Name) = False
                PWMD(2, Me.Name) = False
                PWMD(3, Me.Name) = False
                PWMD(4, Me.Name) = False
                PWMD(5, Me.Name) = False
                PWMD(6, Me.Name) = True

                ModE(0, Me.Name) = False
                ModE(1, Me.Name) = False
                ModE(2, Me.Name) = False
                ' ModE 3, 7, 8 and 10 are True here and in two other presets; the non-ADP1051 sync
                ' preset sets 3, 6, 9 and 10 instead.
                ModE(3, Me.Name) = True
                ModE(4, Me.Name) = False
                ModE(5, Me.Name) = False
                ModE(6, Me.Name) = False
                ModE(7, Me.Name) = True
                ModE(8, Me.Name) = True
                ModE(9, Me.Name) = False
                ModE(10, Me.Name) = True
                ModE(11, Me.Name) = False
                ModE(12, Me.Name) = False
                ModE(13, Me.Name) = False

                ' All fourteen ModS entries are cleared in every preset.
                ModS(0, Me.Name) = False
                ModS(1, Me.Name) = False
                ModS(2, Me.Name) = False
                ModS(3, Me.Name) = False
                ModS(4, Me.Name) = False
                ModS(5, Me.Name) = False
                ModS(6, Me.Name) = False
                ModS(7, Me.Name) = False
                ModS(8, Me.Name) = False
                ModS(9, Me.Name) = False
                ModS(10, Me.Name) = False
                ModS(11, Me.Name) = False
                ModS(12, Me.Name) = False
                ModS(13, Me.Name) = False

                ' Each output gets a pair of times at indexes 0 and 1, and these six pairs are
                ' identical in every preset except the non-ADP1051 sync one. SR2_T has the larger
                ' value at index 0 (7.6 against 4.8), so code reading these pairs cannot assume
                ' index 0 is the smaller one.
                OUTA_T(0, Me.Name) = 0 : OUTA_T(1, Me.Name) = 4.8
                OUTB_T(0, Me.Name) = 0 : OUTB_T(1, Me.Name) = 2.48
                OUTC_T(0, Me.Name) = 4.96 : OUTC_T(1, Me.Name) = 9.76
                OUTD_T(0, Me.Name) = 4.96 : OUTD_T(1, Me.Name) = 7.44
                SR1_T(0, Me.Name) = 2.64 : SR1_T(1, Me.Name) = 9.76
                SR2_T(0, Me.Name) = 7.6 : SR2_T(1, Me.Name) = 4.8
            Else  'SYNC RECT MODE
                ' Apart from PWMD(4) and PWMD(5) being True, this preset writes the same values as
                ' the non-sync ADP1051 branch.
                Full_Bridge(Me.Name) = True
                ModH(1, Me.Name) = 4 : ModL(1, Me.Name) = 0
                SwitchFreq_Reg(Me.Name) = 17
                SwitchFreq_Val(Me.Name) = SF_Conversion(17, Me.Name)

                PWMD(0, Me.Name) = False
                PWMD(1, Me.Name) = False
                PWMD(2, Me.Name) = False
                PWMD(3, Me.Name) = False
                PWMD(4, Me.Name) = True
                PWMD(5, Me.Name) = True
                PWMD(6, Me.Name) = True

                ModE(0, Me.Name) = False
                ModE(1, Me.Name) = False
                ModE(2, Me.Name) = False
                ModE(3, Me.Name) = True
                ModE(4, Me.Name) = False
                ModE(5, Me.Name) = False
                ModE(6, Me.Name) = False
                ModE(7, Me.Name) = True
                ModE(8, Me.Name) = True
                ModE(9, Me.Name) = False
                ModE(10, Me.Name) = True
                ModE(11, Me.Name) = False
                ModE(12, Me.Name) = False
                ModE(13, Me.Name) = False

                ModS(0, Me.Name) = False
                ModS(1, Me.Name) = False
                ModS(2, Me.Name) = False
                ModS(3, Me.Name) = False
                ModS(4, Me.Name) = False
                ModS(5, Me.Name) = False
                ModS(6, Me.Name) = False
                ModS(7, Me.Name) = False
                ModS(8, Me.Name) = False
                ModS(9, Me.Name) = False
                ModS(10, Me.Name) = False
                ModS(11, Me.Name) = False
                ModS(12, Me.Name) = False
                ModS(13, Me.Name) = False

                OUTA_T(0, Me.Name) = 0 : OUTA_T(1, Me.Name) = 4.8
                OUTB_T(0, Me.Name) = 0 : OUTB_T(1, Me.Name) = 2.48
                OUTC_T(0, Me.Name) = 4.96 : OUTC_T(1, Me.Name) = 9.76
                OUTD_T(0, Me.Name) = 4.96 : OUTD_T(1, Me.Name) = 7.44
                SR1_T(0, Me.Name) = 2.64 : SR1_T(1, Me.Name) = 9.76
                SR2_T(0, Me.Name) = 7.6 : SR2_T(1, Me.Name) = 4.8
            End If
        Else
            If Board(23, Me.Name) = 0 Then 'NOT SYNC RECT MODE
                ' Both non-ADP1051 presets clear Full_Bridge, while both ADP1051 presets set it.
                Full_Bridge(Me.Name) = False
                ModH(1, Me.Name) = 4 : ModL(1, Me.Name) = 0
                SwitchFreq_Reg(Me.Name) = 17
                SwitchFreq_Val(Me.Name) = SF_Conversion(17, Me.Name)

                ' PWMD(0) and PWMD(2) are enabled in both non-ADP1051 presets, together with
                ' PWMD(6), which is True in all four.
                PWMD(0, Me.Name) = True
                PWMD(1, Me.Name) = False
                PWMD(2, Me.Name) = True
                PWMD(3, Me.Name) = False
                PWMD(4, Me.Name) = False
                PWMD(5, Me.Name) = False
                PWMD(6, Me.Name) = True

                ModE(0, Me.Name) = False
                ModE(1, Me.Name) = False
                ModE(2, Me.Name) = False
                ModE(3, Me.Name) = True
                ModE(4, Me.Name) = False
                ModE(5, Me.Name) = False
                ModE(6, Me.Name) = False
                ModE(7, Me.Name) = True
                ModE(8, Me.Name) = True
                ModE(9, Me.Name) = False
                ModE(10, Me.Name) = True
                ModE(11, Me.Name) = False
                ModE(12, Me.Name) = False
                ModE(13, Me.Name) = False

                ModS(0, Me.Name) = False
                ModS(1, Me.Name) = False
                ModS(2, Me.Name) = False
                ModS(3, Me.Name) = False
                ModS(4, Me.Name) = False
                ModS(5, Me.Name) = False
                ModS(6, Me.Name) = False
                ModS(7, Me.Name) = False
                ModS(8, Me.Name) = False
                ModS(9, Me.Name) = False
                ModS(10, Me.Name) = False
                ModS(11, Me.Name) = False
                ModS(12, Me.Name) = False
                ModS(13, Me.Name) = False

                OUTA_T(0, Me.Name) = 0 : OUTA_T(1, Me.Name) = 4.8
                OUTB_T(0, Me.Name) = 0 : OUTB_T(1, Me.Name) = 2.48
                OUTC_T(0, Me.Name) = 4.96 : OUTC_T(1, Me.Name) = 9.76
                OUTD_T(0, Me.Name) = 4.96 : OUTD_T(1, Me.Name) = 7.44
                SR1_T(0, Me.Name) = 2.64 : SR1_T(1, Me.Name) = 9.76
                SR2_T(0, Me.Name) = 7.6 : SR2_T(1, Me.Name) = 4.8
            Else  'SYNC RECT MODE
                Full_Bridge(Me.Name) = False
                ' This is the only preset that departs from ModH 4 / ModL 0.
                ModH(1, Me.Name) = 7 : ModL(1, Me.Name) = 3
                SwitchFreq_Reg(Me.Name) = 17
                SwitchFreq_Val(Me.Name) = SF_Conversion(17, Me.Name)

                PWMD(0, Me.Name) = True
                PWMD(1, Me.Name) = False
                PWMD(2, Me.Name) = True
                PWMD(3, Me.Name) = False
                ' PWMD(4) and PWMD(5) are True in both sync presets.
                PWMD(4, Me.Name) = True
                PWMD(5, Me.Name) = True
                PWMD(6, Me.Name) = True

                ModE(0, Me.Name) = False
                ModE(1, Me.Name) = False
                ModE(2, Me.Name) = False
                ModE(3, Me.Name) = True
                ModE(4, Me.Name) = False
                ModE(5, Me.Name) = False
                ' Compared with the other three presets, ModE 6 and 9 turn on here and ModE 7 and
                ' 8 turn off.
                ModE(6, Me.Name) = True
                ModE(7, Me.Name) = False
                ModE(8, Me.Name) = False
                ModE(9, Me.Name) = True
                ModE(10, Me.Name) = True
                ModE(11, Me.Name) = False
                ModE(12, Me.Name) = False
                ModE(13, Me.Name) = False

                ModS(0, Me.Name) = False
                ModS(1, Me.Name) = False
                ModS(2, Me.Name) = False
                ModS(3, Me.Name) = False
                ModS(4, Me.Name) = False
                ModS(5, Me.Name) = False
                ModS(6, Me.Name) = False
                ModS(7, Me.Name) = False
                ModS(8, Me.Name) = False
                ModS(9, Me.Name) = False
                ModS(10, Me.Name) = False
                ModS(11, Me.Name) = False
                ModS(12, Me.Name) = False
                ModS(13, Me.Name) = False

                ' Only this preset has its own timings, and here every pair has the lower value at
                ' index 0. For example, OUTD_T runs from 4.5 to 9.76 and SR1_T from 0 to 4.34.
                OUTA_T(0, Me.Name) = 0 : OUTA_T(1, Me.Name) = 2.48
                OUTB_T(0, Me.Name) = 0 : OUTB_T(1, Me.Name) = 4.34
                OUTC_T(0, Me.Name) = 4.96 : OUTC_T(1, Me.Name) = 7.44
                OUTD_T(0, Me.Name) = 4.5 : OUTD_T(1, Me.Name) = 9.76
                SR1_T(0, Me.Name) = 0 : SR1_T(1, Me.Name) = 4.34
                SR2_T(0, Me.Name) = 4.5 : SR2_T(1, Me.Name) = 9.76
            End If

        End If
        ' All four branches reach this single call, so Win_Setup runs only after the arrays hold a
        ' complete preset.
        Win_Setup()
    End Sub
#End Region


    ''' <summary>
    ''' CheckedChanged fires both when the button becomes checked and when it becomes unchecked, so
    ''' this handler covers both paths.
    ''' </summary>
    Private Sub rdbtn_Device_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtn_Device.CheckedChanged
        ' When checked, the handler reads values through Get_Values instead of loading the
        ' presets.
        If rdbtn_Device.Checked = True Then
            Get_Values()
        Else
            ' Variable_Change marks edits that are not yet applied; with none pending, the presets
            ' load at once with no prompt.
            If Variable_Change = False Then
                Topology_Settings()
            Else
                ' Yes is the default button, so pressing Enter applies the pending edits before
                ' the presets replace them.
                Select Case MessageBox.Show("The settings you have changed have not been applied to the GUI, Apply Settings now?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    ' Pending edits are applied before the presets overwrite them, so they are not
                    ' lost.
                    Case Windows.Forms.DialogResult.Yes
                        Apply_Changes()
                        Topology_Settings()
                    ' No discards pending edits and the presets load. Cancel matches no case, so
                    ' neither the edits nor the presets are loaded.
                    Case Windows.Forms.DialogResult.No
                        Topology_Settings()
                End Select
            End If
        End If
    End Sub

    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        Apply_Changes()
        ' With the flag cleared, the next uncheck of rdbtn_Device loads the presets without
        ' asking.
        Variable_Change = False
        ' The button shows image 1 from the main form's image list, and temp1 is set to the same
        ' image so it matches what is now displayed.
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(1) : temp1 = btn_Apply.BackgroundImage
    End Sub

    Private Sub btn_Apply_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Apply.MouseEnter
        ' temp1 keeps the image shown before the hover image at index 2 replaces it.
        chk = False : temp1 = btn_Apply.BackgroundImage : btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(2)
        ' chk was set False just above, so this test passes on every entry. Each time the mouse
        ' enters, the button moves one pixel up and one pixel left, and chk is left True.
        If chk = False Then btn_Apply.Location = New Point(btn_Apply.Location.X - 1, btn_Apply.Location.Y - 1) : chk = True
    End Sub
End Class
