''' <summary>
''' Finds Aardvark USB-to-I2C adapters and probes each one for supported chips at bus addresses 70h
''' to 77h. It builds the shared Device_Address table, which every later transfer indexes by device
''' id. Find_Devices sets Scan, so I2C stays idle, and fills Device_Address_Temp. Add_Devices then
''' takes the adapter rows marked -1 in column 10, gives each chip a new index and carries over its
''' cached registers and open windows from the old table. It then clears Scan and calls Check_Lock.
''' I2C and EEPROM talk to the adapter, or in Simulation_Mode skip the bus, and send failures to
''' Communication_Filter; repeated failures end in Communication_Lost, which sets Scan again.
''' </summary>
Module md_Aardvark_RALDAREN
    ''' <summary>
    ''' Closes the adapters in the current device table, then opens every free adapter as an I2C
    ''' master with pull-ups and target power. Each opened adapter gets a row in Ardvk_Handle_Ary
    ''' holding its handle and unique ID. Each adapter is then probed at 70h to 77h. A found chip's
    ''' address goes into Device_Address_Temp at column 2 plus its find order, with the handle and
    ''' unique ID in columns 0 and 1. Scan is left True for Add_Devices to clear.
    ''' </summary>
    Public Sub Find_Devices()
        Dim num_devices As Integer
        Dim Write_Buffer(15) As Byte
        Dim Read_Buffer(15) As Byte

        Dim Aardvark_Handle As Integer
        Dim Probe_Address As Integer

        Dim Chips_Found As Integer
        Dim Dev_Count As Integer
        Dim index As Integer
        Dim Num_Dev_Aardvark As Integer

        Dim response As Integer

        ' With Scan True, I2C returns at once without touching the bus while handles are being
        ' closed and reopened.
        Scan = True

        Ardvk_Handle_Ary(0, 0) = 1
        Ardvk_Handle_Ary(0, 1) = 2

        ' 8 ports; 16 = 8 adapters x 2 columns (handle, unique ID); 88 = 8 adapters x 11 columns
        ' (handle, unique ID, eight addresses, column 10).
        Array.Clear(Aardvark_Ary, 0, 8)
        Array.Clear(Ardvk_Handle_Ary, 0, 16)
        Array.Clear(Device_Address_Temp, 0, 88)

        ' Each device entry's handle is passed to aa_close, so an adapter carrying several devices
        ' is closed once per entry.
        If Num_Dev > 0 Then
            For index = 0 To Num_Dev - 1
                TotalPhase.AardvarkApi.aa_close(Device_Address(index, 0))
            Next
        End If

        'Find number of Aardvark USB devices connected
        num_devices = TotalPhase.AardvarkApi.aa_find_devices(16, Aardvark_Ary)
        ' Num_Dev_Aardvark counts opened adapters and is also the next free row of
        ' Ardvk_Handle_Ary, so failed opens leave no gap.
        Num_Dev_Aardvark = 0
        If num_devices > 0 Then
            For index = 0 To num_devices - 1
                'Ports less than 0 are currently in use so they are excluded
                If (Aardvark_Ary(index) >= 0) Then
                    'Open an Aardvark device if it is availible, get its handle
                    Aardvark_Handle = TotalPhase.AardvarkApi.aa_open(Aardvark_Ary(index))
                    'If Aardvark device is available
                    If (Aardvark_Handle > 0) Then
                        ' Only handles above 0 are kept; a failed open adds no row.
                        Ardvk_Handle_Ary(Num_Dev_Aardvark, 0) = Aardvark_Handle
                        'Configure the device as a master
                        TotalPhase.AardvarkApi.aa_configure(Ardvk_Handle_Ary(Num_Dev_Aardvark, 0), TotalPhase.AardvarkConfig.AA_CONFIG_SPI_I2C)
                        'Enable the I2C bus pull-up resistors (2.2k resistors).
                        'This command is only effective on v2.0 hardware or greater.
                        'The pull-up resistors are off by default.
                        TotalPhase.AardvarkApi.aa_i2c_pullup(Ardvk_Handle_Ary(Num_Dev_Aardvark, 0), 3)

                        'Find the device's unique ID
                        Ardvk_Handle_Ary(Num_Dev_Aardvark, 1) = TotalPhase.AardvarkApi.aa_unique_id(Ardvk_Handle_Ary(Num_Dev_Aardvark, 0))
                        'Power the Device
                        TotalPhase.AardvarkApi.aa_target_power(Ardvk_Handle_Ary(Num_Dev_Aardvark, 0), 3)
                        Num_Dev_Aardvark = Num_Dev_Aardvark + 1
                    End If
                End If
            Next
            'Does not count the 0 device
            Num_Dev_Aardvark = Num_Dev_Aardvark - 1

            ' After the decrement, Num_Dev_Aardvark is the last row index, so the loop visits each
            ' opened adapter. With none opened it is -1 and the loop is skipped.
            Chips_Found = 0
            ' ADh is the command byte written before each 2-byte read; the reply, low byte first,
            ' is the chip ID compared below.
            Write_Buffer(0) = &HAD
            'This will scan all addresses for the devices
            For Dev_Count = 0 To Num_Dev_Aardvark
                ' Chips_Found restarts for each adapter and picks the column, e.g. the second chip
                ' on adapter 1 lands in Device_Address_Temp(1, 3).
                Chips_Found = 0
                Probe_Address = &H70
                Do
                    Read_Buffer(0) = &H0
                    ' The write without a stop followed by the read forms a repeated-start read of
                    ' the ID.
                    response = TotalPhase.AardvarkApi.aa_i2c_write(Ardvk_Handle_Ary(Dev_Count, 0), Probe_Address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_STOP, 1, Write_Buffer)
                    response = TotalPhase.AardvarkApi.aa_i2c_read(Ardvk_Handle_Ary(Dev_Count, 0), Probe_Address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 2, Read_Buffer)
                    ' num_devices is reused here as the 16-bit ID: bytes 50h, 41h give 50h +
                    ' 41h*256 = 4150h.
                    num_devices = Read_Buffer(0) + (Read_Buffer(1) * 256)

                    ' A hit needs a matching ID and a nonzero read response; the write's response
                    ' is overwritten before it is tested.
                    If num_devices = &H4150 And (Not response = 0) Then
                        Dev_Type = "ADP1050"
                        Device_Address_Temp(Dev_Count, Chips_Found + 2) = Probe_Address
                        Device_Address_Temp(Dev_Count, 0) = Ardvk_Handle_Ary(Dev_Count, 0)
                        Device_Address_Temp(Dev_Count, 1) = Ardvk_Handle_Ary(Dev_Count, 1)
                        Chips_Found = Chips_Found + 1
                    End If
                    Probe_Address = Probe_Address + 1
                Loop Until Probe_Address > &H77
                ' The second ID is searched only when no chip with the first ID turned up on this
                ' adapter.
                If Chips_Found = 0 Then
                    Probe_Address = &H70
                    Do
                        Read_Buffer(0) = &H0
                        response = TotalPhase.AardvarkApi.aa_i2c_write(Ardvk_Handle_Ary(Dev_Count, 0), Probe_Address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_STOP, 1, Write_Buffer)
                        response = TotalPhase.AardvarkApi.aa_i2c_read(Ardvk_Handle_Ary(Dev_Count, 0), Probe_Address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 2, Read_Buffer)
                        num_devices = Read_Buffer(0) + (Read_Buffer(1) * 256)
                        If num_devices = &H4151 And (Not response = 0) Then
                            Dev_Type = "ADP1051"
                            Device_Address_Temp(Dev_Count, Chips_Found + 2) = Probe_Address
                            Device_Address_Temp(Dev_Count, 0) = Ardvk_Handle_Ary(Dev_Count, 0)
                            Device_Address_Temp(Dev_Count, 1) = Ardvk_Handle_Ary(Dev_Count, 1)
                            Chips_Found = Chips_Found + 1
                        End If
                        Probe_Address = Probe_Address + 1
                    Loop Until Probe_Address > &H77

                End If
                ' Num_Dev_SUP is overwritten per adapter and ends up holding the count of the last
                ' adapter scanned.
                Num_Dev_SUP = Chips_Found
                If Chips_Found = 0 Then
                    ' An adapter with no chip is closed, and its Device_Address_Temp row stays
                    ' zero, so Add_Devices skips it.
                    TotalPhase.AardvarkApi.aa_close(Ardvk_Handle_Ary(Dev_Count, 0))
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds Device_Address from the Device_Address_Temp rows whose column 10 is -1, giving each
    ''' chip the next device id. A chip whose unique ID and slave address match an old entry gets
    ''' that entry's register cache, board values and windows; other chips start from zero. Unmarked
    ''' adapter rows are closed. It ends by clearing Scan and calling Check_Lock.
    ''' </summary>
    Public Sub Add_Devices()
        Dim Backup_Device_Address(63, 3) As Long
        Dim Backup_Reg_Value(511, 63) As Integer
        Dim Backup_Board(33, 63) As Long
        Dim Index As Integer
        Dim Dev_Count As Integer
        Dim Backup_Index As Integer
        Dim Reg_Index As Integer
        Dim address_same As Boolean
        Dim unique_id_text As String

        Dim New_Device_Num(63) As Integer
        Dim Device_Num As Integer

        ' Snapshot of the old tables, since the live ones are cleared and refilled below with
        ' different indices.
        For Index = 0 To 63
            For Dev_Count = 0 To 3
                Backup_Device_Address(Index, Dev_Count) = Device_Address(Index, Dev_Count)
            Next Dev_Count

            For Dev_Count = 0 To 511
                Backup_Reg_Value(Dev_Count, Index) = Reg_Value(Dev_Count, Index)
            Next Dev_Count

            For Dev_Count = 0 To 33
                Backup_Board(Dev_Count, Index) = Board(Dev_Count, Index)
            Next Dev_Count
        Next Index

        Dev_Count = 0

        ' 256 is 64 devices x 4 columns, 32768 is 512 registers x 64 devices and 2176 is 34 board
        ' values x 64 devices.
        Array.Clear(Device_Address, 0, 256)
        Array.Clear(Reg_Value, 0, 32768)
        Array.Clear(Board, 0, 2176)
        Num_Dev = 0
        ' Eight adapter rows; column 0 nonzero means Find_Devices kept the adapter open.
        For Index = 0 To 7
            If Device_Address_Temp(Index, 0) <> 0 Then
                If Device_Address_Temp(Index, 10) = -1 Then
                    ' Columns 2 to 9 hold up to eight slave addresses; zero columns are skipped.
                    For Device_Num = 2 To 9
                        If (Device_Address_Temp(Index, Device_Num) <> 0) Then
                            Device_Address(Num_Dev, 0) = Device_Address_Temp(Index, 0)
                            Device_Address(Num_Dev, 1) = Device_Address_Temp(Index, 1)
                            Device_Address(Num_Dev, 2) = Device_Address_Temp(Index, Device_Num)
                            ' Column 3 keeps the unique ID digits after the seventh character: ID
                            ' 2237123456 gives "456", then 456. The Spy log uses it as the device
                            ' label.
                            unique_id_text = Device_Address_Temp(Index, 1).ToString
                            unique_id_text = unique_id_text.Substring(7)
                            Device_Address(Num_Dev, 3) = CInt(unique_id_text)
                            address_same = False
                            ' Every old entry is compared, and a match needs both the adapter
                            ' unique ID and the slave address, so the same chip moved to another
                            ' adapter counts as new.
                            For Backup_Index = 0 To 63
                                If (Device_Address(Num_Dev, 1) = Backup_Device_Address(Backup_Index, 1) And Device_Address(Num_Dev, 2) = Backup_Device_Address(Backup_Index, 2)) Then
                                    New_Device_Num(Num_Dev) = Backup_Index
                                    For Reg_Index = 0 To 511
                                        Reg_Value(Reg_Index, Num_Dev) = Backup_Reg_Value(Reg_Index, Backup_Index)
                                    Next Reg_Index
                                    For Reg_Index = 0 To 33
                                        Board(Reg_Index, Num_Dev) = Backup_Board(Reg_Index, Backup_Index)
                                    Next Reg_Index

                                    ' Windows are tied to a device by a Name holding its index, so
                                    ' open windows are renamed to the new index. The "+" keeps a
                                    ' later match from renaming them again; it goes after the scan.
                                    For Each child_win As Form In frm_Main.MdiChildren
                                        If child_win.Name = Backup_Index.ToString Then
                                            ' Example: old 3 becomes new 1 and old 1 becomes new
                                            ' 0. Window "3" turns into "+1", so the later search
                                            ' for "1" leaves it alone.
                                            child_win.Name = "+" & CStr(Num_Dev)
                                        End If
                                    Next
                                    For Each child_win As Form In frm_Main.MdiChildren
                                        If child_win.Name = Backup_Index.ToString Then
                                            child_win.Name = CStr(Num_Dev)
                                        End If
                                    Next
                                    address_same = True
                                End If
                            Next Backup_Index
                            Num_Dev = Num_Dev + 1
                        End If
                    Next Device_Num
                    ' Dev_Count counts adapters taken into the table and becomes No_of_Aardvark.
                    Dev_Count = Dev_Count + 1
                Else
                    ' Adapters not marked -1 in column 10 are closed and add no devices.
                    TotalPhase.AardvarkApi.aa_close(Device_Address_Temp(Index, 0))
                End If
            End If
        Next Index

        ' Strips the marks once all devices are placed, e.g. "+1" becomes "1". Windows of devices
        ' with no match keep their old names.
        For Each child_win As Form In frm_Main.MdiChildren
            child_win.Name = child_win.Name.TrimStart("+"c)
        Next

        No_of_Aardvark = Dev_Count
        ' With no device, the program runs on cached values only, and I2C and EEPROM report
        ' success without bus traffic.
        Simulation_Mode = (Num_Dev = 0)

        If Simulation_Mode Then
        Else
            ' Dev_Type holds the type last found by Find_Devices and is shown as the part label.
            If Dev_Type = "ADP1050" Then
                frm_Tools.lblrf.Text = "ADP1050"
            Else
                frm_Tools.lblrf.Text = "ADP1051"
            End If
        End If

        ' Scan is cleared only after frm_Link_Setup, so any I2C call made during it returns
        ' without bus traffic; Check_Lock runs with I2C enabled.
        Call frm_Link.frm_Link_Setup()
        Scan = False
        Call Check_Lock()
    End Sub

    ''' <summary>
    ''' Reads the write-protect and password flag of Global_ID, sets Part_Lock and opens the Monitor
    ''' or Setup window to match.
    ''' </summary>
    Public Sub Check_Lock()
        If Simulation_Mode = False Then
            Call Get_Val("Write Protect N", Global_ID)
            Call Get_Val("Chip Password Flag", Global_ID)
            ' The part counts as locked, and opens in Monitor, when the password flag is 0 or
            ' write protect is nonzero. Otherwise it opens in Setup.
            If Chip_Password(1, Global_ID) = 0 Or Not (W_Protect(Global_ID) = 0) Then
                Part_Lock(Global_ID) = 0
                Call Open_Window("Monitor", Global_ID)
            Else
                Part_Lock(Global_ID) = 1
                Call Open_Window("Setup", Global_ID)
            End If
        Else
            ' In simulation the part is always treated as locked, with the password flag forced to
            ' 0.
            Chip_Password(1, Global_ID) = 0
            Part_Lock(Global_ID) = 0
            Call Open_Window("Monitor", Global_ID)
        End If
        ' Part_Lock is 0 or 1 here and indexes imlst_PartLock directly.
        frm_Link.btn_PartLock.BackgroundImage = frm_Main.imlst_PartLock.Images(Part_Lock(Global_ID))
    End Sub

    'Data is written to registers based on the register pointer(0-8191)
    'Extended registers have the form 4X where X is the page
    'Is it a 1 or 2 byte write (depends on register, some regiseters are 9, 10, 11, or 12 bits long
    'So when writing to the lower register (4X0F), it is done via 1 byte, while the upper nible registers 
    'are done by two byte commands due to the fact that 9, 10, 11, or 12 bits have a high and low byte. 

    'Low byte high byte are swapped.  As an example:
    'Setting UVLO to 5.0 volts in the register is $5000 or 18k.  In the aardvark application
    'The low byte is sent first so it would actually be $00 low byte $50 high byte.
    '2) RegLowBit is the lowest bit of the register that will be effected

    'host responses: OK(0), Read not Acked(-2960), Rx Empty when reading (-2961)
    'if you get a response of 1 then the function has PASSED.

    Public Function I2C(ByVal id As Integer, ByVal reg_pointer As Integer, ByVal rw As String, ByVal high_bit As Integer, ByVal low_bit As Integer, ByRef data As Integer) As Boolean
        ' Reads or writes bits high_bit..low_bit of one register on device id through the ByRef
        ' data: a read returns the field shifted down to bit 0, and a write takes the field at bit
        ' 0. Reg(register, 1) gives the access type and Reg(register, 2) the byte count. The full
        ' register is cached in Reg_Value. Returns True when the last response is at least 1.
        ' While Scan is True it does nothing and returns False.
        Dim adapter_handle As Long
        Dim response As Integer
        Dim Write_Buffer(15) As Byte
        Dim Read_Buffer(15) As Byte
        Dim Raw_Buffer(15) As Byte
        Dim mask As Integer
        Dim register As Integer
        Dim index As Integer
        Dim pointer_bytes As Integer
        Dim reg_byte_count As Integer
        Dim slave_address As Integer
        Dim Backup_Data As Integer
        Dim Rd_Mask As Integer
        Dim current_value As Integer
        Dim reg_type As String
        Dim item As ListViewItem
        If Scan = False Then
            If Simulation_Mode = False Then
                ' The arguments are saved only for hardware transfers, so Communication_Filter can
                ' repeat this call.
                Temp_id = id
                Temp_reg_pointer = reg_pointer
                Temp_rw = rw
                Temp_high_bit = high_bit
                Temp_low_bit = low_bit
                Temp_data = data
                Backup_Data = data
            End If
            ' Ext_Add_Conv with "4G" turns the pointer into the row used in Reg and Reg_Value.
            register = CInt(Ext_Add_Conv(reg_pointer, "4G")) 'convert to number.  
            reg_type = CStr(Reg(register, 1))
            'this is for active board mode, flips one bit, when a write only, read for only occurs
            If reg_type = "RW" And rw = "R" Then
                reg_type = "RO"
            End If
            'This is a work around to USEP, registers work then readback does not match.
            If (reg_type = "RW" And low_bit = 0) And high_bit = (Reg(register, 2) * 8) - 1 Then
                reg_type = "WO"
            End If
            ' Column 0 of Device_Address is the adapter handle, column 2 the slave address.
            adapter_handle = Device_Address(id, 0)
            slave_address = Device_Address(id, 2)

            reg_byte_count = CInt(Reg(register, 2))
            'this is for EEPROM.  Since the eeprom is 1 byte shorter than the register pointer space
            'the register pointer was made to be 16 bits long.  When you write a 16 bit number, see above for resaon writen as if you have
            'an 8 bit number.  A zero in the most significant bit represents I2C command,  A one is a I2C_raw command and will trip

            If reg_pointer > 255 Then
                Write_Buffer(1) = CByte(reg_pointer And 255)
                Write_Buffer(0) = CByte(254)
                pointer_bytes = 2
                reg_pointer = Write_Buffer(1) + 256

            Else
                Write_Buffer(0) = CByte(reg_pointer)
                pointer_bytes = 1
            End If
            'This sets the rd_mask and Backup_Mask to the correct value

            mask = 0
            ' mask covers the field, e.g. low_bit 4 and high_bit 7 give F0h.
            For index = low_bit To high_bit
                mask = mask + (2 ^ index)
            Next index

            index = 0
            Rd_Mask = 0
            ' Rd_Mask starts as every register bit and loses the field, e.g. FFh - F0h = 0Fh for
            ' one byte: the bits a write must keep.
            For index = 0 To (reg_byte_count * 8) - 1
                Rd_Mask = Rd_Mask + (2 ^ index)
            Next index
            Rd_Mask = Rd_Mask - mask
            ' Backup_Data keeps the caller's data for the Spy log, since data is changed below.
            Backup_Data = data

            If (rw <> "R") Then
                ' Any call that is not a read resets the EEPROM button to image 0.
                frm_Link.btn_EEPROM.BackgroundImage = frm_Main.imlst_EEPROM.Images(0)
            End If
            Select Case reg_type
                Case "RO"
                    If Simulation_Mode = False Then
                        ' A pointer write without a stop, then a read of reg_byte_count bytes, low
                        ' byte first.
                        response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_STOP, pointer_bytes, Write_Buffer)
                        response = TotalPhase.AardvarkApi.aa_i2c_read(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, reg_byte_count, Read_Buffer)
                        data = 0
                        For index = 0 To reg_byte_count - 1
                            ' Little-endian assembly: bytes 34h, 12h give 34h + 12h*256 = 1234h.
                            data = data + Read_Buffer(index) * (256 ^ index)
                        Next index
                        ' The full register is cached; only the field is returned.
                        Reg_Value(register, id) = data
                    Else
                        data = Reg_Value(register, id)
                        response = 1
                    End If

                    ' E.g. 1234h with bits 11:4: 1234h And 0FF0h = 0230h, divided by 16 gives 23h.
                    ' The masked bits make the division exact.
                    data = CInt((data And mask) / 2 ^ (low_bit))

                Case "RW"
                    mask = 0
                    For index = low_bit To high_bit
                        mask = mask + (2 ^ index)
                    Next index
                    index = 0
                    Rd_Mask = 0
                    For index = 0 To (reg_byte_count * 8) - 1
                        Rd_Mask = Rd_Mask + (2 ^ index)
                    Next index
                    Rd_Mask = Rd_Mask - mask
                    If Simulation_Mode = False Then
                        response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_STOP, pointer_bytes, Write_Buffer)
                        response = TotalPhase.AardvarkApi.aa_i2c_read(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, reg_byte_count, Read_Buffer)
                        current_value = 0
                        For index = 0 To reg_byte_count - 1
                            current_value = current_value + Read_Buffer(index) * (256 ^ index)
                        Next index
                        'need to set bit holders to zero before writing
                    Else
                        current_value = Reg_Value(register, id)
                        response = 1
                    End If
                    ' Read-modify-write: current 5Ah, field 7:4, data 3 gives 5Ah And 0Fh = 0Ah,
                    ' and 3*16 = 30h; the OR makes 3Ah.
                    current_value = current_value And Rd_Mask
                    data = data * 2 ^ low_bit
                    ' From here data holds the whole register value, and that is what the caller
                    ' gets back through ByRef.
                    data = data Or current_value
                    ' The frame is the pointer bytes, then the data low and high bytes.
                    ' reg_byte_count becomes the frame length, e.g. 1 pointer byte + 2 data bytes
                    ' = 3. For a 1-byte register, Raw_Buffer(2) is set but not sent.
                    If pointer_bytes = 1 Then
                        Raw_Buffer(0) = CByte(reg_pointer)
                        Raw_Buffer(1) = CByte(data And 255)

                        If reg_byte_count > 1 Then
                            ' Subtracting the low byte first makes the division exact, e.g. (3A7Fh
                            ' - 7Fh)/256 = 3Ah.
                            Raw_Buffer(2) = CByte((data - Raw_Buffer(1)) / 256)
                        Else
                            Raw_Buffer(2) = 0
                        End If
                        reg_byte_count = reg_byte_count + 1
                    Else
                        Raw_Buffer(0) = Write_Buffer(0)
                        Raw_Buffer(1) = Write_Buffer(1)
                        Raw_Buffer(2) = CByte(data And 255)

                        If reg_byte_count > 1 Then
                            Raw_Buffer(3) = CByte((data - Raw_Buffer(2)) / 256)
                        Else
                            Raw_Buffer(3) = 0
                        End If
                        reg_byte_count = reg_byte_count + 2
                    End If
                    ' The cache is updated before the write, whatever its response.
                    Reg_Value(register, id) = data
                    If Simulation_Mode = False Then
                        response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, reg_byte_count, Raw_Buffer)
                    Else
                        response = 1
                    End If

                Case "WO"
                    ' Write-only: the field is shifted into place with every other bit zero, and
                    ' nothing is read.
                    data = data * 2 ^ low_bit
                    If pointer_bytes = 1 Then
                        Raw_Buffer(0) = CByte(reg_pointer)
                        Raw_Buffer(1) = CByte(data And 255)

                        If reg_byte_count > 1 Then
                            Raw_Buffer(2) = CByte((data - Raw_Buffer(1)) / 256)
                        Else
                            Raw_Buffer(2) = 0
                        End If
                        reg_byte_count = reg_byte_count + 1
                    Else
                        Raw_Buffer(0) = Write_Buffer(0)
                        Raw_Buffer(1) = Write_Buffer(1)
                        Raw_Buffer(2) = CByte(data And 255)

                        If reg_byte_count > 1 Then
                            Raw_Buffer(3) = CByte((data - Raw_Buffer(2)) / 256)
                        Else
                            Raw_Buffer(3) = 0
                        End If
                        reg_byte_count = reg_byte_count + 2

                    End If
                    Reg_Value(register, id) = data
                    If Simulation_Mode = False Then
                        response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, reg_byte_count, Raw_Buffer)
                    Else
                        response = 1
                    End If
                Case "S"
                    If Simulation_Mode = False Then
                        ' "S" sends only Write_Buffer(0), the first pointer byte, with no data.
                        response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 1, Write_Buffer)
                    Else
                        response = 1
                    End If

            End Select
            ' A Spy row is added only when frm_Spy can take focus, the checkbox for this direction
            ' is ticked, and Spy_Pause and DBR are both False.
            If frm_Spy.CanFocus And ((frm_Spy.ckbx_Read.Checked = True And rw = "R") Or (frm_Spy.ckbx_Write.Checked = True And rw = "W")) And Spy_Pause = False And DBR = False Then
                ' Columns: ID label from column 3, slave address, register name, access type,
                ' cached register value, bit range, and data as passed in.
                item = frm_Spy.lv.Items.Add("..." & Str(Device_Address(id, 3)))
                item.SubItems.Add(Hex(Device_Address(id, 2)) & "h")
                item.SubItems.Add(Ext_Add_Conv(reg_pointer, "IC"))
                item.SubItems.Add(reg_type)
                item.SubItems.Add(Hex(Reg_Value(register, id)) & "h")
                item.SubItems.Add("[" & high_bit & ":" & low_bit & "]")
                item.SubItems.Add(Hex(Backup_Data) & "h")
            End If

            ' Only the response of the last transfer counts; earlier responses in the same call
            ' are overwritten.
            If response < 1 Then
                Call Communication_Filter(response, id)
                I2C = False
            Else
                I2C = True
                ' A success resets Attempts, so the next failure starts a fresh retry count.
                Attempts = 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Moves data between a 512-byte EEPROM page on device id and EEPROM_GUI_Val(byte, page_index,
    ''' id), where page_index is the low nibble of page_pointer minus 2. "R" reads
    ''' start_byte..end_byte, "Re" sends D4h with the page number, and "W" writes all 512 bytes.
    ''' Reads set a length with D2h and an offset with D3h, then read after the page_pointer byte.
    ''' </summary>
    Public Function EEPROM(ByVal id As Integer, ByVal page_pointer As Integer, ByVal rw As String, ByVal end_byte As Integer, ByVal start_byte As Integer) As Boolean
        Dim adapter_handle As Long
        Dim Read_Buffer(512) As Byte
        Dim Write_Buffer(15) As Byte
        Dim Write_2(512) As Byte
        Dim Write_3(512) As Byte
        Dim Read_2(512) As Byte
        Dim slave_address As Integer
        Dim byte_count As Integer
        Dim index As Integer
        Dim response As Integer
        Dim counter As Integer
        Dim write_counter As Integer
        Dim page_index As Integer
        adapter_handle = Device_Address(id, 0)
        slave_address = Device_Address(id, 2)

        Write_Buffer(0) = CByte(page_pointer)
        Select Case rw
            Case "R"
                ' Reads go in chunks of at most 255 bytes, three at most: start 0 and end 511 give
                ' counter 3, with chunks 0–254, 255–509 and 510–511.
                If end_byte - start_byte < 255 Then
                    counter = 1
                ElseIf end_byte - start_byte < 510 Then
                    counter = 2
                Else
                    counter = 3
                End If

                If counter = 1 Then
                    ' With counter 1, bytes 10 to 19 give byte_count 10.
                    byte_count = end_byte - start_byte + 1
                Else
                    byte_count = 255
                End If
                Write_3(0) = &HD2
                Write_3(1) = CByte(byte_count)
                If Simulation_Mode = False Then
                    response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 2, Write_3)
                Else
                    response = 1
                End If
                ' The start offset goes low byte first, e.g. 300 sends 2Ch, 01h.
                Write_3(1) = CByte(start_byte And 255)
                Write_3(2) = CByte((start_byte And 65280) / 256)
                Write_3(0) = &HD3
                If Simulation_Mode = False Then
                    response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 3, Write_3)

                    response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_STOP, 1, Write_Buffer)
                    ' byte_count + 1 bytes are read; Read_Buffer(0) is skipped and the data starts
                    ' at index 1.
                    response = TotalPhase.AardvarkApi.aa_i2c_read(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, byte_count + 1, Read_Buffer)
                Else
                    response = 1
                End If

                ' E.g. a low nibble of 3 gives page_index 1.
                page_index = (page_pointer And 15) - 2
                index = 1
                For write_counter = start_byte To start_byte + byte_count - 1
                    EEPROM_GUI_Val(write_counter, page_index, id) = Read_Buffer(index)
                    index = index + 1
                Next write_counter
                If counter > 1 Then
                    If counter = 2 Then
                        ' Second chunk with counter 2: start 0 and end 300 give 301 - 255 = 46
                        ' bytes at offsets 255–300.
                        byte_count = end_byte - start_byte + 1 - 255
                    Else
                        byte_count = 255
                    End If
                    Write_3(0) = &HD2
                    Write_3(1) = CByte(byte_count)
                    If Simulation_Mode = False Then
                        response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 2, Write_3)
                    Else
                        response = 1
                    End If

                    Write_3(1) = CByte((start_byte + 255) And 255)
                    Write_3(2) = CByte(((start_byte + 255) And 65280) / 256)
                    Write_3(0) = &HD3
                    If Simulation_Mode = False Then
                        response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 3, Write_3)
                        response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_STOP, 1, Write_Buffer)
                        response = TotalPhase.AardvarkApi.aa_i2c_read(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, byte_count + 1, Read_Buffer)
                    Else
                        response = 1
                    End If
                    index = 1
                    For write_counter = start_byte + 255 To start_byte + byte_count - 1 + 255
                        EEPROM_GUI_Val(write_counter, page_index, id) = Read_Buffer(index)
                        index = index + 1
                    Next write_counter
                    If counter = 3 Then
                        ' Third chunk: start 0 and end 511 give 511 - 510 + 1 = 2 bytes.
                        byte_count = end_byte - start_byte - (255 * 2) + 1
                        Write_3(0) = &HD2
                        Write_3(1) = CByte(byte_count)
                        If Simulation_Mode = False Then
                            response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 2, Write_3)
                        Else
                            response = 1
                        End If
                        Write_3(1) = CByte((start_byte + (2 * 255)) And 255)
                        Write_3(2) = CByte(((start_byte + (2 * 255)) And 65280) / 256)
                        Write_3(0) = &HD3
                        If Simulation_Mode = False Then
                            response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 3, Write_3)   'send page command
                            response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_STOP, 1, Write_Buffer) 'send register pointer
                            response = TotalPhase.AardvarkApi.aa_i2c_read(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, byte_count + 1, Read_Buffer)
                        Else
                            response = 1
                        End If
                        index = 1
                        For write_counter = start_byte + (2 * 255) To start_byte + byte_count - 1 + (2 * 255)
                            EEPROM_GUI_Val(write_counter, page_index, id) = Read_Buffer(index)
                            index = index + 1
                        Next write_counter
                    End If
                End If
            ' "Re" sends D4h with page_index + 2, which is the low nibble of page_pointer, then
            ' busy-waits 50 ms.
            Case "Re"
                page_index = (page_pointer And 15) - 2
                If Simulation_Mode = False Then
                    Write_2(1) = CByte(page_index + 2)
                    Write_2(0) = &HD4
                    response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 2, Write_2)
                    Delay(50)
                Else
                    response = 1
                End If
            ' "W" ignores start_byte and end_byte and writes the whole page in blocks of 255, 255
            ' and 2 bytes, each after a D3h offset command. Each block frame is page_pointer, the
            ' length, then the data from index 2.
            Case "W"
                page_index = (page_pointer And 15) - 2
                If Simulation_Mode = False Then
                    Write_3(1) = CByte(0)
                    Write_3(2) = CByte(0)
                    Write_3(0) = &HD3
                    'start buffer
                    response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 3, Write_3)

                    'page pointer
                    Write_3(1) = CByte(255)
                    ' Block 1 at offset 0 carries bytes 0–254 in a 257-byte frame.
                    Write_3(0) = CByte(page_pointer)
                    For index = 0 To 254
                        Write_3(index + 2) = CByte(EEPROM_GUI_Val(index, page_index, id))
                    Next index
                    response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 257, Write_3)
                    'block 2#
                    Write_3(1) = CByte(255)
                    ' Offset 255 is sent as low byte FFh, high byte 00h.
                    Write_3(2) = CByte(0)
                    Write_3(0) = &HD3
                    response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 3, Write_3) 'start block 2
                    Write_3(1) = CByte(255)
                    Write_3(0) = CByte(page_pointer)
                    For index = 0 To 509 - 255
                        Write_3(index + 2) = CByte(EEPROM_GUI_Val(index + 255, page_index, id))
                    Next index
                    response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 255 + 2, Write_3)

                    'block 3#
                    Write_3(1) = CByte(254)
                    ' Offset 510 is sent as FEh, 01h, since 01FEh = 510.
                    Write_3(2) = CByte(1)
                    Write_3(0) = &HD3
                    response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 3, Write_3) 'start block 3
                    ' The last block has length 2 and carries bytes 510 and 511.
                    Write_3(1) = CByte(2)
                    Write_3(0) = CByte(page_pointer)
                    For index = 0 To 511 - 510
                        Write_3(index + 2) = CByte(EEPROM_GUI_Val(index + 510, page_index, id))
                    Next index
                    response = TotalPhase.AardvarkApi.aa_i2c_write(adapter_handle, slave_address, TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, 2 + 2, Write_3)
                Else
                    response = 1
                End If

        End Select
        ' As in I2C, only the last response decides, and a failure goes through
        ' Communication_Filter, sharing its Attempts count.
        If response < 1 Then
            Call Communication_Filter(response, id)
            EEPROM = False
        Else
            EEPROM = True
            Attempts = 0
        End If

    End Function

    ''' <summary>
    ''' Zeroes the 512 cached register values and 34 board values of one device id;
    ''' Communication_Lost calls it when settings are not kept.
    ''' </summary>
    Public Sub Clear_Dev_Arrays(ByVal id As Integer)
        Dim index As Integer

        For index = 0 To 511
            Reg_Value(index, id) = 0
        Next index

        For index = 0 To 33
            Board(index, id) = 0
        Next index
    End Sub

    ''' <summary>
    ''' Retries the last I2C call using its saved arguments. With Attempts starting at 0, six failed
    ''' transfers in a row (the first plus five retries) reach Communication_Lost, and any success
    ''' resets Attempts. The retry sends Temp_data, the first call's data, a read's result goes
    ''' into Temp_data, and the first call's return value does not change.
    ''' </summary>
    Public Sub Communication_Filter(ByVal error_code As Integer, ByVal id As Integer)
        If (Attempts > 4) Then
            Attempts = 0
            Call Communication_Lost(error_code, id)
        Else
            Attempts = Attempts + 1
            Call I2C(Temp_id, Temp_reg_pointer, Temp_rw, Temp_high_bit, Temp_low_bit, Temp_data)
        End If
    End Sub

    ''' <summary>
    ''' Sets Scan, so later I2C calls do nothing until Add_Devices runs again. It asks whether to
    ''' keep cached settings, closes the affected devices' windows and shows frm_Devices. error_code
    ''' 0 concerns device id alone; any other code concerns every device on the same adapter.
    ''' </summary>
    Public Sub Communication_Lost(ByVal error_code As Integer, ByVal id As Integer)
        Dim index As Integer
        ' win_index has room for eight devices, the most one adapter gets from addresses 70h–77h.
        Dim win_index(7) As Integer
        Dim Dev_Add As String = ""
        Dim win_counter As Integer = 0

        Scan = True

        If error_code = 0 Then
            Select Case MessageBox.Show("Communication lost with device " & Hex(Device_Address(id, 2)) & "h, connected to Aaardvark - " & CStr(Device_Address(id, 1)) & ", Would you like to save the register settings?",
                                        "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' Yes keeps Reg_Value and Board as they are; No zeroes them.
                Case DialogResult.Yes

                Case DialogResult.No
                    Call Clear_Dev_Arrays(id)
            End Select
            For Each child_win As Form In frm_Main.MdiChildren
                If child_win.Name = id.ToString Then
                    ' Windows are matched by a Name equal to the device index, removed from the
                    ' navigator by their title, then closed.
                    frm_Win_Navi.Del_Win(child_win.Text)
                    child_win.Close()
                End If
            Next
        Else
            For index = 0 To Num_Dev - 1
                ' Devices on the same adapter are found by an equal unique ID in column 1, and id
                ' itself is included.
                If Device_Address(index, 1) = Device_Address(id, 1) Then
                    Dev_Add = Dev_Add & Hex(Device_Address(index, 2)) & "h, "
                    win_index(win_counter) = index
                    win_counter = win_counter + 1
                End If
            Next index
            MessageBox.Show("Communication lost with devices " & Dev_Add & " connected to Aaardvark - " & CStr(Device_Address(id, 1)) & ".",
                            "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

            For index = 0 To win_counter - 1
                Select Case MessageBox.Show("Would you like to save the register settings for device " & Hex(Device_Address(win_index(index), 2)) & "h, connected to Aaardvark - " & CStr(Device_Address(win_index(index), 1)) & " ?",
                                            "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Case DialogResult.Yes

                    Case DialogResult.No
                        Call Clear_Dev_Arrays(win_index(index))
                End Select
                For Each child_win As Form In frm_Main.MdiChildren
                    If child_win.Name = win_index(index).ToString Then
                        frm_Win_Navi.Del_Win(child_win.Text)
                        child_win.Close()
                    End If
                Next
            Next index
        End If

        ' Centers frm_Devices under the tools and link forms: Tools.Left 0, widths 300 + 200 and a
        ' Devices width of 400 give Left (500 - 400) / 2 = 50.
        frm_Devices.Left = CInt((frm_Tools.Left + (((frm_Tools.Width + frm_Link.Width) - frm_Devices.Width) / 2)))
        frm_Devices.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height + 105
        frm_Devices.Show()
    End Sub

    ''' <summary>
    ''' Closes the handles in Ardvk_Handle_Ary rows 0 to No_of_Aardvark - 1.
    ''' </summary>
    Public Sub Close_Aardvark()
        Dim index As Int64
        For index = 0 To No_of_Aardvark - 1
            TotalPhase.AardvarkApi.aa_close(Ardvk_Handle_Ary(index, 0))
        Next

    End Sub

    ''' <summary>
    ''' Busy-waits on the system clock, so the calling thread does nothing else meanwhile; zero or a
    ''' negative value returns at once.
    ''' </summary>
    Public Sub Delay(ByVal MiliSeconds As Integer)
        Dim start_time As Date = Now()
        Dim current_time As Date = Now
        Dim time_diff As TimeSpan = current_time.Subtract(start_time)
        Do Until time_diff.TotalMilliseconds >= MiliSeconds
            current_time = Now
            time_diff = current_time.Subtract(start_time)
        Loop
    End Sub


End Module
