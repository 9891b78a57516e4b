''' <summary>
''' Main MDI parent window of the tool. On load it adopts the navigation, tool and device forms as
''' its MDI children, puts its version in the title and shows a splash over itself. Size changes are
''' debounced through tmr_Resize before GUI_Layout runs. F1 to F8 open device windows for Global_ID,
''' but only when the device is neither write-protected nor password-locked. On close it closes
''' every child first, then sets Scan and calls Close_Aardvark.
''' </summary>
Public Class frm_Main

    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Delay(200)
        For Each Window As System.Windows.Forms.Form In Me.MdiChildren
            Window.Close()
        Next
        ' The children are closed before Scan is set and the adapter is closed.
        Scan = True
        Close_Aardvark()
    End Sub

    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Str reserves a leading sign space for non-negative numbers, so version 1.2.3 shows as
        ' "Version :  1. 2. 3".
        Me.Text = "DortaTor, Inc. - ADP1051 - Version : " & Str(My.Application.Info.Version.Major) & "." & Str(My.Application.Info.Version.Minor) & "." & Str(My.Application.Info.Version.Build)

        ' Each form is given this form as MdiParent here, at load, so it opens inside this window
        ' when shown later.
        frm_Link.MdiParent = Me

        frm_Struct_Navi.MdiParent = Me
        frm_Tools.MdiParent = Me
        frm_Win_Navi.MdiParent = Me

        frm_DashBoard.MdiParent = Me
        frm_Registers.MdiParent = Me
        frm_IndFlags.MdiParent = Me

        frm_Devices.MdiParent = Me

        frm_Pwd.MdiParent = Me

        ' Places the splash 31 pixels below and 5 pixels right of this form's top-left corner.
        frm_Splash.Top = Me.Top + 31
        frm_Splash.Left = Me.Left + 5

        frm_Splash.Show()


    End Sub
    Private Sub frm_Main_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' SizeChanged fires many times during a drag. Enabling an already running timer does not
        ' restart it, so the layout waits for the next tick instead of running on every event.
        tmr_Resize.Enabled = True
    End Sub

    Private Sub tmr_Resize_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr_Resize.Tick
        ' Turning the timer off first makes it a one-shot, so GUI_Layout runs once per burst of
        ' resizes.
        tmr_Resize.Enabled = False

        GUI_Layout("Resize")


    End Sub

    Private Sub FrmMain_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.F2 Or e.KeyCode = Keys.F3 Or e.KeyCode = Keys.F4 Or e.KeyCode = Keys.F5 Or e.KeyCode = Keys.F6 Or e.KeyCode = Keys.F7 Or e.KeyCode = Keys.F8 Then
            ' Keys open a window only when W_Protect is 0 and Chip_Password(1, ...) returns 1.
            ' Otherwise a message gives the device address in hex and its adapter.
            If W_Protect(Global_ID) = 0 Then
                If Chip_Password(1, Global_ID) = 1 Then
                    If e.KeyCode = Keys.F1 Then Open_Window("Setup", Global_ID)
                    ' The single-line Else belongs to the Dev_Type test, so any device type other
                    ' than the listed one opens the "Flags50" variant.
                    If e.KeyCode = Keys.F2 Then If Dev_Type = "ADP1051" Then Open_Window("Flags", Global_ID) Else Open_Window("Flags50", Global_ID)
                    If e.KeyCode = Keys.F3 Then If Dev_Type = "ADP1051" Then Open_Window("PWM_SR", Global_ID) Else Open_Window("PWM_SR50", Global_ID)
                    If e.KeyCode = Keys.F4 Then Open_Window("General", Global_ID)
                    If e.KeyCode = Keys.F5 Then Open_Window("Indicators", Global_ID)
                    If e.KeyCode = Keys.F6 Then Open_Window("Scope", Global_ID)
                    ' F7 shows frm_Spy directly rather than through Open_Window, so Global_ID is
                    ' not passed.
                    If e.KeyCode = Keys.F7 Then frm_Spy.Show()
                    If e.KeyCode = Keys.F8 Then Open_Window("Registers", Global_ID)
                Else
                    MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now locked.", "Chip Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If
            Else
                MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now on Write Protect mode.", "Write Protect mode", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If

        End If



    End Sub
End Class
