''' <summary>
''' Changes a chip password through a Flash keypad, in two steps tracked by Pwd_Step. Keypad
''' FSCommand events build a space-separated hex entry of up to four digits. On Enter at step 0, the
''' old password is stored in Chip_Password(0, id) and sent with Set_Val, then the flag is read back
''' with Get_Val. At step 1, the old and then the new value are sent with "Change Password" and the
''' form closes. The chip index comes from the form's Name, and Form_Setup resets the step and the
''' display.
''' </summary>
Public Class frm_Reset
    ''' <summary>
    ''' 0 while the old password is being entered, 1 while the new one is.
    ''' </summary>
    Dim Pwd_Step As Integer
    ''' <summary>
    ''' Keeps the old password from step 0 so that step 1 can send it before the new value.
    ''' </summary>
    Dim Old_Pwd As Integer

    Private Sub frm_Reset_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        Selected_ID = CInt(Me.Name)
    End Sub

    Private Sub frm_Reset_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frm_Main

        swf_Pwd.Movie = Application.StartupPath & "\Restricted\SWF\pwd.swf"
        Call Form_Setup()
    End Sub
    Sub Form_Setup()
        txb_num.Text = ""
        ' The entry is recentred after every keypad event because its width changes with the text.
        txb_num.Left = (Me.Width - txb_num.Width) / 2
        lbl_warn.Visible = False
        Pwd_Step = 0
        lbl_name.Text = "Enter Old Chip Password"
        lbl_name.Left = (Me.Width - lbl_name.Width) / 2
    End Sub

    Private Sub frm_Reset_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_Pwd.FSCommand
        Select Case e.command
            Case "number"
                ' Digits are separated by single spaces, so length 7 means four digits, such as "1
                ' 2 A F", and any further digits are dropped.
                If txb_num.Text.Length < 1 Then
                    txb_num.Text = txb_num.Text & e.args
                ElseIf txb_num.Text.Length < 7 Then
                    txb_num.Text = txb_num.Text & " " & e.args
                End If
                txb_num.Left = (Me.Width - txb_num.Width) / 2
            Case "del"
                If txb_num.Text.Length = 1 Then
                    txb_num.Text = txb_num.Text.Remove(txb_num.Text.Length - 1)
                ElseIf txb_num.Text.Length > 1 AndAlso txb_num.Text.Length <= 7 Then
                    txb_num.Text = txb_num.Text.Remove(txb_num.Text.Length - 2)
                End If
                txb_num.Left = (Me.Width - txb_num.Width) / 2
                lbl_warn.Visible = False
            Case "clear_all"
                If txb_num.Text.Length > 0 Then _
                txb_num.Text = ""
                txb_num.Left = (Me.Width - txb_num.Width) / 2
                lbl_warn.Visible = False
            Case "enter"
                ' Enter with no digit is ignored at either step, so nothing is sent.
                If txb_num.Text = "" Then Exit Select
                If Pwd_Step = 0 Then
                    ' The spaces are stripped and the digits parsed as hex, so "1 2 A F" becomes
                    ' &H12AF, which is 4783.
                    Chip_Password(0, CInt(Me.Name)) = CInt("&H" & Replace(txb_num.Text, " ", ""))
                    Set_Val("Chip Password", CInt(Me.Name))
                    Get_Val("Chip Password Flag", CInt(Me.Name))
                    ' A flag of 1 moves on to step 1; otherwise the warning shows and the step
                    ' stays at 0.
                    If Chip_Password(1, CInt(Me.Name)) = 1 Then
                        ' The stored value is moved off the entered password: &HFFFF becomes
                        ' &HFFFE, and any other value is incremented.
                        If Chip_Password(0, CInt(Me.Name)) = &HFFFF Then
                            Chip_Password(0, CInt(Me.Name)) = &HFFFE
                        Else
                            Chip_Password(0, CInt(Me.Name)) = Chip_Password(0, CInt(Me.Name)) + 1
                        End If
                        lbl_warn.Visible = False
                        Pwd_Step = 1
                        Old_Pwd = CInt("&H" & Replace(txb_num.Text, " ", ""))
                        txb_num.Text = ""
                        lbl_name.Text = "Enter New Chip Password"
                        Get_Val("Chip Password Flag", CInt(Me.Name))
                    Else
                        lbl_warn.Visible = True
                    End If
                ElseIf Pwd_Step = 1 Then
                    ' The old password is put back in the slot and sent before the new one, and
                    ' both sends use "Change Password".
                    Chip_Password(0, CInt(Me.Name)) = Old_Pwd
                    Set_Val("Change Password", CInt(Me.Name))
                    Chip_Password(0, CInt(Me.Name)) = CInt("&H" & Replace(txb_num.Text, " ", ""))
                    Set_Val("Change Password", CInt(Me.Name))
                    frm_Win_Navi.Del_Win(Me.Text)
                    Me.Close()
                End If
        End Select
    End Sub

    Private Sub btn_close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_close.Click
        ' Closes without a change, passing the form's Text to Del_Win as a completed change also
        ' does.
        frm_Win_Navi.Del_Win(Me.Text)
        Me.Close()
    End Sub
End Class
