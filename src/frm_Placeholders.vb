' Temporary: the forms of the startup and device-window issues.
Public Class frm_Splash : Inherits Form : End Class
Public Class frm_Devices : Inherits Form : End Class
Public Class frm_DashBoard : Inherits Form : End Class
Public Class frm_Registers : Inherits Form : End Class
Public Class frm_Setup_Main : Inherits Form
    Public Sub Form_Setup()
    End Sub
End Class
Public Class frm_Win_Navi : Inherits Form
    Public Sub Add_Win(ByVal caption As String)
    End Sub
    Public Sub Del_Win(ByVal caption As String)
    End Sub
End Class
Public Class frm_Spy : Inherits Form
    Friend ckbx_Read As New CheckBox
    Friend ckbx_Write As New CheckBox
    Friend lv As New ListView
End Class
Partial Public Class frm_PWM
    Public Sub Setup_Mods(ByVal output As String)
    End Sub
    Public Sub Setup_Waves(ByVal output As String)
    End Sub
    Public Sub Setup_Mod_Cmb()
    End Sub
    Public Sub Apply_Changes()
    End Sub
End Class
Partial Public Class frm_PWM50
    Public Sub Setup_Mods(ByVal output As String)
    End Sub
    Public Sub Setup_Waves(ByVal output As String)
    End Sub
    Public Sub Setup_Mod_Cmb()
    End Sub
End Class
Partial Public Class frm_VOUT
    Inherits Form
    Public Sub Form_Setup()
    End Sub
    Private Function V_2_Y(ByVal v As Single) As Single
        Return 0
    End Function
End Class
