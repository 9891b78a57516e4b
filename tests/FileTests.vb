''' <summary>
''' The tools bar's files: settings (.51s), register (.51r), board (.51b) and HEX files written from
''' the stand-in chip, and the settings put back by loading them.
''' </summary>
Public Class FileTests
    Implements IDisposable
    Private Const Id As Integer = 0
    Private ReadOnly _file As String = IO.Path.Combine(IO.Path.GetTempPath(), "FileTests")

    Public Sub New()
        Attach_Chip()
        ' Board ratios of 1 and the scale registers Check_File expects for them: 1.0 = BA00h,
        ' 0.5 = B200h (linear-11).
        For Each b As Integer In {1, 2, 3, 5, 6, 9, 10, 11, 29, 30}
            Board(b, Id) = 1
        Next
        Board(4, Id) = 12.5
        Put(&HD9, &HBA00) : Put(&HD8, &HB200) : Put(&H38, &HBA00) : Put(&H2A, &HB200) : Put(&H29, &HB200)
        Put(&H21, &H3000) : Put(&HFE05, &H12)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close_Windows()
        IO.File.Delete(_file) : IO.File.Delete(_file & "b")
    End Sub

    Private Sub Put(ByVal code As Integer, ByVal value As Integer)
        I2C(Id, code, "W", 8 * Reg(Ext_Add_Conv(code, "4G"), 2) - 1, 0, value)
    End Sub

    Private Function Chip(ByVal code As Integer) As Integer
        I2C(Id, code, "R", 8 * Reg(Ext_Add_Conv(code, "4G"), 2) - 1, 0, Chip)
    End Function

    ''' <summary>Changes a standard and an extended register and a board value.</summary>
    Private Sub Change()
        Put(&H21, &H1111) : Put(&HFE05, 0)
        Board(4, Id) = 3
    End Sub

    <Fact>
    Public Sub A_settings_file_loads_back_whole_or_its_command_or_board_part()
        Save_Settings(_file, Id, "All")
        Change()
        Load_Settings(_file, Id, "Cmd")
        Assert.Equal({&H3000, &H12}, {Chip(&H21), Chip(&HFE05)})
        Assert.Equal(3.0, Board(4, Id))
        Change()
        Load_Settings(_file, Id, "Brd")
        Assert.Equal({&H1111, 0}, {Chip(&H21), Chip(&HFE05)})
        Assert.Equal(12.5, Board(4, Id))
        Change()
        Load_Settings(_file, Id, "All")
        Assert.Equal({&H3000, &H12}, {Chip(&H21), Chip(&HFE05)})
        Assert.Equal(12.5, Board(4, Id))
    End Sub

    <Fact>
    Public Sub Register_and_board_files_load_back()
        Save_Reg(_file, Id)
        Save_Board(_file & "b", Id)
        Change()
        Load_Reg(_file, Id)
        Load_Board(_file & "b", Id)
        Assert.Equal({&H3000, &H12}, {Chip(&H21), Chip(&HFE05)})
        Assert.Equal(12.5, Board(4, Id))
        Save_Reg(_file, Id)                                     ' the loaded file is free again
    End Sub

    <Fact>
    Public Sub A_board_file_saved_as_the_default_is_the_one_the_next_start_loads()
        Dim nr As String = IO.Path.Combine(Application.StartupPath, "Restricted", "Board", "1051.nr")
        Dim folder As String = IO.Path.Combine(Application.StartupPath, "Board Settings")
        Dim original As String = IO.File.ReadAllText(nr)
        Try
            IO.Directory.CreateDirectory(folder)
            Answering(Sub() Save_Board(IO.Path.Combine(folder, "Tests.51b"), Id))
            Board(4, Id) = 3
            Load_Default_Board(Id)
            Assert.Equal(12.5, Board(4, Id))
            Assert.Equal("Tests.51b", MyProject.Forms.frm_Tools.lblbf.Text)
            Answering(Sub() Save_Board(IO.Path.Combine(Application.StartupPath, "Tests.51b"), Id))
            Load_Default_Board(Id)                              ' one in the program folder itself
            Assert.Equal("Tests.51b", MyProject.Forms.frm_Tools.lblbf.Text)
        Finally
            IO.File.WriteAllText(nr, original)
            IO.Directory.Delete(folder, True)
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, "Tests.51b"))
        End Try
    End Sub

    <Fact>
    Public Sub The_hex_file_holds_the_registers_and_the_board_page()
        Save_Hex(_file, Id)
        Dim lines() As String = IO.File.ReadAllLines(_file)
        Assert.Contains(":0100010000FE", lines)                 ' OPERATION, a byte record
        Assert.Contains(":020021003000AD", lines)               ' VOUT_COMMAND, a word record
        Assert.Contains(":020024000000DA", lines)               ' VOUT_MAX at 0, a word record too
        Assert.Contains(":01FE050012EA", lines)                 ' an extended register
        Assert.Contains(":0200D30000002B", lines)               ' EEPROM offset 0
        ' Page B3 as Save_Board_EEPROM lays it out: marker 1 2 3, then per entry MantH MantL Exp
        ' (entry 0 = 0, entry 1 = 1.0 = 8000h x 2^-15).
        Assert.StartsWith(":6300B3000102030000008000F1", lines(lines.Length - 2))
        Assert.Equal(":00000001FF", lines(lines.Length - 1))
        For Each line As String In lines                        ' every record sums to 0
            Dim sum As Integer = 0
            For i As Integer = 1 To line.Length - 2 Step 2
                sum += CInt("&H" & line.Substring(i, 2))
            Next
            Assert.Equal(0, sum And 255)
        Next
    End Sub

    <Fact>
    Public Sub A_load_is_refused_while_the_part_is_locked()
        Dim tools As frm_Tools = MyProject.Forms.frm_Tools
        Part_Lock(Id) = 0
        tools.Show()
        Dim seen As String = Answering(Sub() tools.btn_Load.PerformClick())
        tools.Hide()
        Assert.Equal("Chip Password;", seen)                    ' the message, no file dialog
        Assert.Equal(0, Chip(&HFE61))                           ' and no "Go All"
    End Sub
End Class
