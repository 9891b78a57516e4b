''' <summary>
''' Gives the user a small tool window for moving the device's settings between the chip and files
''' on disk: combined setup files, register-only and board-only files, hex output, and an EEPROM
''' window. Each button handler prepares one of two shared dialogs, SaveBoard or LoadBoard, shows
''' it, and passes the chosen path with Selected_ID to a save or load routine. Handlers that touch
''' the part first read Part_Lock for Global_ID and stop with a warning when it is 0. Load paths end
''' by calling Set_Val("Go All"), and the shared BoardFileLoad flag is raised around board loading.
''' The file_details toggle hides or shows the per-file buttons and labels.
''' </summary>
Public Class frm_Tools
    Private Sub btn_Save_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Save.MouseEnter

        ' The tooltip is reassigned on every MouseEnter rather than once at load; the text never
        ' changes, so each call just overwrites the same value.
        ToolTip1.SetToolTip(btn_Save, "Save Command and Board settings from ADP1051 to a '.51s' file")

    End Sub

    Private Sub btn_Load_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Load.MouseEnter

        ToolTip1.SetToolTip(btn_Load, "Load Command and Board settings from a '.51s' file to ADP1051")

    End Sub

    Private Sub btn_LoadReg_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_LoadReg.MouseEnter

        ToolTip1.SetToolTip(btn_LoadReg, "Load Command settings from a '.51s' file to ADP1051")

    End Sub

    Private Sub btn_LoadBoard_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_LoadBoard.MouseEnter

        ToolTip1.SetToolTip(btn_LoadBoard, "Load Board Settings from a '.51s' file to ADP1051")

    End Sub

    Private Sub btn_Hex_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Hex.MouseEnter

        ToolTip1.SetToolTip(btn_Hex, "Generate a Hex File of the Commands and Board Settings")

    End Sub

    Private Sub btn_EEPROM_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_EEPROM.MouseEnter

        ToolTip1.SetToolTip(btn_EEPROM, "EEPROM Access")

    End Sub

    Private Sub btn_SaveBoard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveBoard.Click

        ' Board files default to a folder under the program's start-up directory, not the
        ' documents folder used for the combined setup files. FileName is cleared first so a name
        ' from an earlier use of the shared dialog is not reused; if the user cancels, it stays
        ' empty and the save is skipped.
        SaveBoard.InitialDirectory = Application.StartupPath & "\Board Settings"
        SaveBoard.FileName = ""
        SaveBoard.Filter = "Board Setup File |*.51b"
        SaveBoard.FilterIndex = 1
        SaveBoard.OverwritePrompt = True
        SaveBoard.ShowDialog()

        If SaveBoard.FileName <> "" Then
            Save_Board(SaveBoard.FileName, Selected_ID)
        End If

    End Sub

    Private Sub btn_LoadBoard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadBoard.Click

        ' A Part_Lock value of 0 is treated as locked. The warning shows the device address in hex
        ' with an "h" suffix and the adapter entry from Device_Address, and nothing is loaded. The
        ' lock is checked on Global_ID, although the load itself targets Selected_ID.
        If Part_Lock(Global_ID) = 0 Then

            MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now locked." & _
                                                Environment.NewLine & "Unlock the part before loading new settings", "Chip Password", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else

            ' BoardFileLoad stays True for the whole of loadboardclick, including its closing
            ' Set_Val("Go All"). It is reset only after that call returns, so any code reading the
            ' flag sees board loading in progress throughout.
            BoardFileLoad = True

            loadboardclick()

            BoardFileLoad = False

        End If

    End Sub

    Private Sub btn_SaveReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveReg.Click

        ' Register files share the SaveBoard dialog with the board and hex handlers. Each handler
        ' resets the directory, name, filter and overwrite prompt, so nothing carries over from
        ' the last use.
        SaveBoard.InitialDirectory = Application.StartupPath & "\Register Settings"
        SaveBoard.FileName = ""
        SaveBoard.Filter = "Register Setup File |*.51r"
        SaveBoard.FilterIndex = 1
        SaveBoard.OverwritePrompt = True
        SaveBoard.ShowDialog()

        If SaveBoard.FileName <> "" Then
            Save_Reg(SaveBoard.FileName, Selected_ID)
        End If

    End Sub


    Private Sub btn_LoadReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadReg.Click

        If Part_Lock(Global_ID) = 0 Then

            MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now locked." & _
                                                Environment.NewLine & "Unlock the part before loading new settings", "Chip Password", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else

            Dim mydoc As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

            LoadBoard.InitialDirectory = mydoc & "\DortaTor Inc\ADP1051"

            LoadBoard.FileName = ""
            LoadBoard.Filter = "ADP1051 Setup File |*.51s"
            LoadBoard.ShowDialog()

            If LoadBoard.FileName <> "" Then
                ' The "Cmd" mode is passed to Load_Settings, matching the tooltip's command-only
                ' load from a .51s file.
                Load_Settings(LoadBoard.FileName, Selected_ID, "Cmd")
            End If

            ' This sits outside the FileName check, so it runs even when the dialog was cancelled
            ' and nothing was loaded.
            Set_Val("Go All", Selected_ID)

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Set_Val("Go", Selected_ID)

    End Sub

    Private Sub btn_EEPROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Open_Window("EEPROM", Selected_ID)

    End Sub

    Private Sub btn_HexGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_HexGen.Click

        SaveBoard.InitialDirectory = Application.StartupPath & "\Register Settings"
        SaveBoard.FileName = ""
        SaveBoard.Filter = "Hex File |*.hex"
        SaveBoard.FilterIndex = 1
        SaveBoard.OverwritePrompt = True
        SaveBoard.ShowDialog()

        If SaveBoard.FileName <> "" Then
            Save_Hex(SaveBoard.FileName, Selected_ID)
        End If

    End Sub

    Private Sub frm_Tools_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The save and load dialogs open in this folder of the user's documents.
        IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\DortaTor Inc\ADP1051")

        ' file_details inverts File_Detail after applying it, so the visibility set here is the
        ' flag's value on entry. Height is then fixed at 95, whichever state resulted.
        file_details()

        Me.Height = 95

    End Sub

    ''' <summary>
    ''' Applies the current File_Detail value to all nine per-file controls, then inverts it,
    ''' leaving the flag ready for the next toggle. Example: with File_Detail False on entry, the
    ''' controls are hidden and the flag becomes True; the next call shows them and sets it back to
    ''' False.
    ''' </summary>
    Private Sub file_details()

        btn_SaveReg.Visible = File_Detail
        btn_LoadReg.Visible = File_Detail
        btn_SaveBoard.Visible = File_Detail
        btn_LoadBoard.Visible = File_Detail
        lbln1.Visible = File_Detail
        lbln2.Visible = File_Detail
        lblbf.Visible = File_Detail
        lblrf.Visible = File_Detail
        pctbx1.Visible = File_Detail

        File_Detail = Not File_Detail

    End Sub

    ''' <summary>
    ''' Saving is also refused while the part is locked. "All" is passed to Save_Settings so one
    ''' .51s file holds both command and board settings, stored in the documents folder created at
    ''' form load.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        If Part_Lock(Global_ID) = 0 Then

            MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now locked." & _
                                                Environment.NewLine & "Unlock the part before loading new settings", "Chip Password", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else

            Dim mydoc As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            SaveBoard.InitialDirectory = mydoc & "\DortaTor Inc\ADP1051"
            SaveBoard.FileName = ""
            SaveBoard.Filter = "ADP1051 Setup File |*.51s"
            SaveBoard.FilterIndex = 1
            SaveBoard.OverwritePrompt = True
            SaveBoard.ShowDialog()

            If SaveBoard.FileName <> "" Then
                Save_Settings(SaveBoard.FileName, Selected_ID, "All")
            End If

        End If

    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Load.Click

        If Part_Lock(Global_ID) = 0 Then

            MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now locked." & _
                                                Environment.NewLine & "Unlock the part before loading new settings", "Chip Password", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else

            Dim mydoc As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

            LoadBoard.InitialDirectory = mydoc & "\DortaTor Inc\ADP1051"

            LoadBoard.FileName = ""
            LoadBoard.Filter = "ADP1051 Setup File |*.51s"
            LoadBoard.ShowDialog()
            ' Here BoardFileLoad is raised only after the dialog closes and lowered before
            ' Set_Val("Go All"). In the board-only path, by contrast, the flag also covers the
            ' Set_Val call.
            BoardFileLoad = True

            If LoadBoard.FileName <> "" Then
                Load_Settings(LoadBoard.FileName, Selected_ID, "All")
            End If

            BoardFileLoad = False
            Set_Val("Go All", Selected_ID)

        End If


    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        file_details()

    End Sub

    ''' <summary>
    ''' Public so it can be triggered from outside this form. It has no lock check of its own;
    ''' btn_LoadBoard_Click performs that check before calling it. It loads with "Brd" and then
    ''' applies values with Set_Val("Go All"), even if the dialog was cancelled.
    ''' </summary>
    Public Sub loadboardclick()

        Dim mydoc As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        LoadBoard.InitialDirectory = mydoc & "\DortaTor Inc\ADP1051"
        LoadBoard.FileName = ""
        LoadBoard.Filter = "ADP1051 Setup File |*.51s"
        LoadBoard.ShowDialog()

        If LoadBoard.FileName <> "" Then
            Load_Settings(LoadBoard.FileName, Selected_ID, "Brd")
        End If

        Set_Val("Go All", Selected_ID)

    End Sub

    Private Sub btn_EEPROM_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_EEPROM.Click

        'EEPROM form

        Open_Window("EEPROM", Global_ID)

    End Sub

    Private Sub btn_Hex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Hex.Click

        If Part_Lock(Global_ID) = 0 Then

            MessageBox.Show("The Device " & Hex(Device_Address(Global_ID, 2)) & "h, connected to Aardvark - " & Device_Address(Global_ID, 1) & ", is now locked." & _
                                                Environment.NewLine & "Unlock the part before loading new settings", "Chip Password", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Else

            ' Hex output here goes to the documents folder and is gated by the lock check.
            ' btn_HexGen_Click instead writes to the start-up Register Settings folder without a
            ' lock check; both call Save_Hex with Selected_ID.
            SaveBoard.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\DortaTor Inc\ADP1051"
            SaveBoard.FileName = ""

            SaveBoard.Filter = "Hex File |*.hex"
            SaveBoard.FilterIndex = 1
            SaveBoard.OverwritePrompt = True
            SaveBoard.ShowDialog()

            If SaveBoard.FileName <> "" Then
                Save_Hex(SaveBoard.FileName, Selected_ID)
            End If

        End If

    End Sub

End Class
