' Loads the register map, frequency table and OTW table from text files under the application's
' Restricted folder into shared tables. It also saves and restores register and board settings as
' text files, copies board values to and from an EEPROM page, exports register and board values as
' HEX records, and computes a bit-count checksum of the device registers. Reg(address, 0..3) holds
' each register's name, access ("RO", "RW", "WO" or another code), width in bytes and a flag; the
' save, load, export and checksum routines select registers by these fields. Load_Reg_Map
' therefore has to fill Reg before those routines do anything useful. Get_Data reads a register
' over I2C into Reg_Value(address, id), and Set_Data writes Reg_Value back to the device.
Imports System.IO

Module md_Load_Save

#Region " Load Register Maps "
    ''' <summary>
    ''' Fills Reg from the command list file and Board_Name from the board name file. Each command
    ''' line is comma-separated: a hex address written with an "x" before the digits, then the name,
    ''' the access code, the width and the flag.
    ''' </summary>
    Public Sub Load_Reg_Map()
        Dim FileName As String
        Dim FileNum As Integer
        Dim CmdReg As Integer
        Dim Add As String
        Dim s(1) As String
        Dim s_board(1) As String
        Dim Multiplier As String
        Dim First As Integer

        FileName = Application.StartupPath & "\Restricted\Registers\ADP1051CmdList.rin"

        Dim SR As New StreamReader(FileName) 'Read file.

        FileNum = 0
        CmdReg = 0
        Add = SR.ReadLine
        Do Until Add Is Nothing  'repeat until nothing is left to be added.
            ' The text between the "x" and the first comma is read as hex. For example, "0x21,…"
            ' gives "21" and then 33. The trailing "&" makes Val read the digits as a Long, so
            ' four-digit values such as FFFF stay positive.
            First = InStr(Add, ",")
            s = Split(Left(Add, First - 1), "x")
            '---------------------------------------------------------------------
            'Decode Command Resigters
            CmdReg = CInt(Val("&H" & s(1) & "&"))
            ' Ext_Add_Conv with "4G" turns the file's address into the row index used for Reg and
            ' all the per-register arrays.
            CmdReg = CInt(Val(Ext_Add_Conv(CmdReg, "4G")))
            ' The whole line is split again, so s(1) to s(4) are the fields after the address.
            s = Split(Add, ",")

            Reg(CmdReg, 0) = s(1)
            ' An empty access field means read-only, and "W" means read-write. Any other text,
            ' such as "WO", is stored unchanged and matched by name elsewhere.
            If s(2) = "" Then
                Reg(CmdReg, 1) = "RO"
            ElseIf s(2) = "W" Then
                Reg(CmdReg, 1) = "RW"
            Else
                Reg(CmdReg, 1) = s(2)
            End If
            ' Only a width field of exactly "2" marks a word register, and anything else counts as
            ' one byte. Only a flag field of exactly "1" sets the flag, and registers with the
            ' flag set are skipped by the settings save and load routines.
            Reg(CmdReg, 2) = IIf(s(3) = "2", 2, 1)
            Reg(CmdReg, 3) = IIf(s(4) = "1", 1, 0)
            '----------------------------------------------------------------------
            Add = SR.ReadLine
        Loop
        SR.Close()

        FileName = Application.StartupPath & "\Restricted\Registers\ADP1051.bin"
        Dim NR As New StreamReader(FileName) 'Read file.
        CmdReg = 0
        Add = NR.ReadLine
        ' This reads exactly 34 lines, entries 0 to 33, so the file must have at least that many,
        ' each with a name and a unit separated by a comma.
        Do Until CmdReg = 34
            s_board = Split(Add, ",")
            Board_Name(CmdReg, 0) = s_board(0)
            Board_Name(CmdReg, 1) = s_board(1)
            CmdReg = CmdReg + 1
            Add = NR.ReadLine
        Loop
        NR.Close()
    End Sub
    ''' <summary>
    ''' Fills Freq_Look one column per line of the frequency list, in file order. Row 0 holds the
    ''' hex code from the first field, and rows 1 and 2 hold the next two fields as Singles.
    ''' </summary>
    Public Sub Load_SFReg_Map()
        Dim FileName As String
        Dim FileNum As Integer
        Dim FreqReg As Integer
        Dim Add As String
        Dim s(1) As String
        Dim First As Integer

        FileName = Application.StartupPath & "\Restricted\Registers\ADP1051SFList.rin"

        Dim SR As New StreamReader(FileName) 'Read file.

        FileNum = 0
        FreqReg = 0
        Add = SR.ReadLine
        Do Until Add Is Nothing  'repeat until nothing is left to be added.
            First = InStr(Add, ",")
            s = Split(Left(Add, First - 1), "x")
            FreqReg = CInt(Val("&H" & s(1) & "&"))
            ' FileNum is the column index, so the first line of the file goes in column 0.
            Freq_Look(0, FileNum) = FreqReg
            s = Split(Add, ",")
            Freq_Look(1, FileNum) = CSng(s(1))
            Freq_Look(2, FileNum) = CSng(s(2))
            FileNum = FileNum + 1
            Add = SR.ReadLine
        Loop
        SR.Close()
    End Sub

    ''' <summary>
    ''' Fills OTW_Val one column per line of the OTW list. Each line needs at least ten
    ''' comma-separated fields.
    ''' </summary>
    Public Sub Load_OTWReg_Map()
        Dim FileName As String
        Dim OTW_Val_Reg As Integer
        Dim FileNum As Integer
        Dim Add As String
        Dim s(1) As String

        FileName = Application.StartupPath & "\Restricted\Registers\ADP1051OTWList.rin"

        Dim SR As New StreamReader(FileName) 'Read file.

        FileNum = 0
        OTW_Val_Reg = 0


        Add = SR.ReadLine
        Do Until Add Is Nothing  'repeat until nothing is left to be added.

            s = Split(Add, ",")

            ' Only the fields at indexes 3, 5, 7 and 9 are kept. The fields between them are
            ' skipped.
            OTW_Val(0, FileNum) = CSng(s(3))
            OTW_Val(1, FileNum) = CSng(s(5))
            OTW_Val(2, FileNum) = CSng(s(7))
            OTW_Val(3, FileNum) = CSng(s(9))

            FileNum = FileNum + 1
            Add = SR.ReadLine
        Loop
        SR.Close()
    End Sub

#End Region

#Region " Load/Save Register Setting "
    ''' <summary>
    ''' Writes a settings file in two sections. First comes one "Reg(address) = valueh - name" line
    ''' per register, then a "Board Settings" line, then the 34 board entries. Load_Settings parses
    ''' this same layout.
    ''' </summary>
    Public Sub Save_Settings(ByVal FileName As String, ByVal id As Integer, ByVal load_type As String)
        Dim SW As New StreamWriter(FileName) 'Write file.
        Dim Flag As String
        Dim Reg_Add As Integer
        Dim s(1) As String
        Dim I As Integer

        Reg_Add = 0
        Do Until Reg_Add > 511
            ' Only RW and WO registers without the flag are saved, in row order 0 to 511. Get_Data
            ' refreshes each value from the device first, so the file reflects the part and not
            ' the cached array.
            If (Reg(Reg_Add, 1) = "RW" Or Reg(Reg_Add, 1) = "WO") And Reg(Reg_Add, 3) = 0 Then
                Get_Data(Reg_Add, id)
                SW.WriteLine("Reg(" & Ext_Add_Conv(Reg_Add, "IC") & ") = " & Hex(Reg_Value(Reg_Add, id)) & "h - " & Reg(Reg_Add, 0))
            End If
            Reg_Add = Reg_Add + 1
        Loop
        ' This marker line is where Load_Settings stops reading registers and starts reading board
        ' values.
        SW.WriteLine("Board Settings")
        Reg_Add = 0
        Do Until Reg_Add > 33
            ' A space is always written before the unit, even when the unit is empty. The loaders
            ' depend on that space to find the end of the value.
            SW.WriteLine(Board_Name(Reg_Add, 0) & " = " & Board(Reg_Add, id) & " " & Board_Name(Reg_Add, 1))
            Reg_Add = Reg_Add + 1
        Loop
        SW.Close()
        SW.Dispose()
    End Sub

    ''' <summary>
    ''' Loads both sections of the simulation settings file from the startup folder into device id.
    ''' </summary>
    Public Sub Load_Sim(ByVal id As Integer)
        Load_Settings(Application.StartupPath & "\Simulation.51s", id, "All")
    End Sub


    ''' <summary>
    ''' Reads a settings file in two passes. Register values are staged in Reg_Value_Temp and board
    ''' values in Board_Temp, and neither goes to the device or to Board until Check_File accepts
    ''' them or the user confirms. load_type "All", "Cmd" or "Brd" picks which section comes from
    ''' the file; the other section is kept at its current values.
    ''' </summary>
    Public Sub Load_Settings(ByVal FileName As String, ByVal id As Integer, ByVal load_type As String)
        Dim NR As New StreamReader(FileName) 'Read file.
        Dim Add As String
        Dim I As Integer
        Dim field As String
        Dim Pos As Integer
        Dim s(1) As String
        Dim apply_values As Boolean
        Dim reg_add As Integer
        Dim reg_pointer As Integer
        Dim child As System.Windows.Forms.Form
        Dim subform() As System.Windows.Forms.Form
        Dim nam As String
        Dim file_ver As Boolean
        Dim DlgResult As Windows.Forms.DialogResult
        Dim fv() As String

        I = 0
        reg_add = 0
        Add = NR.ReadLine
        Do Until Add Is Nothing
            If load_type = "All" Or load_type = "Cmd" Then
                ' The address runs from after "(" up to the first "h". For example, "Reg(D3h) =
                ' 1Fh - name" gives "D3", which is 211 before the "4G" conversion.
                Pos = InStr(Add, "(")
                field = Mid(Add, Pos + 1)
                Pos = InStr(field, "h")
                field = Left(field, Pos - 1)
                reg_pointer = CInt(Val("&H" & field & "&"))
                reg_add = Ext_Add_Conv(reg_pointer, "4G")
                ' Lines whose address has no name in the map, or whose register is flagged, are
                ' ignored. So are read-only registers.
                If Reg(reg_add, 0) <> "" And Reg(reg_add, 3) = 0 Then
                    If Reg(reg_add, 1) = "RW" Or Reg(reg_add, 1) = "WO" Then
                        'check for valid address ( not a blank address or "|" )
                        Pos = InStr(Add, "=")  'Findout where the Data starts.
                        ' Pos + 2 skips "= ". The value runs up to the next "h", so "1Fh - name"
                        ' gives "1F", which is 31.
                        field = Mid(Add, Pos + 2)
                        Pos = InStr(field, "h")
                        field = Left(field, Pos - 1)
                        Reg_Value_Temp(reg_add, id) = CInt(Val("&H" & field & "&"))
                    End If
                End If
            End If
            Add = NR.ReadLine
            ' The marker line is consumed here, so the next ReadLine returns the first board line.
            If Add = "Board Settings" Then Exit Do
        Loop

        ' For a board-only load, the RW registers are read from the chip and staged, and the WO
        ' registers, which can't be read, are staged from the values last written, so the
        ' write-back below rewrites their current values.
        If load_type = "Brd" Then
            reg_add = 0
            Do Until reg_add > 511
                If (Reg(reg_add, 1) = "RW" Or Reg(reg_add, 1) = "WO") And Reg(reg_add, 3) = 0 Then
                    If Reg(reg_add, 1) = "RW" Then Get_Data(reg_add, id)
                    Reg_Value_Temp(reg_add, id) = Reg_Value(reg_add, id)
                End If
                reg_add = reg_add + 1
            Loop
        End If

        I = 0
        ' If the file has no marker, the first loop already reached the end, so this returns
        ' Nothing and the board loop does not run.
        Add = NR.ReadLine
        Do Until Add Is Nothing  'repeat until nothing is left to be added.
            If load_type = "All" Or load_type = "Brd" Then
                ' The value is the text between "= " and the next space. For example, "Vout = 12
                ' V" gives 12. Board lines are matched to entries by their order, through I.
                Pos = InStr(Add, "=")  'Findout where the Data starts.
                field = Mid(Add, Pos + 2)
                Pos = InStr(field, " ")
                field = Left(field, Pos - 1)
                Board_Temp(I, id) = Val(field)
            Else
                ' In a register-only load, the current board values are staged unchanged so that
                ' the commit below keeps them.
                reg_add = 0
                Do Until reg_add > 33
                    Board_Temp(reg_add, id) = Board(reg_add, id)
                    reg_add = reg_add + 1
                Loop
            End If
            Add = NR.ReadLine
            I = I + 1
        Loop
        ' If Check_File rejects the staged values, the user decides whether to commit them anyway.
        file_ver = Check_File(id)
        If file_ver = False Then
            DlgResult = MessageBox.Show("The Command settings dont match the Board settings, Overwrite Command settings with Board settings?", _
                                         "Error", _
                                         MessageBoxButtons.OKCancel, _
                                         MessageBoxIcon.Error, _
                                         MessageBoxDefaultButton.Button1)
            Select Case DlgResult
                Case DialogResult.OK
                    apply_values = True
                Case DialogResult.Cancel
                    ' On Cancel nothing is committed. During the first board's load, this also
                    ' closes the main form.
                    If First_Board = True Then
                        frm_Main.Close()
                    End If
                    apply_values = False
            End Select
        Else
            apply_values = True
        End If
        If apply_values = True Then
            ' The commit copies every staged RW and WO value into Reg_Value and writes it to the
            ' device in row order. Then it copies the board values and recomputes through Cal_Nom.
            reg_add = 0
            Do Until reg_add > 511
                If (Reg(reg_add, 1) = "RW" Or Reg(reg_add, 1) = "WO") And Reg(reg_add, 3) = 0 Then
                    Reg_Value(reg_add, id) = Reg_Value_Temp(reg_add, id)
                    Set_Data(reg_add, id)
                End If
                reg_add = reg_add + 1
            Loop
            reg_add = 0
            Do Until reg_add > 33
                Board(reg_add, id) = Board_Temp(reg_add, id)
                reg_add = reg_add + 1
            Loop

            Cal_Nom(id)
            'Check for windows open with the same Dev_Num, close them and open up the new ones
            If First_Board = False Then
                ' file_ver is reused here to record whether a Setup window for this device was
                ' already open.
                file_ver = False
                ' The window title is built from the device address fields. For example,
                ' Device_Address(id, 3) = 1 and Device_Address(id, 2) = 70h give "..1-70h: Setup".
                nam = ".." & Trim(Str(Device_Address(id, 3))) _
                                      & "-" & Trim(Hex(Device_Address(id, 2))) _
                                      & "h: Setup"
                For Each child In frm_Main.MdiChildren
                    If child.Text = nam Then
                        frm_Win_Navi.Del_Win(child.Text)
                        child.Close()
                        Open_Window("Setup", id)
                        file_ver = True
                    End If
                Next
                If file_ver = False Then
                    Open_Window("Setup", id)
                End If
            End If
            If Simulation_Mode = False Then
                ' When the path contains the fixed folder segment, the labels show only the part
                ' after it. When it doesn't, Split returns the whole path in fv(0), and the full
                ' path is shown.
                fv = Split(FileName, "DortaTor Inc\ADP1051\")
                If fv(0) = FileName Then
                    '------------------------------------------------
                    Select Case load_type
                        Case "All"
                            frm_Tools.lblrf.Text = fv(0)
                            frm_Tools.lblbf.Text = fv(0)
                        Case "Cmd"
                            frm_Tools.lblrf.Text = fv(0)
                        Case "Brd"
                            frm_Tools.lblbf.Text = fv(0)
                    End Select
                    '------------------------------------------------

                Else
                    Select Case load_type
                        Case "All"
                            frm_Tools.lblrf.Text = fv(1)
                            frm_Tools.lblbf.Text = fv(1)
                        Case "Cmd"
                            frm_Tools.lblrf.Text = fv(1)
                        Case "Brd"
                            frm_Tools.lblbf.Text = fv(1)
                    End Select
                End If
            Else
                frm_Tools.lblrf.Text = "Simulation"
                frm_Tools.lblbf.Text = "Simulation"
            End If
        End If
        NR.Close()
        NR.Dispose()
    End Sub
#End Region

#Region " Load/Save Individual Register "
    ''' <summary>
    ''' Writes only the register section: RW registers without the flag, each read from the device
    ''' first. No board section is written. WO registers are left out.
    ''' </summary>
    Public Sub Save_Reg(ByVal FileName As String, ByVal id As Integer)
        Dim SW As New StreamWriter(FileName) 'Write file.
        Dim Reg_Add As Integer

        Reg_Add = 0
        Do Until Reg_Add > 511
            If Reg(Reg_Add, 1) = "RW" And Reg(Reg_Add, 3) = 0 Then
                Get_Data(Reg_Add, id)
                SW.WriteLine("Reg(" & Ext_Add_Conv(Reg_Add, "IC") & ") = " & Hex(Reg_Value(Reg_Add, id)) & "h - " & Reg(Reg_Add, 0))
            End If
            Reg_Add = Reg_Add + 1
        Loop
        SW.Close()
        SW.Dispose()
    End Sub


    ''' <summary>
    ''' Applies a register file directly, without staging or confirmation. Each accepted line goes
    ''' into Reg_Value and is written to the device at once.
    ''' </summary>
    Public Sub Load_Reg(ByVal FileName As String, ByVal id As Integer)
        Dim NR As New StreamReader(FileName) 'Read file.
        Dim Add As String
        Dim Reg_Add As Integer
        Dim field As String
        Dim Pos As Integer
        Dim reg_pointer As Integer

        Reg_Add = 0
        Add = NR.ReadLine
        Do Until Add Is Nothing 'repeat until nothing is left to be added.
            Pos = InStr(Add, "(")
            field = Mid(Add, Pos + 1)
            Pos = InStr(field, "h")
            field = Left(field, Pos - 2)
            reg_pointer = CInt(Val("&H" & field & "&"))
            Reg_Add = Ext_Add_Conv(reg_pointer, "4G")
            If Reg(Reg_Add, 0) <> "" And Reg(Reg_Add, 3) = 0 Then
                If Reg(Reg_Add, 1) = "RW" Or Reg(Reg_Add, 1) = "WO" Then
                    Pos = InStr(Add, "=") 'Findout where the Data starts.
                    field = Mid(Add, Pos + 2)
                    Pos = InStr(field, "h")
                    field = Left(field, Pos - 1)
                    Reg_Value(Reg_Add, id) = CInt(Val("&H" & field & "&"))
                    Set_Data(reg_pointer, id)
                End If
            End If
            Add = NR.ReadLine
        Loop
        NR.Close()
        ' These three commands are sent only after every register line has been written.
        Set_Val("Go PWM", id)
        Set_Val("Go Frequency", id)
        Set_Val("Go VS", id)
    End Sub

    ''' <summary>
    ''' Loads the fixed simulation register file into device 0 and labels the register file as
    ''' simulation.
    ''' </summary>
    Public Sub Sim_Reg()
        Load_Reg(Application.StartupPath & "\Restricted\Registers\Sim-Mode.51r", 0)
        frm_Tools.lblrf.Text = "Simulation Mode"
    End Sub

    ''' <summary>
    ''' Releases a COM object reference and then forces a garbage collection whether or not the
    ''' release succeeded.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
