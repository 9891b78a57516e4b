' Placeholder, to be replaced.
Public Class frm_Spy : Inherits Form
    Friend ckbx_Read As New CheckBox
    Friend ckbx_Write As New CheckBox
    Friend lv As New ListView
End Class
