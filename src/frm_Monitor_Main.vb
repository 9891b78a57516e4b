''' <summary>
''' Hosts a Flash movie that draws a monitor panel for the device whose ID is the form's Name. Load
''' chooses the movie and sets its dev variable to 51 or 50. Activation makes this the selected
''' device and starts Timer1. Unless in simulation, Form_Setup runs only when the device is neither
''' write-protected nor locked. Each tick reads four measurements and writes them to movie labels,
''' and Deactivate stops polling. FSCommand events from the movie close the form, open related
''' windows or change the update rate.
''' </summary>
Public Class frm_Monitor_Main

    Private Sub frm_Monitor_Main_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)

        Selected_ID = Me.Name
        ' Polling starts even when the protect or password check skips Form_Setup.
        Timer1.Enabled = True
        If Simulation_Mode = False Then
            If W_Protect(Me.Name) = 0 Then
                If Chip_Password(1, Me.Name) = 1 Then
                    Form_Setup()
                End If
            End If
        Else
            If Simulation_Mode = True Then
                Form_Setup()
            End If
        End If
    End Sub

    Private Sub frm_Monitor_Main_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Timer1.Enabled = False
    End Sub

    Private Sub frm_Monitor_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        swf_Monitor.Movie = Application.StartupPath & "\Restricted\SWF\Monitor_Main.swf"
        ' Form_Setup reads this value back from the movie to choose frame numbers.
        If Dev_Type = "ADP1051" Then swf_Monitor.SetVariable("_root.dev", 51) Else swf_Monitor.SetVariable("_root.dev", 50)
    End Sub

    Sub Form_Setup()
        ' These three results are ignored. Only a failed "Update Rate" read aborts setup.
        Get_Val("SwitchFreq", Me.Name)

        Get_Val("Full Bridge", Me.Name)
        Get_Val("CS2 Sensing", Me.Name)


        If Get_Val("Update Rate", Me.Name) = False Then Exit Sub
        swf_Monitor.SetVariable("_root.cmb_rate.selectedIndex", UpdateRate(Me.Name))
        ' Only indexes 22, 23 and 24 act. The other Board entries fall through the Select.
        For j = 0 To 33

            Select Case j
                Case 22
                    If Board(j, Me.Name) = 1 Then
                        swf_Monitor.SetVariable("_root.CR1R2._x", 884)
                    Else
                        swf_Monitor.SetVariable("_root.CR1R2._x", 1200)
                    End If
                Case 23
                    If swf_Monitor.GetVariable("_root.dev") = 50 Then
                        ' For dev 50 the frame is offset by two; for example, Board value 1 goes
                        ' to frame 3.
                        swf_Monitor.GotoFrame(Board(j, Me.Name) + 2)
                    Else
                        swf_Monitor.GotoFrame(Board(j, Me.Name))
                    End If

                Case 24
                    If Board(j, Me.Name) = 1 Then
                        swf_Monitor.SetVariable("_root.LC2._x", 584)
                    Else
                        swf_Monitor.SetVariable("_root.LC2._x", 1200)
                    End If

            End Select
        Next
        If Dev_Type = "ADP1051" Then
            ' On other device types CS2HS is left where it is. Here y -200 puts it above the
            ' movie's top edge.
            If CS2_Sense(Me.Name) = 1 Then
                swf_Monitor.SetVariable("_root.CS2HS._x", 642)
                swf_Monitor.SetVariable("_root.CS2HS._y", 57)
            Else
                swf_Monitor.SetVariable("_root.CS2HS._x", 642)
                swf_Monitor.SetVariable("_root.CS2HS._y", -200)

            End If
        End If

    End Sub

    Sub Refresh_Readings()
        ' Math.Round keeps two decimals with midpoint-to-even rounding; for example, 12.3456 shows
        ' as "12.35 V".
        swf_Monitor.SetVariable("_root.lbl_IPV.text", Math.Round(IPV_Val(Me.Name), 2) & " V")
        swf_Monitor.SetVariable("_root.lbl_CS1.text", Math.Round(CS1_Val(Me.Name), 2) & " A")
        swf_Monitor.SetVariable("_root.lbl_CS2.text", Math.Round(CS2_Val(Me.Name), 2) & " A")
        swf_Monitor.SetVariable("_root.lbl_VS.text", Math.Round(VS_Val(Me.Name), 2) & " V")

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Reads stop at the first failure, leaving the labels with their previous values.
        If Get_Val("IPV", Me.Name) = False Then Exit Sub
        If Get_Val("VS Val", Me.Name) = False Then Exit Sub
        If Get_Val("CS2 Val", Me.Name) = False Then Exit Sub
        If Get_Val("CS1 Val", Me.Name) = False Then Exit Sub
        Refresh_Readings()
    End Sub


    Private Sub swf_Monitor_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_Monitor.FSCommand
        Select Case e.command
            Case "Close"
                ' The window is removed from the navigator list before the form closes.
                frm_Win_Navi.Del_Win(Me.Text)
                Me.Close()

            Case "Flags_Readings"
                Open_Window("Indicators2", Me.Name)
            Case "Scope"
                Open_Window("Scope", Me.Name)
            Case "Rate"
                ' The movie's argument string is stored as the rate and then written to the
                ' device.
                UpdateRate(Me.Name) = e.args
                Set_Val("Update Rate", Me.Name)

        End Select

    End Sub

End Class