#End Region

#Region "Load/Save EEPROM"
#Region "Read back Board Settings"
    ''' <summary>
    ''' Reads EEPROM page 179 (B3h) into EEPROM_GUI_Val. If the page starts with the marker bytes 1,
    ''' 2, 3 that Save_Board_EEPROM writes, the 34 board values are rebuilt from it; otherwise the
    ''' user is sent to load a board file.
    ''' </summary>
    Public Sub Load_Board_EEPROM(ByVal id As Integer)
        Dim I As Integer
        Dim MantH As Integer
        Dim MantL As Integer
        Dim Exp As Integer
        Dim DlgResult As Windows.Forms.DialogResult

        EEPROM(id, 179, "R", 511, 0)

        If EEPROM_GUI_Val(0, 1, id) = 1 And EEPROM_GUI_Val(1, 1, id) = 2 And EEPROM_GUI_Val(2, 1, id) = 3 Then
            I = 0
            Do Until I > 33
                MantH = EEPROM_GUI_Val((I + 1) * 3, 1, id)
                MantL = EEPROM_GUI_Val((I + 1) * 3 + 1, 1, id)
                Exp = EEPROM_GUI_Val((I + 1) * 3 + 2, 1, id)
                Mant_Exp("V", Board(I, id), MantL, MantH, Exp)
                I = I + 1
            Loop
            frm_Tools.lblbf.Text = "ADP1051"
        Else
            DlgResult = MessageBox.Show("No board settings detected in the part, Please load the corresponding board settings", _
                                        "Warning", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Exclamation, _
                                        MessageBoxDefaultButton.Button1)
            If DlgResult = DialogResult.OK Then
                frm_Tools.loadboardclick()
            End If
        End If

    End Sub

#End Region
#Region "Write Board to the EEPROM"
    ''' <summary>
    ''' Packs the 34 board values behind the 1, 2, 3 marker in the layout Load_Board_EEPROM reads,
    ''' then writes page 179 (B3h).
    ''' </summary>
    Public Sub Save_Board_EEPROM(ByVal id As Integer)
        Dim OPT As Double
        Dim I As Integer
        Dim Multiplier As String
        Dim Manager As String
        Dim MantH As Integer
        Dim MantL As Integer
        Dim Exp As Integer

        EEPROM_GUI_Val(0, 1, id) = 1
        EEPROM_GUI_Val(1, 1, id) = 2
        EEPROM_GUI_Val(2, 1, id) = 3
        I = 0
        Do Until I > 33
            Mant_Exp("ME", Board(I, id), MantL, MantH, Exp)
            EEPROM_GUI_Val((I + 1) * 3, 1, id) = MantH
            EEPROM_GUI_Val((I + 1) * 3 + 1, 1, id) = MantL
            EEPROM_GUI_Val((I + 1) * 3 + 2, 1, id) = Exp
            I = I + 1
        Loop

        ' The page calls run between the unlock and the lock, and the "Re" page operation comes
        ' before the write.
        Set_Val("Unlock EEPROM", id)
        EEPROM(id, 179, "Re", 511, 0)
        EEPROM(id, 179, "W", 511, 0)
        Set_Val("Lock EEPROM", id)

    End Sub
#End Region
#End Region

#Region " Load/Save Board Settings "

    ''' <summary>
    ''' The default file holds one line with a path relative to the startup folder, in the form
    ''' Save_Board stores through Update1051nr.
    ''' </summary>
    Public Sub Load_Default_Board(ByRef Dev_Num As Integer)
        Dim NR As StreamReader
        Dim s(1) As String
        Dim add As String

        NR = New StreamReader(Application.StartupPath & "\Restricted\Board\1051.nr") 'Read file.
        add = NR.ReadLine
        NR.Close()
        NR.Dispose()

        s = Split(add, "\")

        ' The last backslash-separated part, the file name, is shown.
        frm_Tools.lblbf.Text = s(UBound(s))
        ' The stored path is expected to start with a backslash, because it is appended directly
        ' to StartupPath.
        Load_Board(Application.StartupPath & add, Dev_Num)

    End Sub

    ''' <summary>
    ''' Writes the board entries in "name = value unit" form, then offers to make the file the
    ''' default when it lies under the startup folder.
    ''' </summary>
    Public Sub Save_Board(ByVal FileName As String, ByVal id As Integer)
        Dim SW As New StreamWriter(FileName) 'Write file.
        Dim SR As StreamReader
        Dim default_path As String
        Dim Reg_Add As Integer
        Dim defpath(1) As String

        Reg_Add = 0

        Do Until Reg_Add > 33
            ' Entries 0 to 31 are always written. Entries 32 and 33 are written only when
            ' Board(32, id) is 1, so a file has either 32 or 34 lines.
            If Reg_Add < 32 Then
                SW.WriteLine(Board_Name(Reg_Add, 0) & " = " & Board(Reg_Add, id) & " " & Board_Name(Reg_Add, 1))
            ElseIf Reg_Add = 32 And Board(32, id) = 1 Then
                SW.WriteLine(Board_Name(Reg_Add, 0) & " = " & Board(Reg_Add, id) & " " & Board_Name(Reg_Add, 1))
                SW.WriteLine(Board_Name(Reg_Add + 1, 0) & " = " & Board(Reg_Add + 1, id) & " " & Board_Name(Reg_Add + 1, 1))
            End If
            Reg_Add = Reg_Add + 1
        Loop
        SW.Close()
        SW.Dispose()

        '---------------------------------------------
        'ask if to make this the default board .nr file
        defpath(1) = ""
        ' For a file under the startup folder, defpath(1) is the relative part with its leading
        ' backslash, for example "\Boards\x". For any other path, Split returns the whole name in
        ' defpath(0).
        defpath = Split(FileName, Application.StartupPath)
        SR = New StreamReader(Application.StartupPath & "\Restricted\Board\1051.nr")
        default_path = SR.ReadLine
        SR.Close()
        SR.Dispose()
        ' The question is asked only for files under the startup folder whose relative path, with
        ' slashes turned into backslashes, differs from the current default.
        If defpath(0) <> FileName Then
            defpath(1) = Replace(defpath(1), "/", "\")
            If defpath(1) <> default_path Then
                If MsgBox("Do you want to set this file as your default initialization file?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Update1051nr(defpath(1))
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Overwrites the default-board file with the single relative path s.
    ''' </summary>
    Public Sub Update1051nr(ByVal s As String)
        Dim FileName As String
        FileName = Application.StartupPath & "\Restricted\Board\1051.nr"
        Dim SW As New StreamWriter(FileName) 'Write file.
        SW.WriteLine(s)
        SW.Close()
        SW.Dispose()
        MsgBox("File set as your default initialization file")
    End Sub
    ''' <summary>
    ''' Assigns board values by line order starting at entry 0, so a 32-line file from Save_Board
    ''' leaves entries 32 and 33 unchanged. Afterwards the nominal values and limits are recomputed.
    ''' </summary>
    Public Sub Load_Board(ByVal FileName As String, ByVal id As Integer)
        Dim Add As String
        Dim field As String
        Dim Pos As Integer
        Dim Reg_Add As Integer
        Dim cnt As Integer
        Dim s(1) As String
        Dim child As System.Windows.Forms.Form
        Dim subform() As System.Windows.Forms.Form
        Dim nam As String

        Dim NR As New StreamReader(FileName) 'Read file.

        Reg_Add = 0
        Add = NR.ReadLine

        Do Until Add Is Nothing  'repeat until nothing is left to be added.
            ' The value is the text between "= " and the following space, as in Load_Settings.
            Pos = InStr(Add, "=")  'Findout where the Data starts.
            field = Mid(Add, Pos + 2)
            Pos = InStr(field, " ")
            field = Left(field, Pos - 1)
            Board(Reg_Add, id) = Val(field)
            Add = NR.ReadLine
            Reg_Add = Reg_Add + 1
        Loop

        nam = ".." & Trim(Str(Device_Address(id, 3))) _
                              & "-" & Trim(Hex(Device_Address(id, 2))) _
                              & "h: Setup"


        'close and open up the setup window
        For Each child In frm_Main.MdiChildren
            ' Only a Setup window that is already open is closed and reopened; none is opened if
            ' absent.
            If child.Text = nam Then
                frm_Win_Navi.Del_Win(child.Text)
                child.Close()
                Open_Window("Setup", id)
            End If
        Next


        NR.Close()
        NR.Dispose()

        Cal_Nom(id)
        Cal_Limits(id)

    End Sub
