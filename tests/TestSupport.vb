''' <summary>
''' Brings the program to where the scan window leaves it: the register files loaded and the
''' stand-in's adapters added, as a user who ticks every adapter and confirms would.
''' </summary>
Module TestSupport

    ''' <param name="registers">The chips' start values, as the stand-in's register file holds
    ''' them (a `code=value` line each); none starts every register at 0.</param>
    Public Sub Connect(Optional ByVal devices As String = "1", Optional ByVal registers As String = Nothing)
        Environment.SetEnvironmentVariable("AARDVARK_STUB", devices)
        Dim file As String = Nothing
        If registers IsNot Nothing Then
            file = IO.Path.Combine(IO.Path.GetTempPath(), "ADP1051.Tests.regs")
            IO.File.WriteAllText(file, registers)
        End If
        Environment.SetEnvironmentVariable("AARDVARK_STUB_REGS", file)
        Start_Program()
        Close_Windows()
        Load_Reg_Map()
        Load_SFReg_Map()
        Find_Devices()
        For row As Integer = 0 To 7
            If Device_Address_Temp(row, 0) <> 0 Then Device_Address_Temp(row, 10) = -1
        Next
        Global_ID = 0
        Add_Devices()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows the main window, whose first showing runs the startup chain up to the scan window,
    ''' and hides the scan window as its Connect does, so that no later scan replaces the chips.
    ''' </summary>
    Private Sub Start_Program()
        Place_Data_Files()
        MyProject.Forms.frm_Main.Show()
        Application.DoEvents()
        MyProject.Forms.frm_Devices.Hide()
    End Sub

    ''' <summary>
    ''' The program reads its data files beside the exe (Application.StartupPath), which under the
    ''' test host is the host's own folder: the files the build copied beside the tests go there.
    ''' </summary>
    Public Sub Place_Data_Files()
        Dim source As String = AppDomain.CurrentDomain.BaseDirectory
        If IO.Path.GetFullPath(source).TrimEnd("/"c) = IO.Path.GetFullPath(Application.StartupPath).TrimEnd("/"c) Then Exit Sub
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(source, "Restricted"), "*", IO.SearchOption.AllDirectories).Concat({IO.Path.Combine(source, "Simulation.51s")})
            If Not IO.File.Exists(file) Then Continue For
            Dim target As String = IO.Path.Combine(Application.StartupPath, file.Substring(source.Length).TrimStart("/"c))
            If IO.File.Exists(target) AndAlso IO.File.ReadAllText(target) = IO.File.ReadAllText(file) Then Continue For
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
            IO.File.Copy(file, target, True)
        Next
    End Sub

    ''' <summary>
    ''' A fresh stand-in chip at 70h as device 0, without the windows: the register map loaded and
    ''' traffic allowed.
    ''' </summary>
    Public Sub Attach_Chip()
        Start_Program()
        Dim ports(7) As UShort
        Environment.SetEnvironmentVariable("AARDVARK_STUB", "1")
        Environment.SetEnvironmentVariable("AARDVARK_STUB_REGS", Nothing)
        TotalPhase.AardvarkApi.aa_find_devices(16, ports)
        Device_Address(0, 0) = TotalPhase.AardvarkApi.aa_open(ports(0))
        Device_Address(0, 2) = &H70
        Global_ID = 0
        Simulation_Mode = False
        Scan = False
        Load_Reg_Map()
    End Sub

    ''' <summary>Reads a register of device 0 straight from the stand-in chip, low byte first.</summary>
    Public Function Chip(ByVal reg As Integer, ByVal bytes As Integer) As Integer
        Dim ptr() As Byte = If(reg > 255, New Byte() {&HFE, CByte(reg And 255)}, New Byte() {CByte(reg)})
        Dim buf(15) As Byte
        TotalPhase.AardvarkApi.aa_i2c_write(CInt(Device_Address(0, 0)), CUShort(Device_Address(0, 2)), TotalPhase.AardvarkI2cFlags.AA_I2C_NO_STOP, CUShort(ptr.Length), ptr)
        TotalPhase.AardvarkApi.aa_i2c_read(CInt(Device_Address(0, 0)), CUShort(Device_Address(0, 2)), TotalPhase.AardvarkI2cFlags.AA_I2C_NO_FLAGS, CUShort(bytes), buf)
        Return buf(0) + 256 * If(bytes > 1, buf(1), 0)
    End Function

    ''' <summary>
    ''' Runs a step that shows modal windows, answering each as a user would: Yes where it offers
    ''' Yes, else closing it. Gives the captions of the windows answered, each followed by ";".
    ''' </summary>
    Public Function Answering(ByVal steps As Action) As String
        Dim seen As String = ""
        Dim answer As New Timer With {.Interval = 300}
        AddHandler answer.Tick, Sub()
                                    For Each shown As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                        seen &= shown.Text & ";"
                                        Dim yes As Button = shown.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                        If yes IsNot Nothing Then yes.PerformClick() Else shown.Close()
                                    Next
                                End Sub
        answer.Start()
        steps()
        answer.Stop()
        Return seen
    End Function

    ''' <summary>Closes every device window, leaving the fixed panels.</summary>
    Public Sub Close_Windows()
        For Each child As Form In MyProject.Forms.frm_Main.MdiChildren
            If IsNumeric(child.Name) Then child.Close()
        Next
        Application.DoEvents()
    End Sub
End Module
