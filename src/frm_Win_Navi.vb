' Placeholder, to be replaced.
Public Class frm_Win_Navi : Inherits Form
    Public Sub Add_Win(ByVal caption As String)
    End Sub
    Public Sub Del_Win(ByVal caption As String)
    End Sub
End Class
