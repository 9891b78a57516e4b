''' <summary>
''' Edits one 512-byte EEPROM page as text, with each character code mirrored into the shared
''' EEPROM_GUI_Val buffer, indexed by byte, page and device ID, and listed as index/value pairs.
''' Choosing a page or reloading reads the device into the buffer and redraws; typing rewrites the
''' buffer; Apply unlocks, writes, rereads and relocks. Me.Name must parse as an integer, since it
''' is the device ID throughout.
''' </summary>
Public Class frm_EEPROM
    ''' <summary>
    ''' Combo index plus this gives the buffer page, plus 178 more the EEPROM page; index 0 gives
    ''' buffer page 2 and EEPROM page 180.
    ''' </summary>
    Dim Page_Offset As Integer = 2

    Private Sub txbx_Input_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbx_Input.TextChanged
        ' Empty text, left by Clear or by deleting every character, zeroes buffer and list
        ' through Clear's handler.
        If txbx_Input.Text <> "" Then
            ' Str adds a leading space, so 5 typed characters show " 507 Characters left".
            lbl_char.Text = Str(512 - txbx_Input.TextLength) + " Characters left"
            Dim input As String = txbx_Input.Text
            lv_dec.Items.Clear()
            Dim i As Integer
            For i = 1 To 512
                Dim lvitm As ListViewItem
                Dim data As Integer
                ' Positions past the text are zero-filled so all 512 bytes are rewritten, and
                ' characters beyond 512 are ignored.
                If i > txbx_Input.TextLength Then
                    data = 0
                Else
                    data = Asc(Mid(input, i, 1))
                End If
                EEPROM_GUI_Val(i - 1, cmb_Page.SelectedIndex + Page_Offset, CInt(Me.Name)) = data
                lvitm = lv_dec.Items.Add(CStr(i - 1))
                lvitm.SubItems.Add(CStr(data))
            Next
        Else
            btn_Reset_Click(sender, e)
        End If
    End Sub

    Private Sub frm_EEPROM_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        ' Records this form's device so shared code targets it.
        Selected_ID = CInt(Me.Name)
    End Sub

    Private Sub frm_EEPROM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Raises SelectedIndexChanged, which performs the initial read.
        cmb_Page.SelectedIndex = 0
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        frm_Win_Navi.Del_Win(Me.Text)
        Me.Close()
    End Sub

    Private Sub btn_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
        lv_dec.Items.Clear()
        txbx_Input.Text = ""
        lbl_char.Text = "512 Characters left"
        Dim i As Integer
        For i = 1 To 512
            Dim lvitm As ListViewItem
            EEPROM_GUI_Val(i - 1, cmb_Page.SelectedIndex + Page_Offset, CInt(Me.Name)) = 0
            lvitm = lv_dec.Items.Add(CStr(i - 1))
            lvitm.SubItems.Add(CStr(0))
        Next
    End Sub
    Private Sub Get_Data()
        EEPROM(CInt(Me.Name), cmb_Page.SelectedIndex + Page_Offset + 178, "R", 511, 0)
    End Sub
    Private Sub Display_Data()
        Dim i As Integer
        lv_dec.Items.Clear()
        Dim data As Integer
        Dim txt As String = ""
        For i = 1 To 512
            Dim lvitm As ListViewItem
            data = EEPROM_GUI_Val(i - 1, cmb_Page.SelectedIndex + Page_Offset, CInt(Me.Name))
            ' Zero bytes become null characters in the text.
            txt = txt + Chr(data)
            lvitm = lv_dec.Items.Add(CStr(i - 1))
            lvitm.SubItems.Add(CStr(data))
        Next

        ' Raises TextChanged, which writes the same values back and rebuilds the list.
        txbx_Input.Text = txt
    End Sub
   
    Private Sub cmb_Reload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Reload.Click
        Get_Data()
        Display_Data()
    End Sub

    Private Sub cmb_Page_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Page.SelectedIndexChanged
        Get_Data()
        Display_Data()
    End Sub

    Private Sub cmb_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Apply.Click
        ' Writes sit between unlock and lock.
        Set_Val("Unlock EEPROM", CInt(Me.Name))
        EEPROM(CInt(Me.Name), cmb_Page.SelectedIndex + Page_Offset + 178, "Re", 511, 0)
        EEPROM(CInt(Me.Name), cmb_Page.SelectedIndex + Page_Offset + 178, "W", 511, 0)
        Get_Data()
        Display_Data()
        Set_Val("Lock EEPROM", CInt(Me.Name))
    End Sub
End Class
