''' <summary>
''' A plain device window: it shows its caption and a Close button, which also
''' works where Open_Window removes the border. Like the other device windows its Name holds the
''' device index, activation selects that device and closing takes it off the navigator.
''' </summary>
Public Class frm_Device_Window
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_Close As New Button With {.Text = "Close", .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
    Friend lbl_Title As New Label With {.AutoSize = True, .Location = New Point(10, 10), .ForeColor = Color.White}

    Public Sub New()
        Me.BackColor = Color.Gray
        Me.ClientSize = New Size(1000, 524)
        Me.StartPosition = FormStartPosition.Manual
        btn_Close.Location = New Point(Me.ClientSize.Width - btn_Close.Width - 10, 10)
        Me.Controls.Add(btn_Close)
        Me.Controls.Add(lbl_Title)
    End Sub

    Private Sub frm_Device_Window_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call Label_Refresh(Me.Text)
        Selected_ID = Me.Name
    End Sub

    Private Sub frm_Device_Window_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        lbl_Title.Text = Me.Text
    End Sub

    Private Sub btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        frm_Win_Navi.Del_Win(Me.Text)
        Me.Close()
    End Sub
End Class

' Device windows with no controls of their own: each shows its caption and a Close button.
Public Class frm_Board_Setup : Inherits frm_Device_Window : End Class
Public Class frm_VIN : Inherits frm_Device_Window : End Class
Public Class frm_CS1 : Inherits frm_Device_Window : End Class
Public Class frm_CS2_bar : Inherits frm_Device_Window : End Class
Public Class frm_Flags : Inherits frm_Device_Window : End Class
Public Class frm_Flags50 : Inherits frm_Device_Window : End Class
Public Class frm_General : Inherits frm_Device_Window : End Class
Public Class frm_CCM : Inherits frm_Device_Window : End Class
Public Class frm_Filter_New : Inherits frm_Device_Window : End Class
Public Class frm_Scope : Inherits frm_Device_Window : End Class
Public Class frm_Adaptive : Inherits frm_Device_Window : End Class
Public Class frm_Adaptive50 : Inherits frm_Device_Window : End Class
Public Class frm_SoftS : Inherits frm_Device_Window : End Class
Public Class frm_GUIsettings : Inherits frm_Device_Window : End Class
Public Class frm_Temp : Inherits frm_Device_Window : End Class
Public Class frm_Trim : Inherits frm_Device_Window : End Class
