' Placeholder, to be replaced.
Partial Public Class frm_VOUT
    Inherits Form
    Public Sub Form_Setup()
    End Sub
    Private Function V_2_Y(ByVal v As Single) As Single
        Return 0
    End Function
End Class
