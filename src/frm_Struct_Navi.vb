' Loads a Flash navigation movie and turns the commands it raises into windows for the device
' chosen by the shared Global_ID. Register access and monitoring open directly. Setup and GUI
' settings first check Part_Lock, and for a locked part they offer to unlock it through
' Lock_Unlock.
Imports System.Windows.Forms

Public Class frm_Struct_Navi

    Private Sub frm_Struct_Navi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The path is built from the startup folder, so the SWF must sit under Restricted\SWF
        ' beside the executable.
        swf_Struct_Navi.Movie = Application.StartupPath & "\Restricted\SWF\Struct_Navi.swf"
    End Sub

    Private Sub swf_Struct_Navi_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_Struct_Navi.FSCommand
        ' Any command not listed below does nothing.
        Select Case e.command
            Case "regacc"
                Open_Window("Registers", Global_ID)
            Case "setup"
                ' Only a Part_Lock value of 1 opens Setup directly. Any other value prompts the
                ' user, and answering Yes passes "Setup" to Lock_Unlock.
                If Part_Lock(Global_ID) = 1 Then
                    Open_Window("Setup", Global_ID)
                Else : If MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now locked." & Environment.NewLine & _
                                            "Unlock the part now?", "Chip Password", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        Lock_Unlock("Setup")
                    End If
                End If
            Case "monitor"
                Open_Window("Monitor", Global_ID)
            ' This uses the same lock check as setup, with "GUI Settings" as the window name.
            Case "GUIset"
                If Part_Lock(Global_ID) = 1 Then
                    Open_Window("GUI Settings", Global_ID)
                Else : If MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now locked." & Environment.NewLine & _
                        "Unlock the part now?", "Chip Password", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        Lock_Unlock("GUI Settings")
                    End If
                End If
        End Select
    End Sub


End Class
