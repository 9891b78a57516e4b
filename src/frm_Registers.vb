''' <summary>
''' Register Map. Lists every register of the command list with the value read from the device
''' keyed by Me.Name. A hex value entered for a read-write register is written and read back.
''' </summary>
Public Class frm_Registers

    Private Sub frm_Registers_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        Selected_ID = Me.Name
    End Sub

    Private Sub frm_Registers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim item As ListViewItem
        For reg_add As Integer = 0 To 511
            If Reg(reg_add, 0) <> "" Then
                item = lv_Reg.Items.Add(Ext_Add_Conv(reg_add, "IC"))
                item.Tag = reg_add
                item.SubItems.Add(Reg(reg_add, 0))
                item.SubItems.Add(Reg(reg_add, 1))
                item.SubItems.Add(Read_Reg(reg_add))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the whole register and gives it in hex. Write-only and send-byte registers are not
    ''' read, since I2C would write them.
    ''' </summary>
    Private Function Read_Reg(ByVal reg_add As Integer) As String
        Dim data As Integer
        If Reg(reg_add, 1) <> "RO" And Reg(reg_add, 1) <> "RW" Then Return ""
        I2C(CInt(Me.Name), reg_add, "R", (8 * Reg(reg_add, 2)) - 1, 0, data)
        Return Hex(data) & "h"
    End Function

    Private Sub btn_Write_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Write.Click
        Dim reg_add As Integer
        Dim data As Integer
        If lv_Reg.SelectedItems.Count = 0 Then Exit Sub
        reg_add = lv_Reg.SelectedItems(0).Tag
        If Reg(reg_add, 1) <> "RW" Then Exit Sub
        data = CInt(Val("&H" & txbx_Value.Text & "&"))
        I2C(CInt(Me.Name), reg_add, "W", (8 * Reg(reg_add, 2)) - 1, 0, data)
        lv_Reg.SelectedItems(0).SubItems(3).Text = Read_Reg(reg_add)
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        frm_Win_Navi.Del_Win(Me.Text)
        Me.Close()
    End Sub

End Class
