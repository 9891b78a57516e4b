' Runs the link bar, which shows whether Aardvark adapters and devices were found, lets the user
' pick a device and sends button presses to other forms and device routines. frm_Link_Setup lays
' out the controls from No_of_Aardvark and Num_Dev and resets Global_ID to 0. It runs on load and
' again after a scan. Picking a combo entry sets Global_ID, and the tooltip, unlock, write-protect
' and board EEPROM handlers use it to index the shared per-device arrays, so their text and
' actions follow the selected device.
Imports Microsoft.Win32
Imports System.Drawing.Color
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports TotalPhase

Partial Public Class frm_Link

#Region "Tooltip Definition"

    Private Sub btn_Scan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Scan.MouseEnter
        ToolTip1.SetToolTip(btn_Scan, "Scan for ADP1051")
    End Sub

    Private Sub btn_FileIO_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_FileIO.MouseEnter
        ToolTip1.SetToolTip(btn_FileIO, "Open Toolbar for Save and Load options")
    End Sub

    Private Sub btn_Dashboard_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Dashboard.MouseEnter
        ToolTip1.SetToolTip(btn_Dashboard, "Open Dashboard for Monitor and Control")
    End Sub

    Private Sub btn_EEPROM_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_EEPROM.MouseEnter
        ToolTip1.SetToolTip(btn_EEPROM, "Program command and board settings into EEPROM")
    End Sub

    Private Sub btn_Spy_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Spy.MouseEnter
        ToolTip1.SetToolTip(btn_Spy, "Open spy window to monitor I2C communication between GUI and Device")
    End Sub

    Private Sub btn_Unlock_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Unlock.MouseEnter
        ToolTip1.SetToolTip(btn_Unlock, "Lock / Unlock Trim Registers")
    End Sub

    Private Sub btn_Wprotect_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Wprotect.MouseEnter
        ' Tests the same W_Protect_btnOn value as the click handler, so the tooltip describes what
        ' a click will do.
        If W_Protect_btnOn(Global_ID) = 1 Then
            ToolTip1.SetToolTip(btn_Wprotect, "Write Protect Mode")
        Else
            ToolTip1.SetToolTip(btn_Wprotect, "Chip Password")
        End If
    End Sub

    ''' <summary>
    ''' When Part_Lock is 0, W_Protect is nonzero and Chip_Password(1) is nonzero, no branch sets a
    ''' tooltip, so the last text set on the button stays.
    ''' </summary>
    Private Sub btn_PartLock_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_PartLock.MouseEnter
        If Part_Lock(Global_ID) = 0 Then
            If W_Protect(Global_ID) Then
                If Chip_Password(1, Global_ID) = 0 Then
                    ToolTip1.SetToolTip(btn_PartLock, "Unlock Chip Password and Write Protect Mode")
                End If
            Else
                ToolTip1.SetToolTip(btn_PartLock, "Unlock Chip Password")
            End If
        Else
            If W_Protect(Global_ID) <> 0 Then
                ToolTip1.SetToolTip(btn_PartLock, "Lock Chip Password and Write Protect Mode")
            Else
                ToolTip1.SetToolTip(btn_PartLock, "Lock Chip Password")
            End If
        End If
    End Sub
#End Region

#Region "Link Frame Initialize and Show Aardvark Info"

    Private Sub frm_Link_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = 95
        ' Setup picks frames of this movie: frame 0 when no adapter is present, frame 2 when one
        ' is.
        swf_Link.Movie = Application.StartupPath & "\Restricted\SWF\Link.swf"
        Call frm_Link_Setup()
    End Sub

    Private Sub btn_FileIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FileIO.Click
        frm_Tools.Select()
    End Sub

    Private Sub btn_Dashboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Dashboard.Click
        frm_DashBoard.Select()
        ' Moves the FileIO and Dashboard buttons to fixed points once the dashboard is opened.
        btn_FileIO.Location = New Point(42, 58)
        btn_Dashboard.Location = New Point(42, 100)
    End Sub

    Public Sub frm_Link_Setup()
        Dim i As Integer
        If No_of_Aardvark > 0 Then
            ' Controls are shown or hidden by moving their Top. A value such as 112 or 155 lies
            ' beyond the 95-pixel height set on load, so that control is pushed out of view. One
            ' device shows its address label; several show the combo instead.
            If Num_Dev = 1 Then
                swf_Link.GotoFrame(2)
                lbl_SimMd.Top = 224
                lbl_SingleDevAdd.Top = 24
                cmb_MultiDev.Top = 112
                ' For example, if column 3 holds 3 and column 2 holds &H50, Str adds a leading
                ' space for positive numbers and the label reads ".. 3 - 50 h".
                lbl_SingleDevAdd.Text = ".." & Str(Device_Address(0, 3)) & " - " & Hex(Device_Address(0, 2)) & " h"
            Else
                swf_Link.GotoFrame(2)
                lbl_SimMd.Top = 220
                lbl_SingleDevAdd.Top = 155
                cmb_MultiDev.Top = 19
                cmb_MultiDev.Items.Clear()
                For i = 0 To Num_Dev - 1

                    ' Inserting at index i keeps each combo index equal to its device index, and
                    ' the SelectedIndexChanged handler depends on this when it copies
                    ' SelectedIndex into Global_ID.
                    cmb_MultiDev.Items.Insert(i, ".." & Str(Device_Address(i, 3)) & " - " & Hex(Device_Address(i, 2)) & " h")
                Next
                cmb_MultiDev.Text = cmb_MultiDev.Items(0)
            End If
        Else
            swf_Link.GotoFrame(0)
            lbl_SimMd.Top = 27
            lbl_SingleDevAdd.Top = 155
            cmb_MultiDev.Top = 112
        End If
        ' Resets to device 0, the device the label or the first combo entry shows.
        Global_ID = 0
        ' The adapter count appears only when there is more than one adapter; with one adapter or
        ' none the label is left blank.
        lbl_NumArdvk.Text = IIf(No_of_Aardvark > 1, Str(No_of_Aardvark), " ")
        ' Image 0 is the icon the unlock handler shows when Unlock is False.
        btn_Unlock.BackgroundImage = frm_Main.imlst_Unlock.Images(0)
    End Sub