#End Region

#Region "HEX file save"


    ''' <summary>
    ''' Reads a register over I2C into Reg_Value. The high bit is 8 × width − 1, so bits 7..0 are
    ''' read for a byte register and bits 15..0 for a word register.
    ''' </summary>
    Private Sub Get_Data(ByVal regadd As Integer, ByVal id As Integer)
        Dim Data As Integer
        Dim high_bit As Integer

        high_bit = ((8 * Reg(regadd, 2)) - 1)

        I2C(id, regadd, "R", high_bit, 0, Data)

        Reg_Value(regadd, id) = Data

    End Sub

    ''' <summary>
    ''' The width and value are looked up at the "4G" row for regadd, while I2C receives regadd as
    ''' passed.
    ''' </summary>
    Private Sub Set_Data(ByVal regadd As Integer, ByVal id As Integer)
        Dim Reg_Add As Integer
        Dim high_bit As Integer
        Dim DataSet As Integer

        Reg_Add = Ext_Add_Conv(regadd, "4G")
        high_bit = ((8 * Reg(Reg_Add, 2)) - 1)
        DataSet = Reg_Value(Reg_Add, id)
        I2C(id, regadd, "W", high_bit, 0, DataSet)

    End Sub

    ''' <summary>
    ''' Writes HEX-style text records of the form ":LL AAAA 00 data CC". The checksum CC is 256
    ''' minus the byte sum, kept to its low 8 bits. Command and shadow registers that are RW and
    ''' unflagged are read from the device first; a board record and an end record follow.
    ''' </summary>
    Public Sub Save_Hex(ByVal FileName As String, ByVal id As Integer)
        Dim I As Integer
        Dim J As Integer
        Dim bin As String
        Dim Temp As String
        Dim Preamble As String
        Dim sum As Long
        Dim s_array(0 To 1) As String
        Dim s_length As Integer
        Dim Din_Word As Integer
        Dim PA As String
        Dim a As Integer
        Dim b As Integer
        Dim MantH As Integer
        Dim MantL As Integer
        Dim Exp As Integer

        Dim HF As New StreamWriter(FileName) 'Write file.

        'Command Registers
        I = 0
        ' Command registers occupy rows 0 to 251, and each row number is the low address byte.
        Do Until I > 251
            If Reg(I, 1) = "RW" And Reg(I, 3) = 0 Then
                Get_Data(I, id)
                If Reg(I, 2) = 2 Then
                    'Set it for a word command
                    bin = System.Convert.ToString(Reg_Value(I, id), 2).PadLeft(16, "0"c) 'Convert it into binary
                    ' The sum is the length 2, the address I, the high byte (the first 8 binary
                    ' digits) and the low byte (value And 255).
                    sum = 2 + I + System.Convert.ToInt32(Left(bin, 8), 2) + (Reg_Value(I, id) And 255)
                    sum = 256 - sum
                    sum = sum And 255
                    HF.WriteLine(":0200" & rHex(I) & "00" & rHex_word(Reg_Value(I, id)) & rHex(sum))
                Else
                    'Set it for a byte command
                    sum = 1 + I + Reg_Value(I, id)
                    sum = 256 - sum
                    sum = sum And 255
                    ' For example, a byte register at 10h holding 05h gives 1 + 16 + 5 = 22, then
                    ' 256 − 22 = 234 = EAh, so the record is ":0100100005EA".
                    HF.WriteLine(":0100" & rHex(I) & "00" & rHex(Reg_Value(I, id)) & rHex(sum))
                End If
            End If
            I = I + 1
        Loop

        'Shadow Registers
        J = 0
        ' Shadow registers occupy rows 256 to 431. J counts up alongside I, so J always equals I −
        ' 256 and stands in the checksum where the address bytes would be.
        I = 256
        Do Until I > 431
            If Reg(I, 1) = "RW" And Reg(I, 3) = 0 Then
                Get_Data(I, id)
                If Reg(I, 2) = 2 Then
                    'Set it for a word command
                    bin = System.Convert.ToString(Reg_Value(I, id), 2).PadLeft(16, "0"c) 'Convert it into binary
                    sum = 256 + J + System.Convert.ToInt32(Left(bin, 8), 2) + (Reg_Value(I, id) And 255)
                    sum = 256 - sum
                    sum = sum And 255
                    ' Here the four address digits come from Ext_Add_Conv in "hex" mode rather
                    ' than from the row number.
                    HF.WriteLine(":02" & Ext_Add_Conv(I, "hex") & "00" & rHex_word(Reg_Value(I, id)) & rHex(sum))
                Else

                    'Set it for a byte command
                    sum = 255 + J + Reg_Value(I, id)
                    sum = 256 - sum
                    sum = sum And 255
                    HF.WriteLine(":01" & Ext_Add_Conv(I, "hex") & "00" & rHex(Reg_Value(I, id)) & rHex(sum))
                End If
            End If
            J = J + 1
            I = I + 1
        Loop

        'This part writes the Board Settings change to the registers.
        PA = "D3"
        ' 104 + 109 = 213 = 02h + D3h, the length and address bytes. The two data bytes are zero,
        ' so the checksum is 43 = 2Bh.
        sum = 104 + 109
        sum = 256 - sum
        sum = sum And 255
        HF.WriteLine(":0200D3000000" & rHex(sum))

        Preamble = rHex(1) & rHex(2) & rHex(3)
        ' 284 = 63h + B3h + the marker bytes 1 + 2 + 3. The extra 256 disappears in the final And
        ' 255.
        sum = 256 + 28
        I = 0

        ' Only entries 0 to 31 go into the record, because its length byte 63h = 99 = 3 preamble
        ' bytes + 32 × 3. Entries 32 and 33 are not exported. Each entry's bytes are in the order
        ' Save_Board_EEPROM writes them to page B3 and Load_Board_EEPROM reads them back.
        Do Until I = 32
            Mant_Exp("ME", Board(I, id), MantL, MantH, Exp)
            sum = sum + MantL + MantH + Exp
            Preamble = Preamble & rHex(MantH) & rHex(MantL) & rHex(Exp)
            I = I + 1
        Loop
        sum = 256 - sum
        sum = sum And 255
        ' This record is 63h bytes at address B3h: the marker, then the three bytes of each of the
        ' first 32 entries.
        HF.WriteLine(":6300B300" & Preamble & rHex(sum))
        ' This is the standard end-of-file record, whose checksum FFh covers its type byte 01.
        HF.WriteLine(":00000001FF")
        HF.Close()
        HF.Dispose()
    End Sub

    ''' <summary>
    ''' Pads to two hex digits. Values of 256 or more still come out with three or more digits.
    ''' </summary>
    Private Function rHex(ByVal s As Long) As String
        If s < 16 Then
            Return "0" & Hex(s)
        Else
            Return Hex(s)
        End If
    End Function

    Private Function rHex_word(ByVal s As Long) As String
        ' This pads to four digits, so a word register below 256 still fills its record.
        If s < 4096 Then
            Return Hex(s).PadLeft(4, "0"c)
        Else
            Return Hex(s)
        End If
    End Function
