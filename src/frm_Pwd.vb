''' <summary>
''' Collects a chip password typed on a Flash keypad, shows it as hex digits separated by spaces,
''' and sends it to the chip. The movie raises FSCommand events that add a digit, delete one, clear
''' the entry or submit it. On enter, the text is read as hex into Chip_Password(0) and written with
''' Set_Val. The flag read back with Get_Val decides whether the form closes or shows the warning.
''' Board(32, Me.Name) holds the Remember setting, which follows the checkbox, and Board(33,
''' Me.Name) holds the remembered password that Form_Setup loads back into the box.
''' </summary>
Public Class frm_Pwd
    Private Sub frm_Pwd_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call md_GUI_Enviornment.Label_Refresh(Me.Text)
        Selected_ID = Me.Name
    End Sub

    Private Sub frm_Pwd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MdiParent = frm_Main
        swf_Pwd.Movie = Application.StartupPath & "\Restricted\SWF\pwd.swf"
        Call Form_Setup()
    End Sub
    Public Sub Form_Setup()
        txb_num.Text = ""
        txb_num.Left = (Me.Width - txb_num.Width) / 2
        lbl_warn.Visible = False
        ' Setting Checked here can raise CheckedChanged, which rewrites Board(32) as exactly 0 or
        ' 1.
        ckb_remember.Checked = Board(32, Me.Name) <> 0
        If Board(32, Me.Name) = 1 Then
            txb_num.Text = Hex(Board(33, Me.Name))
            ' Spaces are inserted from the right so that the earlier insert positions stay valid:
            ' Hex of 419 gives "1A3", and inserting at 2 and then at 1 yields "1 A 3".
            For I = txb_num.Text.Length - 1 To 1 Step -1
                txb_num.Text = txb_num.Text.Insert(I, " ")
            Next
            txb_num.Left = (Me.Width - txb_num.Width) / 2
        End If
    End Sub

    Private Sub frm_Pwd_FSCommand(ByVal sender As System.Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_Pwd.FSCommand
        Select Case e.command
            Case "number"
                ' Digits are joined by single spaces, so a length of 7 means four digits ("1 2 3
                ' 4") and any further digits are ignored.
                If txb_num.Text.Length < 1 Then
                    txb_num.Text = txb_num.Text & e.args
                ElseIf txb_num.Text.Length < 7 Then
                    txb_num.Text = txb_num.Text & " " & e.args
                End If
                txb_num.Left = (Me.Width - txb_num.Width) / 2
            Case "del"
                ' A delete removes the last digit together with the space before it, and a lone
                ' digit leaves the box empty.
                If txb_num.Text.Length = 1 Then
                    txb_num.Text = txb_num.Text.Remove(txb_num.Text.Length - 1)
                ElseIf txb_num.Text.Length > 1 AndAlso txb_num.Text.Length <= 7 Then
                    txb_num.Text = txb_num.Text.Remove(txb_num.Text.Length - 2)
                End If
                txb_num.Left = (Me.Width - txb_num.Width) / 2
                lbl_warn.Visible = False
            Case "clear_all"
                If txb_num.Text.Length > 0 Then
                    txb_num.Text = ""
                End If
                txb_num.Left = (Me.Width - txb_num.Width) / 2
                lbl_warn.Visible = False
            Case "enter"
                ' Enter with no digit is ignored.
                If txb_num.Text = "" Then Exit Select
                ' The spaces are stripped and the rest is read as hex, so "1 A 3" becomes &H1A3,
                ' which is 419.
                Chip_Password(0, Me.Name) = CInt("&H" & Replace(txb_num.Text, " ", ""))
                Call Set_Val("Chip Password", Me.Name)
                Call Get_Val("Chip Password Flag", Me.Name)
                ' A value of 1 in Chip_Password(1), read after Get_Val, means the chip accepted
                ' the password.
                If Chip_Password(1, Me.Name) = 1 Then
                    ' The stored password is updated only while Remember is on, and only with one
                    ' the chip accepted.
                    If Board(32, Me.Name) = 1 Then Board(33, Me.Name) = Chip_Password(0, Me.Name)
                    lbl_warn.Visible = False
                    frm_Win_Navi.Del_Win(Me.Text)
                    Me.Close()
                    Call Check_Lock()
                Else
                    lbl_warn.Visible = True
                End If
        End Select
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        frm_Win_Navi.Del_Win(Me.Text)
        Me.Close()
    End Sub

    Private Sub ckb_remember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckb_remember.CheckedChanged
        If ckb_remember.Checked Then
            Board(32, Me.Name) = 1
        Else
            Board(32, Me.Name) = 0
        End If
    End Sub

    Private Sub ckb_remember_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckb_remember.MouseLeave
        ' Gives focus back to the keypad movie once the pointer leaves the checkbox or a click on
        ' it ends.
        swf_Pwd.Focus()
    End Sub

    Private Sub ckb_remember_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckb_remember.MouseUp
        swf_Pwd.Focus()
    End Sub
End Class
