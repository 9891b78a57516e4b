' Sets up one numbered settings window and reloads its stored values, using the form's Name (for
' example "3") as the index into shared per-window arrays. On Load it points four Flash players at
' SWF files under the startup folder, fills the fixed combo lists and reads each named setting
' through Get_Val in order. It then runs Win_Setup, but only if every read succeeded. Each
' activation records the window's number in Selected_ID and recomputes the values kept in the
' shared arrays for that index through Setup_Mod. Me.Name must parse as an integer, or CInt throws
' InvalidCastException.
Partial Public Class frm_PWM50
    Inherits System.Windows.Forms.Form

#Region "Form Native"
    Private Sub frm_PWM50_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call Label_Refresh(Me.Text)
        ' Later shared code can tell from Selected_ID which window is in front.
        Selected_ID = CInt(Me.Name)
        Call Setup_Mod()
        TabControl1.Focus()
    End Sub
    Private Sub frm_PWM50_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dir As String = Application.StartupPath
        swf_OUTA.Movie = dir & "\Restricted\SWF\PWMBlue.swf"
        swf_OUTB.Movie = dir & "\Restricted\SWF\PWMBlue.swf"
        swf_SR1.Movie = dir & "\Restricted\SWF\PWMRed.swf"
        swf_SR2.Movie = dir & "\Restricted\SWF\PWMRed.swf"
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(1)

        ' Items.Item(0) throws ArgumentOutOfRangeException if the combo has no items at load.
        cmb_DeltaT1.Text = cmb_DeltaT1.Items.Item(0)
        cmb_DeltaT2.Text = cmb_DeltaT2.Items.Item(0)

        ' Fills the lists before Get_Values reads the stored settings.
        Call Setup_Fixed_Cmb()
        Me.rdbtn_Device.Checked = True
        Call Get_Values()

    End Sub
#End Region

#Region "Setup Combos"

    Private Sub Setup_Fixed_Cmb()

        Me.cmb_Freq.Items.Clear()
        For I As Integer = 0 To 63
            Me.cmb_Freq.Items.Insert(I, Freq_Look(1, I))
        Next I

        Me.cmb_dly.Items.Clear()
        For I As Integer = 0 To 63
            ' Gives 64 steps of 5: 0, 5, … 315.
            Me.cmb_dly.Items.Insert(I, I * 5)
        Next I

        Me.cmb_ts.Items.Clear()
        ' Gives 256 steps of 5: 0, 5, … 1275.
        For I As Integer = 0 To 255
            Me.cmb_ts.Items.Add(I * 5)
        Next

    End Sub

#End Region

#Region "Setup Mod"
    Public Sub Setup_Mod()
        ' IIf evaluates both branches, and full bridge halves the value below: a conversion of 400
        ' gives 200.
        Dim BridgeCount As Integer = IIf(Full_Bridge(CInt(Me.Name)) = True, 2, 1)
        ModH(0, CInt(Me.Name)) = Mod_Conversion(CInt(ModH(1, CInt(Me.Name))), SwitchFreq_Val(CInt(Me.Name))) / BridgeCount
        ' Uses ModH(0) from the line above, so this order must stay; MH and ML get the same value.
        MH(CInt(Me.Name)) = Time_2_X(ModH(0, CInt(Me.Name))) - 50
        ML(CInt(Me.Name)) = Time_2_X(ModH(0, CInt(Me.Name))) - 50
        MHT(CInt(Me.Name)) = ModH(0, CInt(Me.Name))
        MLT(CInt(Me.Name)) = ModH(0, CInt(Me.Name))

        ' Runs once per output, after the shared values are updated.
        Call Setup_Mods("OUTA")
        Call Setup_Mods("OUTB")
        Call Setup_Mods("SR1")
        Call Setup_Mods("SR2")

    End Sub
#End Region

#Region "Get Values"
    Private Sub Get_Values()

        ' The first failed read stops the load, so later keys stay unread and Win_Setup never
        ' runs.
        If Get_Val("SwitchFreq", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("Full Bridge", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("Modulation", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("ModH", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("OUTA_R", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("OUTA_F", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("OUTB_R", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("OUTB_F", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("SR1_R", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("SR1_F", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("SR2_R", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("SR2_F", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("Pulse Skip", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("PS Threshold", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("FB Open Loop", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("PWMD", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("VS Mod", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("VS Enable", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("DTUpdate", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("DTScale", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("DTAvgT", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("DTThresh", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("DT", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("SR Delay", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("Overflow", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("OUT_AB_DTAS", CInt(Me.Name)) = False Then Exit Sub
        If Get_Val("SR_12_DTAS", CInt(Me.Name)) = False Then Exit Sub

        Call Win_Setup()

        ' Clears the pending-change flag once the loaded values are shown.
        Variable_Change = False
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(1)

    End Sub
#End Region

End Class
