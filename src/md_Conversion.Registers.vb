Partial Module md_Conversion

    '*********************************************************************************************************
    'This function gets the HFGain input from the GUI and calculates the correct register value
    'Input 1: Gain
    'Input 2: Global ID
    'Returns: Register value
    '*********************************************************************************************************
    Public Function HFGain_2_Reg(ByVal gain As Single, _
                                 ByVal id As Integer, _
                                 ByVal ZeroFreq As Single, _
                                 ByVal PoleFreq As Single) As Integer

        'Declare
        Dim Au, Bu, Temp_Return As Single
        Dim Reg_Value As Integer
        Dim db_Temp As Single
        Dim Freq_Flag As Boolean = False

        'Check Frequency (If freqs are set exactly to 6.25 kHz, s/w freq internally is estbalished to 48.8 kHz)
        If SwitchFreq_Val(id) = 6250 Then
            ' A setting of exactly 6250 acts as a marker. The formulas below use 48.828125
            ' instead, in kHz because every use multiplies by 1000. The shared value is put back
            ' before returning, so any new exit added before that restore must also restore 6250.
            SwitchFreq_Val(id) = 48.828125
            Freq_Flag = True
        End If

        'Calculate the zero and pole terms
        Bu = Math.Exp(-(2 * Math.PI) * ZeroFreq / (SwitchFreq_Val(id) * 1000))
        Au = Math.Exp(-(2 * Math.PI) * PoleFreq / (SwitchFreq_Val(id) * 1000))

        ' Gain is in dB: 20 dB gives 10 and 0 dB gives 1.
        db_Temp = 10 ^ (gain / 20)

        'Max Value coversion
        Temp_Return = db_Temp * ((Math.Cos(0.6283 - Bu)) ^ 2 + 0.00012020000000000001) ^ (1 / 2) / _
                                ((Math.Cos(0.6283 - Au)) ^ 2 + 0.00012020000000000001) ^ (1 / 2)

        'Calculate the register value
        Reg_Value = Temp_Return * 256 * 0.03

        'Scaling and checking
        If Reg_Value < 0 Then Reg_Value = 0
        ' With 0 dB and equal zero and pole frequencies the ratio above is 1, so the value is 256
        ' * 0.03 = 7.68, which the Integer conversion rounds to 8. Results are then clamped to 0
        ' to 255.
        If Reg_Value > 255 Then Reg_Value = 255

        'Frequency Check. If Freq was changed set the freq back.
        If Freq_Flag = True Then
            ' Undo the 6250 substitution so other code still sees the marker.
            SwitchFreq_Val(id) = 6250
        End If

        'Assign the new register value and return the value
        Return Reg_Value

    End Function

    '*********************************************************************************************************
    'This function gets the LFGain input from the GUI and calculates the correct register value
    'Input 1: Gain
    'Input 2: Global ID
    'Returns: Register value
    '*********************************************************************************************************
    Public Function LFGain_2_Reg(ByVal gain As Single, ByVal id As Integer) As Integer

        'Declare
        Dim db_Temp, dbGain As Single
        Dim K_Int As Integer
        Dim Scale As Integer
        Dim Freq_Flag As Boolean = False

        'Frequency Check.
        If SwitchFreq_Val(id) = 6250 Then
            ' Same 6250 substitution as in HFGain_2_Reg. It is undone before the return below.
            SwitchFreq_Val(id) = 48.828125
            Freq_Flag = True
        End If

        'Scale Selection based on the Loop Frequency
        If SwitchFreq_Val(id) * 1000 < 97700 Then
            ' Bands use the switching frequency in Hz: under 97.7 kHz gives scale 1, under 195.3
            ' kHz gives 2, under 390.6 kHz gives 4, and anything else gives 8. The 6250 marker
            ' becomes 48.828125 kHz, so it always falls in the first band.
            Scale = 1
        ElseIf SwitchFreq_Val(id) * 1000 < 195300 Then
            Scale = 2
        ElseIf SwitchFreq_Val(id) * 1000 < 390600 Then
            Scale = 4
        Else
            Scale = 8
        End If

        db_Temp = 10 ^ (gain / 20)

        ' For example, 60 dB at 48.828125 kHz gives 1000 * 2π / 48828.125 ≈ 0.1287. With scale 1,
        ' K_Int = 202.24 * 0.1287 ≈ 26.
        dbGain = ((2 * Math.PI * db_Temp) / (SwitchFreq_Val(id) * 1000))

        'Calculate the register value
        K_Int = 202.24 * dbGain * Scale

        'Scaling and Return
        If K_Int < 0 Then K_Int = 0
        ' Clamp to the 8-bit register range. Small gains round down to 0; 0 dB at 48.8 kHz gives
        ' about 0.026.
        If K_Int > 255 Then K_Int = 255

        If Freq_Flag = True Then
            SwitchFreq_Val(id) = 6250
        End If

        'Return the register value
        Return K_Int

    End Function

    '*********************************************************************************************************
    'This function gets the register value as input argument and converts it into the exact frequency
    'Input 1: Register Value
    'Input 2: ID
    'Returns: The exact frequency
    '*********************************************************************************************************
    Public Function Reg_2_Freq(ByVal reg As Integer, ByVal id As Integer) As Single

        'Declare
        Dim freq As Single
        ' A reg of 0 is raised to 1 below because Log(0) is negative infinity. The result is freq
        ' = -ln(reg/256) * fsw / 2π, the inverse of Freq_2_Reg. For example, reg 128 at 100 kHz
        ' gives 0.6931 * 100000 / 6.2832 ≈ 11032 Hz.
        Dim Freq_Flag As Boolean = False

        'Frequency Check.
        If SwitchFreq_Val(id) = 6250 Then
            ' Same 6250 substitution as in HFGain_2_Reg, undone before the return.
            SwitchFreq_Val(id) = 48.828125
            Freq_Flag = True
        End If

        'Checking
        If reg = 0 Then reg = 1

        'Calculate Frequency
        freq = Math.Log(reg / 256) * SwitchFreq_Val(id) * 1000 / -(2 * Math.PI)

        'Frequency was changed back
        If Freq_Flag = True Then
            SwitchFreq_Val(id) = 6250
        End If

        'Return the calculated frequency
        Return freq

    End Function

    '*********************************************************************************************************
    'This function gets the loop frequency as an input argument and converts it into the exact register value
    'Input 1: Frequency
    'Input 2: ID
    'Returns: Register value
    '*********************************************************************************************************
    Public Function Freq_2_Reg(ByVal freq As Single, ByVal id As Integer) As Integer

        'Declare
        Dim Reg_Value As Integer
        Dim Freq_Flag As Boolean = False

        'Frequency Check.
        If SwitchFreq_Val(id) = 6250 Then
            ' Same 6250 substitution as in HFGain_2_Reg, undone before the return.
            SwitchFreq_Val(id) = 48.828125
            Freq_Flag = True
        End If

        'Calculate the Register Value
        Reg_Value = Math.Exp(-(2 * Math.PI) * freq / (SwitchFreq_Val(id) * 1000)) * 256

        'Checking
        If Reg_Value < 0 Then Reg_Value = 0
        ' For a non-negative freq the exponential is at most 1, so freq 0 yields 256, which is
        ' clamped to 255. 11032 Hz at 100 kHz yields 128.
        If Reg_Value > 255 Then Reg_Value = 255

        'Frequency re-assigning
        If Freq_Flag = True Then
            SwitchFreq_Val(id) = 6250
        End If

        Return Reg_Value

    End Function

    '*********************************************************************************************************
    'This function handles the write protect button in unipolar mode
    'First one click will set the write protect register and the next click will open "Chip Password" window in Main window
    'Input 1: ID
    'Returns: Nothing
    '*********************************************************************************************************
    Public Sub Write_Protect_btn(ByVal id As Integer)


        '*********Write Protection Button Routine
        If W_Protect(id) = 0 Then

            ' A flag value of 1 means the chip password is currently accepted. The flag is read
            ' from the chip only outside simulation mode; otherwise the cached value is used.
            If Simulation_Mode = False Then Get_Val("Chip Password Flag", id)

            If Chip_Password(1, id) = 1 Then

                If Simulation_Mode = False Then

                    ' Writes a password value that differs from the current one, either the
                    ' current value + 1 or 65534 when Board(33, id) is 65535. The flag is then
                    ' read back.
                    If Board(33, id) = 65535 Then
                        Chip_Password(0, id) = 65534
                        Set_Val("Chip Password", id)
                    Else
                        Chip_Password(0, id) = Chip_Password(0, id) + 1
                        Set_Val("Chip Password", id)
                    End If

                    Get_Val("Chip Password Flag", id)

                    ' If the flag is still 1, one retry is made with +2 or 65533, so it never
                    ' repeats the first attempt's value. There is no further retry.
                    If Chip_Password(1, id) = 1 Then

                        If Board(33, id) = 65535 Then
                            Chip_Password(0, id) = 65533
                            Set_Val("Chip Password", id)
                        Else
                            Chip_Password(0, id) = Chip_Password(0, id) + 2
                            Set_Val("Chip Password", id)
                        End If

                        Get_Val("Chip Password Flag", id)

                    End If

                Else
                    ' In simulation mode the flag is simply cleared.
                    Chip_Password(1, id) = 0
                End If
            End If

            ' 128 is the value that Write_Protect treats as protected.
            W_Protect(id) = 128
            Set_Val("Write Protect", id)

            ' Every MDI child whose Name equals this id is removed from the navigator and closed
            ' before the Monitor window opens.
            For Each childform As Form In frm_Main.MdiChildren
                If childform.Name = id.ToString Then
                    frm_Win_Navi.Del_Win(childform.Text)
                    childform.Close()
                End If
            Next

            frm_Link.btn_Wprotect.BackgroundImage = frm_Main.imlst_Unlock.Images.Item(IIf(W_Protect(Global_ID) = 0, 1, 0))
            Open_Window("Monitor", id)
        Else

            If Simulation_Mode = False Then Get_Val("Chip Password Flag", id)

            ' Write protection is removed only while the password flag is 1. Otherwise the
            ' password window opens instead.
            If Chip_Password(1, id) = 1 Then
                W_Protect(id) = 0
                Set_Val("Write Protect", id)
                frm_Link.btn_Wprotect.BackgroundImage = frm_Main.imlst_Unlock.Images.Item(IIf(W_Protect(Global_ID) = 0, 1, 0))
                Open_Window("Setup", id)
            Else
                Open_Window("Chip Password", id)
            End If
        End If
    End Sub

    '*********************************************************************************************************
    'This function activates the right menu for the Write protection register
    'Input 1: ID
    'Returns: Nothing
    '*********************************************************************************************************
    Public Sub Write_Protect(ByVal id As Integer)

        Get_Val("Write Protect", id)

        ' 128 means protected, so the windows for this id are replaced by the Monitor window.
        If W_Protect(id) = 128 Then

            For Each childform As Form In frm_Main.MdiChildren
                If childform.Name = id.ToString Then
                    frm_Win_Navi.Del_Win(childform.Text)
                    childform.Close()
                End If
            Next
            Open_Window("Monitor", id)
        End If

        frm_Link.btn_Wprotect.BackgroundImage = frm_Main.imlst_Unlock.Images.Item(IIf(W_Protect(id) = 0, 1, 0))
    End Sub

    '*********************************************************************************************************
    'This function handles the chip password button in unipolar mode
    'First one click will opens the "Chip Password" window and the next click will activates the password flag register to unlock the IC. This command will 
    'Unlocks all parts of the A port and right menu will change from Chip Password to monitoring window.
    'Input 1: ID
    'Returns: Nothing
    '*********************************************************************************************************
    Public Sub Chip_Pass_btn(ByVal id As Integer)

        If Simulation_Mode = False Then Get_Val("Chip Password Flag", id)

        ' Flag 0 opens the password window. Flag 1 writes a changed password value (current + 1,
        ' or 65534) and reads the flag back, with one attempt only, unlike the two attempts in
        ' Write_Protect_btn.
        If Chip_Password(1, id) = 0 Then
            Open_Window("Chip Password", id)
        ElseIf Chip_Password(1, id) = 1 Then

            If Simulation_Mode = False Then

                If Board(33, id) = 65535 Then
                    Chip_Password(0, id) = 65534
                    Set_Val("Chip Password", id)
                Else
                    Chip_Password(0, id) = Chip_Password(0, id) + 1
                    Set_Val("Chip Password", id)
                End If

                Get_Val("Chip Password Flag", id)
            Else
                Chip_Password(1, id) = 0
            End If

            For Each childform As Form In frm_Main.MdiChildren
                If childform.Name = id.ToString Then
                    frm_Win_Navi.Del_Win(childform.Text)
                    childform.Close()
                End If
            Next

            Open_Window("Monitor", id)
            ' Image 0 is shown while the flag is 0 and image 1 when it is 1. This matches
            ' Write_Protect_btn, where image 0 goes with the protected state.
            frm_Link.btn_Wprotect.BackgroundImage = frm_Main.imlst_Unlock.Images.Item(IIf(Chip_Password(1, id) = 0, 0, 1))
        End If
    End Sub

    '*********************************************************************************************************
    'This function activates the right menu for the Chip Password
    'Input 1: ID
    'Returns: Nothing
    '*********************************************************************************************************
    Public Sub Chip_Pass(ByVal id As Integer)

        Get_Val("Chip Password Flag", id)

        If Chip_Password(1, id) = 0 Then
            For Each childform As Form In frm_Main.MdiChildren
                If childform.Name = id.ToString Then
                    frm_Win_Navi.Del_Win(childform.Text)
                    childform.Close()
                End If
            Next
            Open_Window("Monitor", id)
        End If

        frm_Link.btn_Wprotect.BackgroundImage = frm_Main.imlst_Unlock.Images.Item(IIf(Chip_Password(1, id) = 0, 0, 1))
    End Sub

    '*********************************************************************************************************
    'This function fins the index for the frequency look up table
    'Input 1: IoC Register Value
    'Returns: Index
    '*********************************************************************************************************
    Public Function Search_Freq(ByVal reg As Single, ByVal id As Integer) As Integer

        'Declare
        Dim i As Integer

        ' There is no Exit For, so the last matching index wins. When nothing matches, 0 is
        ' returned, which looks the same as a match at index 0. The comparison is exact Single
        ' equality.
        For i = 0 To 63
            If reg = Freq_Look(0, i) Then
                Search_Freq = i
            End If
        Next
    End Function

    '*********************************************************************************************************
    'This function finds the like dbGain exponent
    'Input 1: Max_Value
    'Input 2: Max_range
    'Returns: dbGain exponenet
    '*********************************************************************************************************
    Public Function EXP_Select(ByVal Max_Value As Single, ByVal Max_range As Integer) As Integer

        'Declare
        Dim exp As Integer = -16

        'Find the dbGain Exponent based on the Max_Value and Max_Range
        For j As Integer = exp To 15
            ' Returns the smallest exp from -16 up for which Max_Value < Max_range * 2^exp. For
            ' 2.5 with 1023 this gives -8, because 1023 * 2^-9 ≈ 1.998 is too small and 1023 *
            ' 2^-8 ≈ 3.996 is enough. If no exponent up to 15 fits, 16 is returned.
            If Max_Value < (Max_range) * 2 ^ exp Then Exit For
            exp = exp + 1
        Next

        'Return the EXP
        Return exp

    End Function

    '*********************************************************************************************************
    'This function converts the two's compliment for the fast transient register
    'Input 1: Cell value
    'Input 2: Type
    'Input 3: ID
    'Returns: Register value Appropriate TranRate EXP
    '*********************************************************************************************************
    Public Function Tran_Rate_Conv(ByVal val As Integer, ByVal type As String, ByVal id As Integer) As Integer
        ' "G" maps a raw register value to an index from 0 to 8; any other type maps the index
        ' back, so the two tables must stay mirror images. Unlisted values return the function's
        ' default of 0, which in the "G" direction looks the same as index 0.
        Select Case type
            Case "G"
                Select Case val
                    Case "31743" : Tran_Rate_Conv = 0
                    Case "53261" : Tran_Rate_Conv = 1
                    Case "51213" : Tran_Rate_Conv = 2
                    Case "49165" : Tran_Rate_Conv = 3
                    Case "47117" : Tran_Rate_Conv = 4
                    Case "45069" : Tran_Rate_Conv = 5
                    Case "43021" : Tran_Rate_Conv = 6
                    Case "40973" : Tran_Rate_Conv = 7
                    Case "38925" : Tran_Rate_Conv = 8
                End Select
            Case Else
                Select Case val
                    Case "0" : Tran_Rate_Conv = 31743
                    Case "1" : Tran_Rate_Conv = 53261
                    Case "2" : Tran_Rate_Conv = 51213
                    Case "3" : Tran_Rate_Conv = 49165
                    Case "4" : Tran_Rate_Conv = 47117
                    Case "5" : Tran_Rate_Conv = 45069
                    Case "6" : Tran_Rate_Conv = 43021
                    Case "7" : Tran_Rate_Conv = 40973
                    Case "8" : Tran_Rate_Conv = 38925
                End Select
        End Select

    End Function

    '*********************************************************************************************************
    'This function trims the Lock bit and Unlock bit
    'Input 1: String
    'Returns: Nothing
    '*********************************************************************************************************
    Public Sub trim_lock(ByVal lock_unlock As String)

        ' Sends Lock or Unlock only when the cached Unlock state differs, runs Unlock_Test, and
        ' then updates the cache. It always acts on Global_ID.
        Select Case lock_unlock
            Case "L"
                If Unlock(Global_ID) Then
                    Set_Val("Lock", Global_ID)
                    Unlock_Test(Global_ID)
                    Unlock(Global_ID) = False
                End If
            Case "UL"
                If Unlock(Global_ID) = False Then
                    Set_Val("Unlock", Global_ID)
                    Unlock_Test(Global_ID)
                    Unlock(Global_ID) = True
                End If
        End Select
    End Sub

    '*********************************************************************************************************
    'This function converts the given input in to 5mV resolution
    'Input 1: Single data
    'Returns: The converted single data
    '*********************************************************************************************************
    Public Function conv_5(ByVal val As Single) As Single

        'Declare
        Dim i_Temp As Integer

        ' The Integer conversion rounds to the nearest 5 mV step, so 1.2374 V becomes 247.48, then
        ' 247, then 1.235 V. Exact halves round to the even step.
        i_Temp = (val * 1000) / 5
        val = (i_Temp * 5) / 1000

        Return val

    End Function

    '*********************************************************************************************************
    'This function takes the first fault flag regsiter as an input argument and convert it into a string which will be displayed in Monitoring window.
    'Input 1: First fault flag
    'Return: Flag name
    '*********************************************************************************************************
    Public Function First_Flag_Conv(ByVal val As Integer, ByVal id As Integer) As String

        'Case Selection: Depends on the current val, a string will be directly assigned
        Select Case val
            Case "0" : Return "No flag"
            Case "1" : Return "CS1_OCP"
            Case "2" : Return "IOUT_OC_FAULT"
            Case "3" : Return "CS3_OCP"
            Case "4" : Return "VOUT_OV_FAULT"
            Case "5" : Return "VOUT_UV_FAULT"
            Case "6" : Return "VIN_UV_FAULT"
            Case "7" : Return "FLAGIN"
            Case "8" : Return "RCP"
            Case "9" : Return "OT_FAULT"
            ' Codes outside 0 to 9 show the same text as 0.
            Case Else : Return "No flag"

        End Select
    End Function

    '*********************************************************************************************************
    'This function reads the register value and converts it back into the GUI input cell for the verifying purpose
    'Input 1: ID
    'Returns: Return Value
    '*********************************************************************************************************
    Public Function Check_File(ByVal id As Integer) As Boolean

        'Declare
        Dim Exp, N_Int, Comp, Temp, Reg_Val As Integer
        Dim Temp_Return As Single
        Dim return_Val As Boolean = True

        '1. Vout to VOUT_SCALE_LOOP
        '2. R1lr to VLOOP_SCALE_LOOP, R2lr is fixed 1.74 volt
        '3. R1hr, R2hr is fixed  and vh is 1.2 volt
        '4. vir is 1.0 volt in the internal circuit
        '5. vid is 1.0 volt in the internal circuit
        '6. R1df to DIFF_SCALE_LOOP, R2df,  vcdf is fixed 20 and vdac is 0 to 2.5 volt

        'Calculate the appropriate Register value for the each blocks.
        'Assign the registers
        Temp_Return = (Board_Temp(9, id) * Board_Temp(11, id)) / Board_Temp(10, id)
        ' For each block, EXP_Select keeps the mantissa below 1023, N_Int is the rounded mantissa,
        ' and the Compliment result times 2048 sits above the low 11 bits. For example, 2.5 gives
        ' Exp -8 and N_Int 640. The first mismatch returns False, and later blocks are not
        ' checked.
        Exp = EXP_Select(Temp_Return, 1023)
        N_Int = Temp_Return / (2 ^ Exp)
        Comp = Compliment("R", Exp, 5)

        Reg_Val = N_Int + (Comp * 2048)

        'Checking
        If Reg_Val = Reg_Value_Temp(Ext_Add_Conv(217, "4G"), id) Then
        Else
            return_Val = False
            Return return_Val
        End If

        Temp_Return = Board_Temp(1, id) * ((Board_Temp(29, id) + Board_Temp(30, id)) / Board_Temp(30, id)) / Board_Temp(2, id)

        ' This block is compared in reciprocal form against register 216.
        Temp_Return = 1 / Temp_Return
        Exp = EXP_Select(Temp_Return, 1023)
        N_Int = Temp_Return / (2 ^ Exp)
        Comp = Compliment("R", Exp, 5)

        Reg_Val = N_Int + (Comp * 2048)

        'Checking
        If Reg_Val = Reg_Value_Temp(Ext_Add_Conv(216, "4G"), id) Then
        Else
            return_Val = False
            Return return_Val
        End If

        Temp_Return = Board_Temp(3, id)

        Exp = EXP_Select(Temp_Return, 1023)
        N_Int = Temp_Return / (2 ^ Exp)
        Comp = Compliment("R", Exp, 5)

        Reg_Val = N_Int + (Comp * 2048)

        'Checking
        If Reg_Val = Reg_Value_Temp(Ext_Add_Conv(56, "4G"), id) Then
        Else
            return_Val = False
            Return return_Val
        End If

        ' This is the divider ratio Board_Temp(6) / (Board_Temp(5) + Board_Temp(6)), compared
        ' against register 42.
        Temp_Return = (Board_Temp(6, id)) / (Board_Temp(5, id) + Board_Temp(6, id))

        Exp = EXP_Select(Temp_Return, 1023)
        N_Int = Temp_Return / (2 ^ Exp)
        Comp = Compliment("R", Exp, 5)

        Reg_Val = N_Int + (Comp * 2048)

        'Checking
        If Reg_Val = Reg_Value_Temp(Ext_Add_Conv(42, "4G"), id) Then
        Else
            return_Val = False
            Return return_Val
        End If

        ' Register 41 must equal the same value computed for register 42.
        If Reg_Val = Reg_Value_Temp(Ext_Add_Conv(41, "4G"), id) Then
        Else
            return_Val = False
            Return return_Val
        End If

        Return return_Val
    End Function

End Module
