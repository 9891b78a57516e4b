' Shows an output-voltage profile in a Flash panel and keeps the stored values within VOUT_Max. On
' load the movie is set and Get_Data does the rest. It clears BAR_VOUT, reads the bars, the trim
' and the transition rate through Get_Val, and writes back through Set_Val any value it had to
' lower. Then it places the trim marker and calls Form_Setup. Me.Name keys every value read or
' written, and Me.Text keys the label and window list.
Partial Public Class frm_VOUT
    Inherits System.Windows.Forms.Form

    Friend WithEvents swf_VOUT As AxShockwaveFlashObjects.AxShockwaveFlash

    Private Sub frm_VOUT_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so Selected_ID follows whichever of these forms was focused
        ' last.
        Call Label_Refresh(Me.Text)
        Selected_ID = Me.Name
    End Sub

    Private Sub frm_VOUT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        swf_VOUT.Movie = Application.StartupPath & "\" & "Restricted\SWF\VOUT.swf"
        Call Get_Data()
    End Sub

    ''' <summary>
    ''' Shows the bars, the trim and the transition rate that Get_Data read (and clamped).
    ''' </summary>
    Public Sub Form_Setup()
        For Each i As Integer In New Integer() {0, 3, 4, 5, 6, 7, 9, 11, 13}
            ' Bar 3 with max 12 gives 3/12*415 = 103.75, ceiling 104, so Y is 375.
            swf_VOUT.SetVariable("ll_bar_" & i, V_2_Y(BAR_VOUT(i, Me.Name)))
            swf_VOUT.SetVariable("_root.txt_bar_" & i & ".text", CStr(Math.Round(BAR_VOUT(i, Me.Name), 3)) + " V")
        Next
        swf_VOUT.SetVariable("_root.txt_trim.text", CStr(Math.Round(VOUT_TRIM(Me.Name), 3)) + " V")
        ' Get_Val("Transition Rate") leaves the raw VOUT_TRANSITION_RATE in Reg_Value.
        swf_VOUT.SetVariable("_root.cmb_Rate.selectedIndex", Tran_Rate_Conv(Reg_Value(&H27, Me.Name), "G", Me.Name))
    End Sub

    ' Volts to the panel's Y: 0 V at 479, VOUT_Max 415 units higher.
    Private Function V_2_Y(ByVal v As Single) As Single
        Return 479 - Math.Ceiling((v / VOUT_Max(Me.Name)) * 415)
    End Function

    Private Sub swf_VOUT_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_VOUT.FSCommand
        Select Case e.command
            Case "Close"
                ' The window list entry is removed by Text, the same key Label_Refresh receives.
                frm_Win_Navi.Del_Win(Me.Text)
                Me.Close()
        End Select
    End Sub

    Private Sub Get_Data()

        ' Cleared before reading, so a failed read below leaves zeros rather than older values.
        Array.Clear(BAR_VOUT, 0, 960)

        ' Reads run in order, and the first failure ends Get_Data, skipping all clamping and
        ' Form_Setup.
        If Get_Val("bar", Me.Name) = False Then Exit Sub
        If Get_Val("bar_3", Me.Name) = False Then Exit Sub
        If Get_Val("bar_4", Me.Name) = False Then Exit Sub
        If Get_Val("bar_5", Me.Name) = False Then Exit Sub
        If Get_Val("bar_6", Me.Name) = False Then Exit Sub
        If Get_Val("bar_7", Me.Name) = False Then Exit Sub
        If Get_Val("bar_9", Me.Name) = False Then Exit Sub
        If Get_Val("bar_11", Me.Name) = False Then Exit Sub
        If Get_Val("bar_13", Me.Name) = False Then Exit Sub
        If Get_Val("VOUT_TRIM", Me.Name) = False Then Exit Sub


        '//////////////////////////////////////////////////////////////////
        If BAR_VOUT(0, Me.Name) > VOUT_Max(Me.Name) Then
            ' Bar 0 is clamped first, so the trim check below sees a bar no higher than VOUT_Max.
            BAR_VOUT(0, Me.Name) = VOUT_Max(Me.Name)
            Set_Val("bar", Me.Name)
        End If

        If BAR_VOUT(0, Me.Name) + VOUT_TRIM(Me.Name) > VOUT_Max(Me.Name) Then
            ' Max 12, bar 10 and trim 3 give trim 2. A trim lowered here is never negative, so
            ' only a trim read as negative reaches the branch below.
            VOUT_TRIM(Me.Name) = VOUT_Max(Me.Name) - BAR_VOUT(0, Me.Name)
            Set_Val("VOUT_TRIM", Me.Name)
        End If

        If VOUT_TRIM(Me.Name) < 0 Then
            ' A negative trim puts the marker at 0 V, which is Y 479.
            swf_VOUT.SetVariable("ll_0", V_2_Y(0))
        Else
            ' Maps trim onto a 415-unit span ending at 479. Trim 6 with max 12 gives 479 - 208 =
            ' 271. This uses the clamped trim, the one saved.
            swf_VOUT.SetVariable("ll_0", V_2_Y(VOUT_TRIM(Me.Name)))
        End If

        If BAR_VOUT(3, Me.Name) > VOUT_Max(Me.Name) Then
            ' Only bars above VOUT_Max are written back; the others are not saved.
            BAR_VOUT(3, Me.Name) = VOUT_Max(Me.Name)
            Set_Val("bar_3", Me.Name)
        End If

        If BAR_VOUT(4, Me.Name) > VOUT_Max(Me.Name) Then
            BAR_VOUT(4, Me.Name) = VOUT_Max(Me.Name)
            Set_Val("bar_4", Me.Name)
        End If

        If BAR_VOUT(5, Me.Name) > VOUT_Max(Me.Name) Then
            BAR_VOUT(5, Me.Name) = VOUT_Max(Me.Name)
            Set_Val("bar_5", Me.Name)
        End If

        If BAR_VOUT(6, Me.Name) > VOUT_Max(Me.Name) Then
            BAR_VOUT(6, Me.Name) = VOUT_Max(Me.Name)
            Set_Val("bar_6", Me.Name)
        End If

        If BAR_VOUT(7, Me.Name) > VOUT_Max(Me.Name) Then
            BAR_VOUT(7, Me.Name) = VOUT_Max(Me.Name)
            Set_Val("bar_7", Me.Name)
        End If

        If BAR_VOUT(9, Me.Name) > VOUT_Max(Me.Name) Then
            BAR_VOUT(9, Me.Name) = VOUT_Max(Me.Name)
            Set_Val("bar_9", Me.Name)
        End If

        If BAR_VOUT(11, Me.Name) > VOUT_Max(Me.Name) Then
            BAR_VOUT(11, Me.Name) = VOUT_Max(Me.Name)
            Set_Val("bar_11", Me.Name)
        End If


        If BAR_VOUT(13, Me.Name) > VOUT_Max(Me.Name) Then
            BAR_VOUT(13, Me.Name) = VOUT_Max(Me.Name)
            Set_Val("bar_13", Me.Name)
        End If

        ' Read after the clamping, so a failure here skips Form_Setup even though clamped values
        ' were already saved.
        If Get_Val("Transition Rate", Me.Name) = False Then Exit Sub

        Form_Setup()


    End Sub


End Class