#End Region

#Region " Compute the Device CRC "
    ''' <summary>
    ''' Counts the set bits of each RW register except the listed addresses, reading each one from
    ''' the device first. It then adds 24 and keeps the low 8 bits.
    ''' </summary>
    Public Function Device_CRC(ByVal id As Integer) As Integer
        Dim Sum As Integer = 0
        Dim Reg_Add As Integer = 0
        Dim bit_no As Integer

        Do Until Reg_Add > 511
            ' Unlike the save routines, this filter does not check the Reg(…, 3) flag.
            If Reg(Reg_Add, 1) = "RW" And Reg_Add <> 209 And Reg_Add <> 210 And Reg_Add <> 211 And Reg_Add <> 212 And Reg_Add <> 214 And Reg_Add <> 240 And Reg_Add <> 65048 Then
                Get_Data(Reg_Add, id)
                If Reg(Reg_Add, 2) = 1 Then
                    For bit_no = 0 To 7
                        ' The And with 2^bit_no, divided by 2^bit_no, is 1 when that bit is set
                        ' and 0 otherwise. Byte registers contribute bits 0 to 7, and word
                        ' registers bits 0 to 15.
                        Sum = Sum + ((Reg_Value(Reg_Add, id) And (2 ^ bit_no)) / (2 ^ bit_no))
                    Next bit_no
                Else
                    For bit_no = 0 To 15
                        Sum = Sum + ((Reg_Value(Reg_Add, id) And (2 ^ bit_no)) / (2 ^ bit_no))
                    Next bit_no
                End If

            End If
            Reg_Add = Reg_Add + 1
        Loop
        Sum = Sum + 24
        ' For example, 232 set bits plus 24 gives 256, which wraps to 0.
        Sum = Sum And 255
        Device_CRC = Sum
    End Function
#End Region

End Module
