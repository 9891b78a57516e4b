' Sends each of this form's settings through Set_Val, one named setting at a time, and reacts to
' the ModH combo box by storing its index and then calling Setup_Mod. Both paths pass the form's
' Name, so the values they touch are keyed to this form.
Partial Public Class frm_PWM50
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Settings go out in a fixed order. The first Set_Val that returns False ends the sub, so the
    ''' later settings are never sent and the earlier ones are not undone.
    ''' </summary>
    Public Sub Apply_Changes()
        If Not Set_Val("OUTA_R", Name) Then Exit Sub
        If Not Set_Val("OUTA_F", Name) Then Exit Sub
        If Not Set_Val("OUTB_R", Name) Then Exit Sub
        If Not Set_Val("OUTB_F", Name) Then Exit Sub
        If Not Set_Val("SR1_R", Name) Then Exit Sub
        If Not Set_Val("SR1_F", Name) Then Exit Sub
        If Not Set_Val("SR2_R", Name) Then Exit Sub
        If Not Set_Val("SR2_F", Name) Then Exit Sub
        If Not Set_Val("ModH", Name) Then Exit Sub
        If Not Set_Val("Pulse Skip", Name) Then Exit Sub
        If Not Set_Val("PS Threshold", Name) Then Exit Sub
        If Not Set_Val("Modulation", Name) Then Exit Sub
        If Not Set_Val("SwitchFreq", Name) Then Exit Sub
        If Not Set_Val("Full Bridge", Name) Then Exit Sub
        If Not Set_Val("FB Open Loop", Name) Then Exit Sub
        If Not Set_Val("VS Mod", Name) Then Exit Sub
        If Not Set_Val("VS Enable", Name) Then Exit Sub
        If Not Set_Val("Go PWM", Name) Then Exit Sub
        If Not Set_Val("Go Frequency", Name) Then Exit Sub
        If Not Set_Val("PWMD", Name) Then Exit Sub
        If Not Set_Val("DT", Name) Then Exit Sub
        If Not Set_Val("DTThresh", Name) Then Exit Sub
        If Not Set_Val("DTUpdate", Name) Then Exit Sub
        If Not Set_Val("DTScale", Name) Then Exit Sub
        If Not Set_Val("DTAvgT", Name) Then Exit Sub
        If Not Set_Val("SR Delay", Name) Then Exit Sub
        If Not Set_Val("Overflow", Name) Then Exit Sub
        If Not Set_Val("OUT_AB_DTAS", Name) Then Exit Sub
        If Not Set_Val("SR_12_DTAS", Name) Then Exit Sub

    End Sub
    Private Sub cmb_ModH_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_ModH.SelectedIndexChanged
        ' The selected index is stored under index 1 for this form's Name before Setup_Mod is
        ' called. It is -1 when nothing is selected.
        ModH(1, Name) = cmb_ModH.SelectedIndex
        Setup_Mod()
    End Sub
End Class
