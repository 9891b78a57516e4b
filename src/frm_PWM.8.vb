' Placeholder, to be replaced.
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
