''' <summary>
''' Startup splash, shown by frm_Main_Load once the main window has its size: it loads the register
''' files, shows the fixed panels and the scan window (which runs the scan), then it goes.
''' </summary>
Public Class frm_Splash

    Private Sub frm_Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_Reg_Map()
        Load_SFReg_Map()
        Load_OTWReg_Map()
        GUI_Layout("Startup")
        ' Under Mono the tools bar selected there stays behind the dashboard until the main window
        ' is up, so it is brought forward then.
        frm_Tools.BeginInvoke(New MethodInvoker(AddressOf frm_Tools.BringToFront))
        ' The first settings load is the one whose Cancel closes the program (Load_Settings).
        First_Board = True
        frm_Devices.Show()
        Me.Close()
    End Sub
End Class
