''' <summary>
''' A Windows form hosting a Flash movie that shows and edits a set of settings stored under this
''' form's Name. Each time the form is activated, Form_Setup reads the settings in a fixed order
''' with Get_Val and turns on or off clips in the movie, or fills in its text, to match. Clicks
''' inside the movie come back through FSCommand, which stores the argument in the matching value
''' looked up by the form's Name and then writes it with Set_Val.
''' </summary>
Public Class frm_PSON

    Private dev As String

    ''' <summary>
    ''' Runs each time the form gains focus, not just once, so switching back to this window
    ''' re-reads every setting; Selected_ID is set to this form's Name before Form_Setup runs.
    ''' </summary>
    Private Sub frm_PSON_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Call Label_Refresh(Me.Text)
        Selected_ID = Me.Name
        Call Form_Setup()
    End Sub

    Private Sub frm_PSON_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The movie path is built from the application's startup folder, so the Restricted\SWF
        ' folder must sit beside the executable.
        swf_PSON.Movie = Application.StartupPath + "\Restricted\SWF\PSON.swf"
    End Sub

    Sub Form_Setup()

        'Base
        If Not Get_Val("CONTROL Pol", Me.Name) Then Exit Sub
        ' Zero shows P_Y and any other value shows P_N, so this pair is never left with both clips
        ' hidden.
        If Cont_Pol(Me.Name) = 0 Then
            swf_PSON.SetVariable("_root.P_Y._visible", 1)
            swf_PSON.SetVariable("_root.P_N._visible", 0)
        Else
            swf_PSON.SetVariable("_root.P_Y._visible", 0)
            swf_PSON.SetVariable("_root.P_N._visible", 1)
        End If

        If Not Get_Val("HW Stop", Me.Name) Then Exit Sub
        If HW_Stop(Me.Name) = 0 Then
            swf_PSON.SetVariable("_root.HD_Stop_S._visible", 1)
            swf_PSON.SetVariable("_root.HD_Stop_I._visible", 0)
        Else
            swf_PSON.SetVariable("_root.HD_Stop_S._visible", 0)
            swf_PSON.SetVariable("_root.HD_Stop_I._visible", 1)
        End If

        If Not Get_Val("SW On/Off", Me.Name) Then Exit Sub
        ' Only 0 and 1 are matched here; any other value leaves both clips as they were.
        If SW_On_Off(Me.Name) = 0 Then
            swf_PSON.SetVariable("_root.On_Soft._visible", 0)
            swf_PSON.SetVariable("_root.Off_Soft._visible", 1)
        ElseIf SW_On_Off(Me.Name) = 1 Then
            swf_PSON.SetVariable("_root.On_Soft._visible", 1)
            swf_PSON.SetVariable("_root.Off_Soft._visible", 0)
        End If

        'Margin
        If Not Get_Val("Margin Control", Me.Name) Then Exit Sub
        ' Values 0, 1 and 2 select Margin_1, Margin_2 or Margin_3; any other value changes none of
        ' them.
        If Margin_Cont(Me.Name) = 0 Then
            swf_PSON.SetVariable("_root.Margin_1._visible", 1)
            swf_PSON.SetVariable("_root.Margin_2._visible", 0)
            swf_PSON.SetVariable("_root.Margin_3._visible", 0)
        ElseIf Margin_Cont(Me.Name) = 1 Then
            swf_PSON.SetVariable("_root.Margin_1._visible", 0)
            swf_PSON.SetVariable("_root.Margin_2._visible", 1)
            swf_PSON.SetVariable("_root.Margin_3._visible", 0)
        ElseIf Margin_Cont(Me.Name) = 2 Then
            swf_PSON.SetVariable("_root.Margin_1._visible", 0)
            swf_PSON.SetVariable("_root.Margin_2._visible", 0)
            swf_PSON.SetVariable("_root.Margin_3._visible", 1)
        End If

        If Not Get_Val("VOUT COMMAND", Me.Name) Then Exit Sub
        ' The raw value is scaled by 2^-10 and rounded to three places, e.g. 1229 / 1024 =
        ' 1.2001953 gives the text "1.2 V". Both margin fields below use the same scale.
        swf_PSON.SetVariable("_root.vout.text", CStr(Math.Round(VOUT(Me.Name) * 2 ^ -10, 3)) + " V")

        If Not Get_Val("VOUT Margin High", Me.Name) Then Exit Sub
        swf_PSON.SetVariable("_root.margin_high.text", CStr(Math.Round(Margin_High(Me.Name) * 2 ^ -10, 3)) + " V")

        If Not Get_Val("VOUT Margin Low", Me.Name) Then Exit Sub
        swf_PSON.SetVariable("_root.margin_low.text", CStr(Math.Round(Margin_Low(Me.Name) * 2 ^ -10, 3)) + " V")

        If Not Get_Val("SW Stop", Me.Name) Then Exit Sub
        If SW_Stop(Me.Name) = 0 Then
            swf_PSON.SetVariable("_root.SW_Stop_S._visible", 0)
            swf_PSON.SetVariable("_root.SW_Stop_I._visible", 1)
        ElseIf SW_Stop(Me.Name) = 1 Then
            swf_PSON.SetVariable("_root.SW_Stop_S._visible", 1)
            swf_PSON.SetVariable("_root.SW_Stop_I._visible", 0)
        End If

        'OFF Config
        If Not Get_Val("HW/SW Type", Me.Name) Then Exit Sub
        ' Values 0 to 3 all map to the first clip, 5 to the second, 7 to the third and 6 to the
        ' fourth; 4 or anything else leaves all four unchanged.
        If HW_SW_Type(Me.Name) >= 0 And HW_SW_Type(Me.Name) <= 3 Then
            swf_PSON.SetVariable("_root.On_Off_Config_1._visible", 1)
            swf_PSON.SetVariable("_root.On_Off_Config_2._visible", 0)
            swf_PSON.SetVariable("_root.On_Off_Config_3._visible", 0)
            swf_PSON.SetVariable("_root.On_Off_Config_4._visible", 0)
        ElseIf HW_SW_Type(Me.Name) = 5 Then
            swf_PSON.SetVariable("_root.On_Off_Config_1._visible", 0)
            swf_PSON.SetVariable("_root.On_Off_Config_2._visible", 1)
            swf_PSON.SetVariable("_root.On_Off_Config_3._visible", 0)
            swf_PSON.SetVariable("_root.On_Off_Config_4._visible", 0)
        ElseIf HW_SW_Type(Me.Name) = 7 Then
            swf_PSON.SetVariable("_root.On_Off_Config_1._visible", 0)
            swf_PSON.SetVariable("_root.On_Off_Config_2._visible", 0)
            swf_PSON.SetVariable("_root.On_Off_Config_3._visible", 1)
            swf_PSON.SetVariable("_root.On_Off_Config_4._visible", 0)
        ElseIf HW_SW_Type(Me.Name) = 6 Then
            swf_PSON.SetVariable("_root.On_Off_Config_1._visible", 0)
            swf_PSON.SetVariable("_root.On_Off_Config_2._visible", 0)
            swf_PSON.SetVariable("_root.On_Off_Config_3._visible", 0)
            swf_PSON.SetVariable("_root.On_Off_Config_4._visible", 1)
        End If

        If Not Get_Val("Reset Delay", Me.Name) Then Exit Sub
        ' The stored value is passed straight through as the combo box's selectedIndex, so it must
        ' match the order of the items in the movie's list.
        swf_PSON.SetVariable("_root.cmb_Delay.selectedIndex", CStr(Reset_Delay(Me.Name)))

    End Sub

    ''' <summary>
    ''' Each command names the setting to change and carries the new value in e.args. CInt converts
    ''' it before storing, and a non-numeric argument raises an InvalidCastException. The result of
    ''' Set_Val goes into rv, which is not checked.
    ''' </summary>
    Private Sub swf_PSON_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_PSON.FSCommand
        Dim rv As Boolean

        Select Case e.command
            Case Is = "Close"
                ' The window is removed from the navigation list by its Text, which must still
                ' match the caption it was registered under.
                frm_Win_Navi.Del_Win(Me.Text)
                Me.Close()
            Case Is = "Polarity"
                Cont_Pol(Me.Name) = CInt(e.args)
                rv = Set_Val("CONTROL Pol", Me.Name)
            Case Is = "HD_Stop"
                HW_Stop(Me.Name) = CInt(e.args)
                rv = Set_Val("HW Stop", Me.Name)
            Case Is = "Soft_On_Off"
                SW_On_Off(Me.Name) = CInt(e.args)
                rv = Set_Val("SW On/Off", Me.Name)
            Case Is = "SW_Stop"
                SW_Stop(Me.Name) = CInt(e.args)
                rv = Set_Val("SW Stop", Me.Name)
            Case Is = "On_Off_Config"
                HW_SW_Type(Me.Name) = CInt(e.args)
                rv = Set_Val("HW/SW Type", Me.Name)
            Case Is = "Margin Control"
                Margin_Cont(Me.Name) = CInt(e.args)
                rv = Set_Val("Margin Control", Me.Name)
            Case Is = "RST"
                ' RST only calls Set_Val on "Reset Soft" and stores no argument first.
                rv = Set_Val("Reset Soft", Me.Name)
            Case Is = "Delay"
                Reset_Delay(Me.Name) = CInt(e.args)
                rv = Set_Val("Reset Delay", Me.Name)
            Case Is = "Soft_Stop"
                ' Opens a separate window, passing this form's Name so it works on the same
                ' settings.
                Call Open_Window("SoftS", Me.Name)

        End Select
    End Sub
End Class
