' Stand-in for the Aardvark USB-I2C adapter API (TotalPhase.AardvarkApi), which can't be had
' here. It simulates adapters carrying simulated chips. Only the calls the program makes exist.
'
' Environment, read on every aa_find_devices (each call is a rescan that rebuilds the adapters
' and chips, so chip registers go back to their start values):
'   AARDVARK_STUB       unset or "1": one adapter with one chip at &H70
'                       "2": one adapter with two chips, at &H70 and &H71
'                       "0": no adapter
'                       any other value behaves as "1"
'   AARDVARK_STUB_REGS  optional path of a file of register start values, applied to every chip.
'                       One "code=value" per line, both in hexadecimal, each with an optional
'                       0x or &H prefix: "FEA0=01", "0x88=0x1234", "D2 = FF". Codes above FF are
'                       extended registers (FExx). Blank lines and lines starting with # or ' are
'                       skipped, as are lines that do not parse. Unlisted registers start at 0.
'
' Each chip is a register file keyed by command code (an extended register, sent as the two
' bytes FE xx, is keyed &HFExx). A write is [pointer byte(s), data bytes low byte first] and is
' stored as sent; a write of only the pointer sets the pointer for the next read. A read returns
' the stored bytes of the pointed register, low byte first, zero-padded. Besides that:
'   &HAD   IC_DEVICE_ID reads &H4151 (an ADP1051) unless a start value sets it: "AD=4150" makes
'          the chip an ADP1050.
'   &HD7   CHIP_PASSWORD (word). Writing the stored password (start &HFFFF) unlocks the part;
'          any other value locks it. The stored password written while the part is already
'          unlocked arms a change: the next other value written becomes the password (the part
'          stays unlocked).
'   &HFEA0 flag register: bit 0 reads 1 while unlocked, 0 while locked; other bits read as
'          stored. A start value with bit 0 set makes the chip start unlocked.
'   EEPROM 16 pages of 512 bytes, all &HFF at start. &HD2 EEPROM_NUM_RD_BYTES (1 byte) sets how
'          many bytes a block read returns, &HD3 EEPROM_ADDR_OFFSET (word) the offset within the
'          page. Page command &HB0+p: a read gives [count, count bytes from the offset], a
'          block write [&HB0+p, count, bytes...] stores count bytes at the offset.
'          &HD4 EEPROM_PAGE_ERASE with page number p sets page p to &HFF.
' Return values: a write gives the bytes written and a read the bytes read. A write to an
' address with no chip gives AA_I2C_NOT_ACKED (negative), a read there gives 0. Any call with a
' handle that is not open gives AA_INVALID_HANDLE (negative).

