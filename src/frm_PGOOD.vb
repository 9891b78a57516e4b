''' <summary>
''' A Flash movie shows an on/off switch and a debounce selection for eight named items, and this
''' form keeps it in step with the shared arrays Enable_S and Debounce_S, where each item has a
''' fixed index from 7 (VFUV) down to 0 (RCP). Load picks the movie frame and the name suffix from
''' Dev_Type, and then Form_Setup pushes the stored values into the movie. Form_Setup runs again on
''' each activation. When the user changes a control, the movie raises FSCommand, and that handler
''' writes the new value into the array and persists it with Set_Val under the same key that
''' Form_Setup passes to Get_Val.
''' </summary>
Public Class frm_PGOOD
    ''' <summary>
    ''' Suffix added to the combo box names in the movie: "50" on ADP1050 and empty otherwise. For
    ''' example, OVP's combo is cmb_dbOVP50 on ADP1050 and cmb_dbOVP on other devices.
    ''' </summary>
    Dim dev As String
    Private Sub frm_PGOOD_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' The window is refreshed on every activation, not only on load, so the movie reflects the
        ' array values present when the form regains focus.
        Call Label_Refresh(Me.Text)
        Selected_ID = Me.Name
        Call Form_Setup()

    End Sub

    Private Sub frm_PGOOD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Assign Flash Movie
        swf_PGOOD.Movie = Application.StartupPath & "\" & "Restricted\SWF\PGOOD.swf"
        ' Frame 0 is used only for ADP1050, and frame 1 for any other Dev_Type, ADP1051 included.
        ' dev is set here because Form_Setup builds the combo names from it.
        If Dev_Type = "ADP1050" Then
            swf_PGOOD.GotoFrame(0)
            dev = "50"
        Else
            swf_PGOOD.GotoFrame(1)
            dev = ""
        End If
        ' This call must come after dev is assigned, or the debounce values would target combo
        ' names without the right suffix.
        Call Form_Setup()

    End Sub

    ''' <summary>
    ''' Each item is read with Get_Val, from index 7 down to 0. The switches come first, then the
    ''' debounce combos. A False result ends the whole method at once, so every item after the
    ''' failing one keeps whatever the movie already shows. For the switches, a value of exactly 1
    ''' hides the ON graphic and shows the OFF one. Any other value shows ON. For example,
    ''' Enable_S(4)=1 leaves OVP_ON hidden and OVP_OFF visible.
    ''' </summary>
    Public Sub Form_Setup()

        If Get_Val("S_VFUV", Me.Name) Then
            If Enable_S(7, Me.Name) = 1 Then
                swf_PGOOD.SetVariable("_root.VFUV_ON._visible", 0)
                swf_PGOOD.SetVariable("_root.VFUV_OFF._visible", 1)
            Else
                swf_PGOOD.SetVariable("_root.VFUV_ON._visible", 1)
                swf_PGOOD.SetVariable("_root.VFUV_OFF._visible", 0)
            End If
        Else
            Exit Sub
        End If

        If Get_Val("S_CS1OCP", Me.Name) Then
            If Enable_S(6, Me.Name) = 1 Then
                swf_PGOOD.SetVariable("_root.CS1OCP_ON._visible", 0)
                swf_PGOOD.SetVariable("_root.CS1OCP_OFF._visible", 1)
            Else
                swf_PGOOD.SetVariable("_root.CS1OCP_ON._visible", 1)
                swf_PGOOD.SetVariable("_root.CS1OCP_OFF._visible", 0)
            End If
        Else
            Exit Sub
        End If

        ' CS2OCP exists only for ADP1051. On other device types its Get_Val is skipped entirely,
        ' so it can't end the method early.
        If Dev_Type = "ADP1051" Then
            If Get_Val("S_CS2OCP", Me.Name) Then
                If Enable_S(5, Me.Name) = 1 Then
                    swf_PGOOD.SetVariable("_root.CS2OCP_ON._visible", 0)
                    swf_PGOOD.SetVariable("_root.CS2OCP_OFF._visible", 1)
                Else
                    swf_PGOOD.SetVariable("_root.CS2OCP_ON._visible", 1)
                    swf_PGOOD.SetVariable("_root.CS2OCP_OFF._visible", 0)
                End If
            Else
                Exit Sub
            End If
        End If

        If Get_Val("S_OVP", Me.Name) Then
            If Enable_S(4, Me.Name) = 1 Then
                swf_PGOOD.SetVariable("_root.OVP_ON._visible", 0)
                swf_PGOOD.SetVariable("_root.OVP_OFF._visible", 1)
            Else
                swf_PGOOD.SetVariable("_root.OVP_ON._visible", 1)
                swf_PGOOD.SetVariable("_root.OVP_OFF._visible", 0)
            End If
        Else
            Exit Sub
        End If

        If Get_Val("S_UVP", Me.Name) Then
            If Enable_S(3, Me.Name) = 1 Then
                swf_PGOOD.SetVariable("_root.UVP_ON._visible", 0)
                swf_PGOOD.SetVariable("_root.UVP_OFF._visible", 1)
            Else
                swf_PGOOD.SetVariable("_root.UVP_ON._visible", 1)
                swf_PGOOD.SetVariable("_root.UVP_OFF._visible", 0)
            End If
        Else
            Exit Sub
        End If

        If Get_Val("S_OTP", Me.Name) Then
            If Enable_S(2, Me.Name) = 1 Then
                swf_PGOOD.SetVariable("_root.OTP_ON._visible", 0)
                swf_PGOOD.SetVariable("_root.OTP_OFF._visible", 1)
            Else
                swf_PGOOD.SetVariable("_root.OTP_ON._visible", 1)
                swf_PGOOD.SetVariable("_root.OTP_OFF._visible", 0)
            End If
        Else
            Exit Sub
        End If


        If Get_Val("S_OTW", Me.Name) Then
            If Enable_S(1, Me.Name) = 1 Then
                swf_PGOOD.SetVariable("_root.OTW_ON._visible", 0)
                swf_PGOOD.SetVariable("_root.OTW_OFF._visible", 1)
            Else
                swf_PGOOD.SetVariable("_root.OTW_ON._visible", 1)
                swf_PGOOD.SetVariable("_root.OTW_OFF._visible", 0)
            End If
        Else
            Exit Sub
        End If

        If Get_Val("S_RCP", Me.Name) Then
            If Enable_S(0, Me.Name) = 1 Then
                swf_PGOOD.SetVariable("_root.RCP_ON._visible", 0)
                swf_PGOOD.SetVariable("_root.RCP_OFF._visible", 1)
            Else
                swf_PGOOD.SetVariable("_root.RCP_ON._visible", 1)
                swf_PGOOD.SetVariable("_root.RCP_OFF._visible", 0)
            End If
        Else
            Exit Sub
        End If

        ' The stored debounce value is used directly as the combo's selectedIndex. For example, on
        ' ADP1050 with Debounce_S(7)=2, _root.cmb_dbVFUV50.selectedIndex becomes 2.
        If Get_Val("Debounce VFUV", Me.Name) Then
            swf_PGOOD.SetVariable("_root.cmb_dbVFUV" & dev & ".selectedIndex", Debounce_S(7, Me.Name))
        Else
            Exit Sub
        End If

        If Get_Val("Debounce CS1OCP", Me.Name) Then
            swf_PGOOD.SetVariable("_root.cmb_dbCS1OCP" & dev & ".selectedIndex", Debounce_S(6, Me.Name))
        Else
            Exit Sub
        End If

        ' The same ADP1051-only rule as the CS2OCP switch applies here.
        If Dev_Type = "ADP1051" Then
            If Get_Val("Debounce CS2OCP", Me.Name) Then
                swf_PGOOD.SetVariable("_root.cmb_dbCS2OCP" & dev & ".selectedIndex", Debounce_S(5, Me.Name))
            Else
                Exit Sub
            End If
        End If

        If Get_Val("Debounce OVP", Me.Name) Then
            swf_PGOOD.SetVariable("_root.cmb_dbOVP" & dev & ".selectedIndex", Debounce_S(4, Me.Name))
        Else
            Exit Sub
        End If

        If Get_Val("Debounce UVP", Me.Name) Then
            swf_PGOOD.SetVariable("_root.cmb_dbUVP" & dev & ".selectedIndex", Debounce_S(3, Me.Name))
        Else
            Exit Sub
        End If

        If Get_Val("Debounce OTP", Me.Name) Then
            swf_PGOOD.SetVariable("_root.cmb_dbOTP" & dev & ".selectedIndex", Debounce_S(2, Me.Name))
        Else
            Exit Sub
        End If

        If Get_Val("Debounce OTW", Me.Name) Then
            swf_PGOOD.SetVariable("_root.cmb_dbOTW" & dev & ".selectedIndex", Debounce_S(1, Me.Name))
        Else
            Exit Sub
        End If

        If Get_Val("Debounce RCP", Me.Name) Then
            swf_PGOOD.SetVariable("_root.cmb_dbRCP" & dev & ".selectedIndex", Debounce_S(0, Me.Name))
        Else
            Exit Sub
        End If

    End Sub

    Private Sub swf_PGOOD_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_PGOOD.FSCommand
        Dim saved As Boolean

        ' The movie names the control in e.command and sends its value as text in e.args. A
        ' command matching no Case is ignored. CInt raises an exception when args isn't numeric.
        Select Case e.command
            ' The window is removed from the navigation list by its caption before the form
            ' closes.
            Case "Close"
                frm_Win_Navi.Del_Win(Me.Text)
                Me.Close()
            ' Each enable command writes the same index that Form_Setup reads for that item, then
            ' calls Set_Val with the matching key. The array is updated before Set_Val is called.
            Case "S_VFUV"
                Enable_S(7, Me.Name) = CInt(e.args)
                saved = Set_Val("S_VFUV", Me.Name)
            Case "S_CS1OCP"
                Enable_S(6, Me.Name) = CInt(e.args)
                saved = Set_Val("S_CS1OCP", Me.Name)
            ' This is accepted whatever Dev_Type is, even though Form_Setup only shows CS2OCP on
            ' ADP1051.
            Case "S_CS2OCP"
                Enable_S(5, Me.Name) = CInt(e.args)
                saved = Set_Val("S_CS2OCP", Me.Name)
            Case "S_OVP"
                Enable_S(4, Me.Name) = CInt(e.args)
                saved = Set_Val("S_OVP", Me.Name)
            Case "S_UVP"
                Enable_S(3, Me.Name) = CInt(e.args)
                saved = Set_Val("S_UVP", Me.Name)
            Case "S_OTP"
                Enable_S(2, Me.Name) = CInt(e.args)
                saved = Set_Val("S_OTP", Me.Name)
            Case "S_OTW"
                Enable_S(1, Me.Name) = CInt(e.args)
                saved = Set_Val("S_OTW", Me.Name)
            Case "S_RCP"
                Enable_S(0, Me.Name) = CInt(e.args)
                saved = Set_Val("S_RCP", Me.Name)

            ' The combo commands arrive as cmb_ plus the item name, with no device suffix. args
            ' carries the selected index, which is stored unchanged so that Form_Setup can feed it
            ' back as selectedIndex.
            Case "cmb_VFUV"
                Debounce_S(7, Me.Name) = CInt(e.args)
                saved = Set_Val("Debounce VFUV", Me.Name)
            Case "cmb_CS1OCP"
                Debounce_S(6, Me.Name) = CInt(e.args)
                saved = Set_Val("Debounce CS1OCP", Me.Name)
            Case "cmb_CS2OCP"
                Debounce_S(5, Me.Name) = CInt(e.args)
                saved = Set_Val("Debounce CS2OCP", Me.Name)
            Case "cmb_OVP"
                Debounce_S(4, Me.Name) = CInt(e.args)
                saved = Set_Val("Debounce OVP", Me.Name)
            Case "cmb_UVP"
                Debounce_S(3, Me.Name) = CInt(e.args)
                saved = Set_Val("Debounce UVP", Me.Name)
            Case "cmb_OTP"
                Debounce_S(2, Me.Name) = CInt(e.args)
                saved = Set_Val("Debounce OTP", Me.Name)
            Case "cmb_OTW"
                Debounce_S(1, Me.Name) = CInt(e.args)
                saved = Set_Val("Debounce OTW", Me.Name)
            ' RCP uses index 0, the last slot, the same as its switch.
            Case "cmb_RCP"
                Debounce_S(0, Me.Name) = CInt(e.args)
                saved = Set_Val("Debounce RCP", Me.Name)
        End Select

    End Sub


End Class
