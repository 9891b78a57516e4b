' Sets up a PWM form's graphics, fixed combo lists and modulation values. On load it points four
' blue and two red Flash controls at their movies, fills the frequency, delay and ts lists, checks
' the device radio button and calls Get_Values. On each activation it calls Label_Refresh with its
' caption, records its Name in Selected_ID and calls Setup_Mod. Setup_Mod reads and writes shared
' tables keyed by Me.Name, so that name must match their keys.
Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

    Private Sub frm_PWM_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call Label_Refresh(Me.Text)
        Selected_ID = Me.Name
        Call Setup_Mod()

        Me.TabControl1.Focus()


    End Sub

    Private Sub frm_PWM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'setup graphics
        Me.swf_OUTA.Movie = Application.StartupPath & "\Restricted\SWF\PWMBlue.swf"
        Me.swf_OUTB.Movie = Application.StartupPath & "\Restricted\SWF\PWMBlue.swf"
        Me.swf_OUTC.Movie = Application.StartupPath & "\Restricted\SWF\PWMBlue.swf"
        Me.swf_OUTD.Movie = Application.StartupPath & "\Restricted\SWF\PWMBlue.swf"

        Me.swf_SR1.Movie = Application.StartupPath & "\Restricted\SWF\PWMRed.swf"
        Me.swf_SR2.Movie = Application.StartupPath & "\Restricted\SWF\PWMRed.swf"

        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(1)


        ' Items(0) needs each list to hold at least one item.
        Me.cmb_DeltaT1.Text = Me.cmb_DeltaT1.Items(0)
        Me.cmb_DeltaT2.Text = Me.cmb_DeltaT2.Items(0)

        Call Setup_Fixed_Cmb()

        Me.rdbtn_Device.Checked = True

        Call Get_Values()


    End Sub

    Private Sub Setup_Fixed_Cmb()
        Dim ind As Integer


        Me.cmb_Freq.Items.Clear()
        For ind = 0 To 63
            ' Gives 64 entries taken from row 1 of Freq_Look, so list position equals table index.
            Me.cmb_Freq.Items.Insert(ind, Freq_Look(1, ind))
        Next ind

        Me.cmb_dly.Items.Clear()
        For ind = 0 To 63
            ' The values run from 0 to 315 in steps of 5, so index 63 gives 315.
            Me.cmb_dly.Items.Insert(ind, ind * 5)
        Next ind


        Me.cmb_ts.Items.Clear()
        For ind = 0 To 255
            ' The values run from 0 to 1275 in steps of 5 over 256 entries.
            Me.cmb_ts.Items.Add(ind * 5)
        Next ind

    End Sub

    Public Sub Setup_Mod()
        Dim divisor As Integer

        ' A full bridge halves the value, so a converted 100 becomes 50.
        divisor = IIf(Full_Bridge(Me.Name), 2, 1)

        ModH(0, Me.Name) = Mod_Conversion(ModH(1, Me.Name), SwitchFreq_Val(Me.Name)) / divisor

        ' MH and ML, and MHT and MLT below, all start from the same ModH(0) value.
        MH(Me.Name) = Time_2_X(ModH(0, Me.Name)) - 50
        ML(Me.Name) = Time_2_X(ModH(0, Me.Name)) - 50

        MHT(Me.Name) = ModH(0, Me.Name)
        MLT(Me.Name) = ModH(0, Me.Name)

        Call Setup_Mods("OUTA")
        Call Setup_Mods("OUTB")
        Call Setup_Mods("OUTC")
        Call Setup_Mods("OUTD")

        Call Setup_Mods("SR1")
        Call Setup_Mods("SR2")

    End Sub

End Class
