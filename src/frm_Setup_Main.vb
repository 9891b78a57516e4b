' Placeholder, to be replaced.
Public Class frm_Setup_Main : Inherits Form
    Public Sub Form_Setup()
    End Sub
End Class