#End Region

#Region "Control Button"

#Region "Scan Button"

    Private Sub btn_Scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Scan.Click
        ' Centers frm_Devices over a span that starts at frm_Tools.Left and is as wide as both
        ' forms together. For example, with Tools.Left 0, Tools.Width 200, Me.Width 300 and
        ' Devices.Width 400, the result is (200 + 300 - 400) / 2 = 50.
        frm_Devices.Left = frm_Tools.Left + (frm_Tools.Width + Me.Width - frm_Devices.Width) / 2
        frm_Devices.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height + 105
        frm_Devices.Show()
        ' Show does not wait for frm_Devices to close, so this layout uses the counts as they
        ' stand when Show returns.
        Call frm_Link_Setup()
    End Sub
#End Region

#Region "MultiDevice Combo Box"

    Private Sub cmb_MultiDev_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_MultiDev.SelectedIndexChanged
        Global_ID = cmb_MultiDev.SelectedIndex
        ' With no adapter there is no device to query, so the icon reset and the Check_Lock call
        ' are skipped.
        If No_of_Aardvark > 0 Then
            btn_Unlock.BackgroundImage = frm_Main.imlst_Unlock.Images(0)
            Call Check_Lock()
        End If
    End Sub

#End Region

#Region "EEPROM Button"

    Private Sub btn_EEPROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_EEPROM.Click
        Dim answer As System.Windows.Forms.DialogResult
        answer = MessageBox.Show("You are about to update the EEPROM, please make sure your power supply is not running. Do you want to continue?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        ' The order is unlock, update, a 50 delay, board save, then lock again. The target is
        ' Selected_ID, not the Global_ID the combo sets. Image 1 marks that the update ran.
        If (answer = DialogResult.Yes) Then
            Call Set_Val("Unlock EEPROM", Selected_ID)
            Call Set_Val("Update EEPROM", Selected_ID)
            Delay(50)
            Save_Board_EEPROM(Selected_ID)
            Call Set_Val("Lock EEPROM", Selected_ID)
            btn_EEPROM.BackgroundImage = frm_Main.imlst_EEPROM.Images(1)
        End If
    End Sub

#End Region

#Region "Spy Button"

    Private Sub btn_Spy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Spy.Click
        frm_Spy.Show()
    End Sub

#End Region

#Region "Unlock Button"

    Private Sub btn_Unlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Unlock.Click
        ' Lock toggling is allowed only when write protect is off and Chip_Password(1) is 1. In
        ' other cases the user gets a message and may be offered the Chip Password window.
        If W_Protect(Global_ID) = 0 Then
            If Chip_Password(1, Global_ID) = 1 Then
                If Unlock(Global_ID) Then
                    Call Set_Val("Lock", Global_ID)
                    Call Unlock_Test(Global_ID)
                    Unlock(Global_ID) = False
                Else
                    Call Set_Val("Unlock", Global_ID)
                    Call Unlock_Test(Global_ID)
                    Unlock(Global_ID) = True
                End If
                btn_Unlock.BackgroundImage = frm_Main.imlst_Unlock.Images(IIf(Unlock(Global_ID), 1, 0))
            Else
                Dim answer As System.Windows.Forms.DialogResult = MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now locked." & Environment.NewLine & "Unlock the part now?", "Chip Password", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If answer = DialogResult.Yes Then
                    Call Open_Window("Chip Password", Global_ID)
                End If
            End If
        Else
            ' Under write protect with Chip_Password(1) equal to 1, the user only gets a notice
            ' and no window is offered.
            If Chip_Password(1, Global_ID) = 1 Then
                MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now on Write Protect mode.", "Write Protect mode", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Else
                Dim answer As System.Windows.Forms.DialogResult = MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now on Write Protect mode." & Environment.NewLine & "Disable the mode now?", "Write Protect mode", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If answer = DialogResult.Yes Then
                    Call Open_Window("Chip Password", Global_ID)
                End If
            End If
        End If
    End Sub

#End Region

#Region "Board EEPROM Button"

    Private Sub btn_BEEPROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BEEPROM.Click
        ' Saves the board settings of the currently selected device, and image 3 then marks that
        ' button as saved.
        Save_Board_EEPROM(Global_ID)
        btn_BEEPROM.BackgroundImage = frm_Main.imlst_EEPROM.Images(3)
    End Sub

#End Region

#Region "PartLock Button"

    Private Sub btn_PartLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PartLock.Click
        ' All lock and unlock logic for the part is handed to Lock_Unlock with the "Setup"
        ' argument.
        Call Lock_Unlock("Setup")
    End Sub

#End Region

#Region "Write_Protect Button"

    Private Sub btn_Wprotect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Wprotect.Click
        ' The button does what its tooltip says.
        If W_Protect_btnOn(Global_ID) = 1 Then
            Write_Protect_btn(Global_ID)
        Else
            ' Any W_Protect_btnOn value other than 1, including 0, comes here.
            Chip_Pass_btn(Global_ID)
        End If
    End Sub
#End Region

#End Region

End Class
