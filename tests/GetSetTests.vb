''' <summary>
''' Get_Val / Set_Val through the stand-in adapter and chip: a value set and read back returns the
''' same value, and the chip's register holds the expected encoding.
''' </summary>
Public Class GetSetTests
    Private Const Id As Integer = 0

    Public Sub New()
        Attach_Chip()
    End Sub

    <Fact>
    Public Sub Load_Reg_Map_fills_Reg_and_Board_Name_from_the_shipped_files()
        ' Reg is indexed by command code: column 0 holds the name, 1 the access, 2 the size in
        ' bytes and 3 a flag.
        Assert.Equal("VOUT_COMMAND", Reg(&H21, 0))
        Assert.Equal("RW", Reg(&H21, 1))
        Assert.Equal(2, Reg(&H21, 2))
        Assert.Equal("S", Reg(&H15, 1))
        Assert.Equal(1, Reg(&HD7, 3))                   ' passwords stay out of save and load
        ' Extended registers FExxh sit in Reg at 256 plus their low byte, so PWMD's register FE53h
        ' is row 256 + 53h.
        Assert.Equal("PWM_OUTPUT_DISABLE", Reg(256 + &H53, 0))
        Assert.Equal("RO", Reg(256 + &HA0, 1))
        Assert.Equal("CS2 Sense Resistor", Board_Name(3, 0))
        Assert.Equal("Remember Password", Board_Name(32, 0))
    End Sub

    <Fact>
    Public Sub Bits_inside_a_register_round_trip()
        PWMD(1, Id) = True : PWMD(4, Id) = True
        Assert.True(Set_Val("PWMD", Id))
        ' Bits 1 and 4 set give 2 + 16 = 18, which is 12h.
        Assert.Equal(&H12, Chip(&HFE53, 1))
        PWMD(1, Id) = False : PWMD(4, Id) = False
        Assert.True(Get_Val("PWMD", Id))
        Assert.True(PWMD(1, Id) And PWMD(4, Id) And Not PWMD(0, Id))

        Enable_S(2, Id) = -1                            ' True arrives as -1 and is written as 1
        Assert.True(Set_Val("S_OTP", Id))
        ' Bit 2 of register FE0Dh on its own reads as 4h.
        Assert.Equal(&H4, Chip(&HFE0D, 1))
        Enable_S(2, Id) = 0
        Assert.True(Get_Val("S_OTP", Id))
        Assert.Equal(1, Enable_S(2, Id))
    End Sub

    <Fact>
    Public Sub A_whole_register_round_trips()
        SIDel(Id) = 37
        Assert.True(Set_Val("SIDel", Id))
        Assert.Equal(37, Chip(&HFE11, 1))
        SIDel(Id) = 0
        Assert.True(Get_Val("SIDel", Id))
        Assert.Equal(37, SIDel(Id))
    End Sub

    <Fact>
    Public Sub An_edge_spread_over_two_registers_round_trips()
        OUTB_T(0, Id) = 1.23F                           ' 246 x 5 ns = &H0F6
        OUTB_T(1, Id) = 2.485F                          ' 497 x 5 ns = &H1F1
        ' Each edge is a 12-bit count of 5 ns steps. The falling count 1F1h puts its top byte 1Fh
        ' in FE42h and its low nibble 1 into bits 7:4 of FE43h, beside the rising low nibble 6.
        Assert.True(Set_Val("OUTB_R", Id) And Set_Val("OUTB_F", Id))
        Assert.Equal(&H1F, Chip(&HFE42, 1))             ' falling MSB
        Assert.Equal(&H16, Chip(&HFE43, 1))             ' falling nibble 7:4, rising nibble 3:0
        OUTB_T(0, Id) = 0 : OUTB_T(1, Id) = 0
        Assert.True(Get_Val("OUTB_R", Id) And Get_Val("OUTB_F", Id))
        Assert.Equal(1.23F, OUTB_T(0, Id))
        Assert.Equal(2.485F, OUTB_T(1, Id))
    End Sub

    <Fact>
    Public Sub Commands_write_their_register()
        Assert.True(Set_Val("Write Protect N", Id))
        ' The N form sets bit 7 (80h) of register 10h, which Get_Val reads back as 128. The U form
        ' clears that bit again.
        Assert.Equal(&H80, Chip(&H10, 1))
        W_Protect(Id) = 0
        Assert.True(Get_Val("Write Protect", Id))
        Assert.Equal(128, W_Protect(Id))
        Assert.True(Set_Val("Write Protect U", Id))
        Assert.Equal(0, Chip(&H10, 1))

        Assert.True(Set_Val("Go PWM", Id))
        Assert.Equal(1, Chip(&HFE61, 1))

        Chip_Password(0, Id) = &H1234                   ' wrong password: stays locked
        Assert.True(Set_Val("Chip Password", Id))
        Assert.True(Get_Val("Chip Password Flag", Id))
        Assert.Equal(0, Chip_Password(1, Id))
        Chip_Password(0, Id) = &HFFFF                   ' factory password unlocks
        Assert.True(Set_Val("Chip Password", Id))
        Assert.True(Get_Val("Chip Password Flag", Id))
        Assert.Equal(1, Chip_Password(1, Id))
    End Sub

    <Fact>
    Public Sub Get_Val_returns_False_while_Scan_is_True()
        SIDel(Id) = 5
        ' Scan is shared state. The Finally clears it even when an assert fails, or every later
        ' test would see Get_Val and Set_Val refuse.
        Scan = True
        Try
            Assert.False(Get_Val("SIDel", Id))
            Assert.False(Set_Val("SIDel", Id))
            ' Neither call touched SIDel, so it keeps the 5 set above.
            Assert.Equal(5, SIDel(Id))
        Finally
            Scan = False
        End Try
    End Sub
End Class
