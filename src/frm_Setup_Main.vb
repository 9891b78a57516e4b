''' <summary>
''' Setup window. A Flash page draws the device's setup map, and each part clicked on it comes back
''' through FSCommand as the Open_Window name of the window to open for this device.
''' </summary>
Public Class frm_Setup_Main

    Private Sub frm_Setup_Main_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        Selected_ID = Me.Name
    End Sub

    Private Sub frm_Setup_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        swf_Setup.Movie = Application.StartupPath & "\Restricted\SWF\Setup_Main.swf"
    End Sub

    ''' <summary>
    ''' Called by Open_Window once the window is shown: gives the page the device, 51 for ADP1051
    ''' and 50 otherwise.
    ''' </summary>
    Public Sub Form_Setup()
        If Dev_Type = "ADP1051" Then swf_Setup.SetVariable("_root.dev", 51) Else swf_Setup.SetVariable("_root.dev", 50)
    End Sub

    Private Sub swf_Setup_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_Setup.FSCommand
        Select Case e.command
            Case "Close"
                frm_Win_Navi.Del_Win(Me.Text)
                Me.Close()
            Case Else
                ' Every other command is the name of a window, opened for this device.
                Open_Window(e.command, Me.Name)
        End Select
    End Sub

End Class