Namespace TotalPhase

    Public Enum AardvarkConfig
        AA_CONFIG_SPI_I2C = 3
    End Enum

    Public Enum AardvarkI2cFlags
        AA_I2C_NO_FLAGS = 0
        AA_I2C_NO_STOP = 2
    End Enum

    Public Class AardvarkApi

        Public Const AA_INVALID_HANDLE As Integer = -9
        Public Const AA_I2C_NOT_ACKED As Integer = -2960

        Private Const FirstUniqueId As UInteger = 2237012345UI

        Private Shared _adapters As New List(Of SimAdapter)
        Private Shared _nextHandle As Integer = 1

        ''' <summary>Rescans: rebuilds the simulated adapters, fills devices with their ports and returns how many there are.</summary>
        Public Shared Function aa_find_devices(ByVal num_devices As Integer, ByVal devices As UShort()) As Integer
            Dim chipAddresses As Integer()
            Select Case Trim(Environment.GetEnvironmentVariable("AARDVARK_STUB"))
                Case "0"
                    chipAddresses = New Integer() {}
                Case "2"
                    chipAddresses = New Integer() {&H70, &H71}
                Case Else
                    chipAddresses = New Integer() {&H70}
            End Select

            _adapters = New List(Of SimAdapter)
            If chipAddresses.Length > 0 Then
                Dim startValues As Dictionary(Of Integer, Integer) = LoadStartValues()
                Dim adapter As New SimAdapter(0, FirstUniqueId)
                For Each address As Integer In chipAddresses
                    adapter.Chips.Add(New SimChip(address, startValues))
                Next
                _adapters.Add(adapter)
            End If

            If devices IsNot Nothing Then
                Dim count As Integer = Math.Min(Math.Min(num_devices, devices.Length), _adapters.Count)
                For index As Integer = 0 To count - 1
                    devices(index) = CUShort(_adapters(index).Port)
                Next
            End If
            Return _adapters.Count
        End Function

        ''' <summary>Opens the adapter on a port and returns its handle (above 0), or a negative code.</summary>
        Public Shared Function aa_open(ByVal port As Integer) As Integer
            For Each adapter As SimAdapter In _adapters
                If adapter.Port = port Then
                    adapter.Handle = _nextHandle
                    _nextHandle = _nextHandle + 1
                    Return adapter.Handle
                End If
            Next
            Return AA_INVALID_HANDLE
        End Function

        Public Shared Function aa_close(ByVal handle As Integer) As Integer
            Dim adapter As SimAdapter = Find(handle)
            If adapter Is Nothing Then Return AA_INVALID_HANDLE
            adapter.Handle = 0
            Return 1
        End Function

        Public Shared Function aa_configure(ByVal handle As Integer, ByVal config As AardvarkConfig) As Integer
            If Find(handle) Is Nothing Then Return AA_INVALID_HANDLE
            Return CInt(config)
        End Function

        Public Shared Function aa_i2c_pullup(ByVal handle As Integer, ByVal mask As Byte) As Integer
            If Find(handle) Is Nothing Then Return AA_INVALID_HANDLE
            Return mask
        End Function

        Public Shared Function aa_target_power(ByVal handle As Integer, ByVal mask As Byte) As Integer
            If Find(handle) Is Nothing Then Return AA_INVALID_HANDLE
            Return mask
        End Function

        ''' <summary>The adapter's ten-digit unique ID, or 0 for a handle that is not open.</summary>
        Public Shared Function aa_unique_id(ByVal handle As Integer) As UInteger
            Dim adapter As SimAdapter = Find(handle)
            If adapter Is Nothing Then Return 0UI
            Return adapter.UniqueId
        End Function

        Public Shared Function aa_i2c_write(ByVal handle As Integer, ByVal slave_addr As UShort, ByVal flags As AardvarkI2cFlags, ByVal num_bytes As UShort, ByVal data_out As Byte()) As Integer
            Dim adapter As SimAdapter = Find(handle)
            If adapter Is Nothing Then Return AA_INVALID_HANDLE
            Dim chip As SimChip = adapter.FindChip(slave_addr)
            If chip Is Nothing Then Return AA_I2C_NOT_ACKED
            Dim count As Integer = num_bytes
            If data_out Is Nothing Then count = 0 Else count = Math.Min(count, data_out.Length)
            chip.Write(data_out, count)
            Return count
        End Function

        Public Shared Function aa_i2c_read(ByVal handle As Integer, ByVal slave_addr As UShort, ByVal flags As AardvarkI2cFlags, ByVal num_bytes As UShort, ByVal data_in As Byte()) As Integer
            Dim adapter As SimAdapter = Find(handle)
            If adapter Is Nothing Then Return AA_INVALID_HANDLE
            Dim chip As SimChip = adapter.FindChip(slave_addr)
            If chip Is Nothing Then Return 0
            Dim count As Integer = num_bytes
            If data_in Is Nothing Then count = 0 Else count = Math.Min(count, data_in.Length)
            chip.Read(data_in, count)
            Return count
        End Function

        Private Shared Function Find(ByVal handle As Integer) As SimAdapter
            If handle <= 0 Then Return Nothing
            For Each adapter As SimAdapter In _adapters
                If adapter.Handle = handle Then Return adapter
            Next
            Return Nothing
        End Function

        ''' <summary>Reads the file named by AARDVARK_STUB_REGS into code -> value (empty if unset or unreadable).</summary>
        Private Shared Function LoadStartValues() As Dictionary(Of Integer, Integer)
            Dim values As New Dictionary(Of Integer, Integer)
            Dim path As String = Environment.GetEnvironmentVariable("AARDVARK_STUB_REGS")
            If String.IsNullOrEmpty(path) OrElse Not File.Exists(path) Then Return values

            For Each rawLine As String In File.ReadAllLines(path)
                Dim line As String = rawLine.Trim()
                If line = "" OrElse line.StartsWith("#") OrElse line.StartsWith("'") Then Continue For
                Dim parts As String() = line.Split("="c)
                If parts.Length <> 2 Then Continue For
                Dim code As Integer
                Dim value As Integer
                If ParseHex(parts(0), code) AndAlso ParseHex(parts(1), value) Then values(code) = value
            Next
            Return values
        End Function

        Private Shared Function ParseHex(ByVal text As String, ByRef result As Integer) As Boolean
            text = text.Trim()
            If text.StartsWith("0x", StringComparison.OrdinalIgnoreCase) OrElse text.StartsWith("&H", StringComparison.OrdinalIgnoreCase) Then
                text = text.Substring(2)
            End If
            Return Integer.TryParse(text, Globalization.NumberStyles.AllowHexSpecifier, Globalization.CultureInfo.InvariantCulture, result)
        End Function

    End Class

    ''' <summary>One simulated adapter: its port, unique ID, open handle (0 when closed) and chips.</summary>
    Friend Class SimAdapter
        Public ReadOnly Port As Integer
        Public ReadOnly UniqueId As UInteger
        Public Handle As Integer = 0
        Public ReadOnly Chips As New List(Of SimChip)

        Public Sub New(ByVal port As Integer, ByVal uniqueId As UInteger)
            Me.Port = port
            Me.UniqueId = uniqueId
        End Sub

        Public Function FindChip(ByVal address As Integer) As SimChip
            For Each chip As SimChip In Chips
                If chip.Address = address Then Return chip
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>One simulated chip: a register file plus the password, flag and EEPROM behaviour.</summary>
    Friend Class SimChip
        Private Const IC_DEVICE_ID As Integer = &HAD
        Private Const EEPROM_NUM_RD_BYTES As Integer = &HD2
        Private Const EEPROM_ADDR_OFFSET As Integer = &HD3
        Private Const EEPROM_PAGE_ERASE As Integer = &HD4
        Private Const CHIP_PASSWORD As Integer = &HD7
        Private Const FLAG_REGISTER As Integer = &HFEA0
        Private Const PAGE_SIZE As Integer = 512

        Public ReadOnly Address As Integer
        Private ReadOnly _registers As New Dictionary(Of Integer, Byte())
        Private ReadOnly _eeprom(15)() As Byte
        Private _pointer As Integer = 0
        Private _password As Integer = &HFFFF
        Private _unlocked As Boolean = False
        Private _changeNext As Boolean = False

        Public Sub New(ByVal address As Integer, ByVal startValues As Dictionary(Of Integer, Integer))
            Me.Address = address
            For Each pair As KeyValuePair(Of Integer, Integer) In startValues
                _registers(pair.Key) = BitConverter.GetBytes(pair.Value)
            Next
            If Not _registers.ContainsKey(IC_DEVICE_ID) Then _registers(IC_DEVICE_ID) = New Byte() {&H51, &H41}
            _unlocked = (RegisterValue(FLAG_REGISTER) And 1) <> 0
            For page As Integer = 0 To 15
                _eeprom(page) = New Byte(PAGE_SIZE - 1) {}
                ErasePage(page)
            Next
        End Sub

        Public Sub Write(ByVal data As Byte(), ByVal count As Integer)
            If count < 1 Then Exit Sub
            Dim code As Integer = data(0)
            Dim start As Integer = 1
            If data(0) = &HFE AndAlso count >= 2 Then
                code = &HFE00 Or data(1)
                start = 2
            End If
            _pointer = code
            If count = start Then Exit Sub

            Dim payload(count - start - 1) As Byte
            Array.Copy(data, start, payload, 0, payload.Length)

            If code >= &HB0 AndAlso code <= &HBF Then
                BlockWrite(code And 15, payload)
                Exit Sub
            End If

            _registers(code) = payload
            Select Case code
                Case EEPROM_PAGE_ERASE
                    ErasePage(payload(0) And 15)
                Case CHIP_PASSWORD
                    Password(RegisterValue(CHIP_PASSWORD) And &HFFFF)
            End Select
        End Sub

        Public Sub Read(ByVal buffer As Byte(), ByVal count As Integer)
            Dim reply As Byte()
            If _pointer >= &HB0 AndAlso _pointer <= &HBF Then
                reply = BlockRead(_pointer And 15)
            ElseIf _pointer = FLAG_REGISTER Then
                Dim flags As Integer = RegisterValue(FLAG_REGISTER) And Not 1
                If _unlocked Then flags = flags Or 1
                reply = BitConverter.GetBytes(flags)
            ElseIf _registers.ContainsKey(_pointer) Then
                reply = _registers(_pointer)
            Else
                reply = New Byte() {}
            End If

            For index As Integer = 0 To count - 1
                If index < reply.Length Then buffer(index) = reply(index) Else buffer(index) = 0
            Next
        End Sub

        ''' <summary>The stored bytes of a register as a number, low byte first (0 if never written).</summary>
        Private Function RegisterValue(ByVal code As Integer) As Integer
            Dim stored As Byte() = Nothing
            If Not _registers.TryGetValue(code, stored) Then Return 0
            Dim value As Integer = 0
            For index As Integer = Math.Min(stored.Length, 4) - 1 To 0 Step -1
                value = (value << 8) Or stored(index)
            Next
            Return value
        End Function

        Private Sub Password(ByVal value As Integer)
            If _changeNext AndAlso value <> _password Then
                _password = value
                _unlocked = True
                _changeNext = False
            ElseIf value = _password Then
                _changeNext = _unlocked
                _unlocked = True
            Else
                _unlocked = False
                _changeNext = False
            End If
        End Sub

        Private Sub ErasePage(ByVal page As Integer)
            For index As Integer = 0 To PAGE_SIZE - 1
                _eeprom(page)(index) = &HFF
            Next
        End Sub

        ''' <summary>[count, bytes...] stores count bytes at the EEPROM_ADDR_OFFSET of the page.</summary>
        Private Sub BlockWrite(ByVal page As Integer, ByVal payload As Byte())
            Dim offset As Integer = RegisterValue(EEPROM_ADDR_OFFSET) And &HFFFF
            Dim count As Integer = Math.Min(payload(0), payload.Length - 1)
            For index As Integer = 0 To count - 1
                If offset + index < PAGE_SIZE Then _eeprom(page)(offset + index) = payload(index + 1)
            Next
        End Sub

        ''' <summary>[count, then count bytes from EEPROM_ADDR_OFFSET], count from EEPROM_NUM_RD_BYTES.</summary>
        Private Function BlockRead(ByVal page As Integer) As Byte()
            Dim offset As Integer = RegisterValue(EEPROM_ADDR_OFFSET) And &HFFFF
            Dim count As Integer = RegisterValue(EEPROM_NUM_RD_BYTES) And &HFF
            Dim reply(count) As Byte
            reply(0) = CByte(count)
            For index As Integer = 0 To count - 1
                If offset + index < PAGE_SIZE Then reply(index + 1) = _eeprom(page)(offset + index)
            Next
            Return reply
        End Function
    End Class

End Namespace
