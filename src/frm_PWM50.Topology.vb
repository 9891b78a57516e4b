' Loads one of four fixed PWM presets into the shared per-Name arrays and then refreshes the
' window. Topology_Settings picks the preset from Dev_Type and Board(23, Name) and writes the
' switch-frequency code and value, the flags and the output value pairs, then calls Win_Setup. The
' device radio button calls Get_Values when checked and loads the preset when unchecked. If
' Variable_Change is set, it first asks whether the pending edits should go through Apply_Changes.
' The Apply button runs Apply_Changes, clears Variable_Change and swaps its background image.
Partial Public Class frm_PWM50
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every path writes the same slots, so earlier values in PWMD(0-6), ModE(0-13), ModS(0-13) and
    ''' the timing pairs are fully replaced; ModH and ModL are written only at index 1, so their
    ''' other indices keep what they held.
    ''' </summary>
    Public Sub Topology_Settings()
        ' Any Dev_Type other than exactly "ADP1051" takes the Else branch, where Full_Bridge is
        ' False.
        If Dev_Type = "ADP1051" Then


            ' Only zero versus nonzero matters; in this device branch the two cases differ only in
            ' PWMD(4) and PWMD(5), which are True when Board(23, Name) is nonzero.
            If Board(23, Name) = 0 Then
                Full_Bridge(Name) = True

                ModH(1, Name) = 4
                ModL(1, Name) = 0
                SwitchFreq_Reg(Name) = 17
                ' The value is derived by passing the same code 17 through SF_Conversion, so a
                ' different code must be changed in both places or the register and value fall out
                ' of step; every preset uses 17.
                SwitchFreq_Val(Name) = SF_Conversion(17, Name)

                PWMD(0, Name) = False
                PWMD(1, Name) = False
                PWMD(2, Name) = False
                PWMD(3, Name) = False
                PWMD(4, Name) = False
                PWMD(5, Name) = False
                PWMD(6, Name) = True

                ' In the first three presets ModE is True only at indices 3, 7, 8 and 10; the last
                ' preset uses 3, 6, 9 and 10 instead.
                ModE(0, Name) = False
                ModE(1, Name) = False
                ModE(2, Name) = False
                ModE(3, Name) = True
                ModE(4, Name) = False
                ModE(5, Name) = False
                ModE(6, Name) = False
                ModE(7, Name) = True
                ModE(8, Name) = True
                ModE(9, Name) = False
                ModE(10, Name) = True
                ModE(11, Name) = False
                ModE(12, Name) = False
                ModE(13, Name) = False

                ' ModS is cleared at all 14 indices in every preset.
                ModS(0, Name) = False
                ModS(1, Name) = False
                ModS(2, Name) = False
                ModS(3, Name) = False
                ModS(4, Name) = False
                ModS(5, Name) = False
                ModS(6, Name) = False
                ModS(7, Name) = False
                ModS(8, Name) = False
                ModS(9, Name) = False
                ModS(10, Name) = False
                ModS(11, Name) = False
                ModS(12, Name) = False
                ModS(13, Name) = False

                ' Each output array holds a pair at indices 0 and 1; the first three presets use
                ' identical pairs, and only the last preset changes them, e.g. OUTA_T(1) goes from
                ' 4.8 to 2.48.
                OUTA_T(0, Name) = 0
                OUTA_T(1, Name) = 4.8
                OUTB_T(0, Name) = 0
                OUTB_T(1, Name) = 2.48
                OUTC_T(0, Name) = 4.96
                OUTC_T(1, Name) = 9.76
                OUTD_T(0, Name) = 4.96
                OUTD_T(1, Name) = 7.44
                SR1_T(0, Name) = 2.64
                SR1_T(1, Name) = 9.76
                SR2_T(0, Name) = 7.6
                SR2_T(1, Name) = 4.8

            Else
                Full_Bridge(Name) = True

                ModH(1, Name) = 4
                ModL(1, Name) = 0
                SwitchFreq_Reg(Name) = 17
                SwitchFreq_Val(Name) = SF_Conversion(17, Name)

                ' Same as the branch above except that PWMD(4) and PWMD(5) are also True.
                PWMD(0, Name) = False
                PWMD(1, Name) = False
                PWMD(2, Name) = False
                PWMD(3, Name) = False
                PWMD(4, Name) = True
                PWMD(5, Name) = True
                PWMD(6, Name) = True

                ModE(0, Name) = False
                ModE(1, Name) = False
                ModE(2, Name) = False
                ModE(3, Name) = True
                ModE(4, Name) = False
                ModE(5, Name) = False
                ModE(6, Name) = False
                ModE(7, Name) = True
                ModE(8, Name) = True
                ModE(9, Name) = False
                ModE(10, Name) = True
                ModE(11, Name) = False
                ModE(12, Name) = False
                ModE(13, Name) = False

                ModS(0, Name) = False
                ModS(1, Name) = False
                ModS(2, Name) = False
                ModS(3, Name) = False
                ModS(4, Name) = False
                ModS(5, Name) = False
                ModS(6, Name) = False
                ModS(7, Name) = False
                ModS(8, Name) = False
                ModS(9, Name) = False
                ModS(10, Name) = False
                ModS(11, Name) = False
                ModS(12, Name) = False
                ModS(13, Name) = False

                OUTA_T(0, Name) = 0
                OUTA_T(1, Name) = 4.8
                OUTB_T(0, Name) = 0
                OUTB_T(1, Name) = 2.48
                OUTC_T(0, Name) = 4.96
                OUTC_T(1, Name) = 9.76
                OUTD_T(0, Name) = 4.96
                OUTD_T(1, Name) = 7.44
                SR1_T(0, Name) = 2.64
                SR1_T(1, Name) = 9.76
                SR2_T(0, Name) = 7.6
                SR2_T(1, Name) = 4.8

            End If
        Else
            If Board(23, Name) = 0 Then
                Full_Bridge(Name) = False

                ModH(1, Name) = 4
                ModL(1, Name) = 0
                SwitchFreq_Reg(Name) = 17
                SwitchFreq_Val(Name) = SF_Conversion(17, Name)

                ' For other devices with Board(23, Name) = 0, PWMD is True at 0, 2 and 6, while
                ' ModH, ModL, ModE and the timing pairs match the ADP1051 presets.
                PWMD(0, Name) = True
                PWMD(1, Name) = False
                PWMD(2, Name) = True
                PWMD(3, Name) = False
                PWMD(4, Name) = False
                PWMD(5, Name) = False
                PWMD(6, Name) = True

                ModE(0, Name) = False
                ModE(1, Name) = False
                ModE(2, Name) = False
                ModE(3, Name) = True
                ModE(4, Name) = False
                ModE(5, Name) = False
                ModE(6, Name) = False
                ModE(7, Name) = True
                ModE(8, Name) = True
                ModE(9, Name) = False
                ModE(10, Name) = True
                ModE(11, Name) = False
                ModE(12, Name) = False
                ModE(13, Name) = False

                ModS(0, Name) = False
                ModS(1, Name) = False
                ModS(2, Name) = False
                ModS(3, Name) = False
                ModS(4, Name) = False
                ModS(5, Name) = False
                ModS(6, Name) = False
                ModS(7, Name) = False
                ModS(8, Name) = False
                ModS(9, Name) = False
                ModS(10, Name) = False
                ModS(11, Name) = False
                ModS(12, Name) = False
                ModS(13, Name) = False

                OUTA_T(0, Name) = 0
                OUTA_T(1, Name) = 4.8
                OUTB_T(0, Name) = 0
                OUTB_T(1, Name) = 2.48
                OUTC_T(0, Name) = 4.96
                OUTC_T(1, Name) = 9.76
                OUTD_T(0, Name) = 4.96
                OUTD_T(1, Name) = 7.44
                SR1_T(0, Name) = 2.64
                SR1_T(1, Name) = 9.76
                SR2_T(0, Name) = 7.6
                SR2_T(1, Name) = 4.8

            Else
                Full_Bridge(Name) = False

                ' Only this preset changes ModH(1) and ModL(1), to 7 and 3 instead of 4 and 0.
                ModH(1, Name) = 7
                ModL(1, Name) = 3
                SwitchFreq_Reg(Name) = 17
                SwitchFreq_Val(Name) = SF_Conversion(17, Name)

                ' PWMD is True at 0, 2, 4, 5 and 6, the most indices of any preset.
                PWMD(0, Name) = True
                PWMD(1, Name) = False
                PWMD(2, Name) = True
                PWMD(3, Name) = False
                PWMD(4, Name) = True
                PWMD(5, Name) = True
                PWMD(6, Name) = True

                ModE(0, Name) = False
                ModE(1, Name) = False
                ModE(2, Name) = False
                ModE(3, Name) = True
                ModE(4, Name) = False
                ModE(5, Name) = False
                ModE(6, Name) = True
                ModE(7, Name) = False
                ModE(8, Name) = False
                ModE(9, Name) = True
                ModE(10, Name) = True
                ModE(11, Name) = False
                ModE(12, Name) = False
                ModE(13, Name) = False

                ModS(0, Name) = False
                ModS(1, Name) = False
                ModS(2, Name) = False
                ModS(3, Name) = False
                ModS(4, Name) = False
                ModS(5, Name) = False
                ModS(6, Name) = False
                ModS(7, Name) = False
                ModS(8, Name) = False
                ModS(9, Name) = False
                ModS(10, Name) = False
                ModS(11, Name) = False
                ModS(12, Name) = False
                ModS(13, Name) = False

                OUTA_T(0, Name) = 0
                OUTA_T(1, Name) = 2.48
                OUTB_T(0, Name) = 0
                OUTB_T(1, Name) = 4.34
                OUTC_T(0, Name) = 4.96
                OUTC_T(1, Name) = 7.44
                OUTD_T(0, Name) = 4.5
                OUTD_T(1, Name) = 9.76
                SR1_T(0, Name) = 0
                SR1_T(1, Name) = 4.34
                SR2_T(0, Name) = 4.5
                SR2_T(1, Name) = 9.76

            End If
        End If

        ' Win_Setup runs once, after every array has been written, on all four paths.
        Win_Setup()

    End Sub

    ''' <summary>
    ''' Checking the button reads values through Get_Values; unchecking it reloads the preset,
    ''' guarded by Variable_Change.
    ''' </summary>
    Private Sub rdbtn_Device_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtn_Device.CheckedChanged

        If rdbtn_Device.Checked = True Then
            Call Get_Values()
        Else

            If Variable_Change = False Then
                Call Topology_Settings()

            Else
                ' Yes applies pending edits and then loads the preset; No loads the preset and
                ' drops the edits; Cancel, or closing the box, runs neither, leaving the arrays
                ' untouched even though the radio button is already unchecked.
                Select Case MessageBox.Show("The settings you have changed have not been applied to the GUI, Apply Settings now?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Case Windows.Forms.DialogResult.Yes
                        ' Apply_Changes runs before Topology_Settings, which then overwrites the
                        ' preset slots.
                        Call Apply_Changes()
                        Call Topology_Settings()
                    ' Neither the Yes nor the No path here clears Variable_Change, unlike the
                    ' Apply button.
                    Case Windows.Forms.DialogResult.No
                        Call Topology_Settings()

                End Select


            End If
        End If
    End Sub

    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        Call Apply_Changes()
        ' The next preset load runs without a prompt.
        Variable_Change = False

        ' The button takes image 1 of frm_Main's imlst_Buttons list, and temp1 is set to that same
        ' Image object.
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images.Item(1)
        temp1 = btn_Apply.BackgroundImage

    End Sub

End Class
