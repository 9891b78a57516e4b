''' <summary>
''' The program's shared state. Per-device arrays take the device index 0 to 63 (8 adapters x 8
''' addresses &amp;H70 to &amp;H77) as their last index; Device_Address takes it as its first.
''' </summary>
Module md_Globals

    ''' <summary>SET shows the closed (Cl) switch and RESET the open (Op) one.</summary>
    Public Enum Flag
        RESET = 0
        [SET] = 1
    End Enum

    ' Adapters, device table and scan state. An adapter's unique ID has ten digits and passes
    ' 2^31, so every table that holds it is Long.
    Public Aardvark_Ary(7) As UShort
    Public Ardvk_Handle_Ary(7, 1) As Long
    Public Device_Address_Temp(7, 10) As Long
    Public Device_Address(63, 3) As Long
    Public Num_Dev, Num_Dev_SUP, No_of_Aardvark As Integer
    Public Dev_Type As String = ""
    Public Scan, Simulation_Mode As Boolean

    ' The last I2C call, kept for Communication_Filter's retry.
    Public Attempts, Temp_id, Temp_reg_pointer, Temp_high_bit, Temp_low_bit, Temp_data As Integer
    Public Temp_rw As String

    ' Register map, register cache, board settings and EEPROM pages.
    Public Reg(511, 3) As Object
    Public Reg_Value(511, 63), Reg_Value_Temp(511, 63) As Integer
    Public Board(33, 63), Board_Temp(33, 63) As Double
    Public Board_Name(33, 1) As String
    Public Freq_Look(2, 63) As Single
    Public OTW_Val(3, 255) As Single
    Public EEPROM_GUI_Val(511, 13, 63) As Integer

    ' Lock and protect state.
    Public Chip_Password(1, 63), W_Protect(63), W_Protect_btnOn(63), Part_Lock(63) As Integer
    Public Unlock(63) As Boolean

    ' Selection and GUI flags.
    Public Global_ID, Selected_ID As Integer
    Public File_Detail, BoardFileLoad, First_Board, Spy_Pause, DBR As Boolean

    ' Nominals and limits (Cal_Nom, Cal_Limits): 1 = nominal, 2 = maximum.
    Public Output_Voltage(2, 63), Output_Current(2, 63), Output_Power(2, 63) As Single
    Public Input_Voltage(2, 63), Input_Current(2, 63), Input_Power(2, 63) As Single
    Public CS3(2, 63), Frequency(2, 63), Temperature(2, 63), Duty_Cycle(2, 63) As Single
    Public OPV_Nom(2, 63), IPI_Nom(2, 63), CS2_Nom(1, 63), CS3_Nom(1, 63), Temp_Nom(1, 63), DC_Nom(2, 63) As Single

    ' Per-device conversion inputs.
    Public VS_Nom(63), VF_Nom(63), CS1_Nom(63), CS1C_Nom(63), ACSNS_Nom(63), OVP_Nom(63), Filter_Freq(63) As Single
    Public HFG As Single = 7.68F, LFG As Single = 20.224F
    Public UVP(63), OVP(63), CS2_OCP(63), CS3_OCP(63), OTP_Thresh(63), LLM(63), DLLM(63), LLMH(63), LLMS(63), ADS(63) As Integer
    Public Board_Conf(2, 63) As Boolean

    ' Readings and monitoring.
    Public Flags(9, 7, 63), FF(1, 63) As Integer
    Public Read_Val(9, 63) As Single
    Public Read_Nom(9, 0, 63) As Single
    Public Digit_Read() As Integer = {2, 2, 2, 1, 3, 2, 1, 1, 1, 1}
    Public IPV_Val(63), CS1_Val(63), CS2_Val(63), VS_Val(63) As Single
    Public CS2_Sense(63), UpdateRate(63) As Integer

    ' PWM and SR settings. Edge slots: even = rising, odd = falling (A 0/1, B 2/3, C 4/5, D 6/7,
    ' SR1 8/9, SR2 10/11); output slots: A, B, C, D, SR1, SR2.
    Public SwitchFreq_Val(63), AuxFreq_Val(63) As Single
    Public SwitchFreq_Reg(63) As Integer
    Public Full_Bridge(63) As Boolean
    Public ModH(2, 63), ModL(2, 63) As Single
    Public MH(63), ML(63), MHT(63), MLT(63) As Single
    Public ModE(13, 63), ModS(13, 63) As Boolean
    Public PWMD(6, 63) As Boolean
    Public VSBE(11, 63), VSBS(11, 63), VSBM(1, 63) As Integer
    Public FBOP(5, 63), Overflow(5, 63) As Integer
    Public OUT_AB_DTAS(7, 63), OUT_CD_DTAS(7, 63), SR_12_DTAS(7, 63) As Integer
    Public SR_Delay(63), PS_Threshold(63) As Integer
    Public PulseSkip(63) As Boolean
    Public Duty_cycle_reading(63) As Single
    Public OUTA_T(1, 63), OUTB_T(1, 63), OUTC_T(1, 63), OUTD_T(1, 63), SR1_T(1, 63), SR2_T(1, 63) As Single
    Public OUTA_X(1, 63), OUTB_X(1, 63), OUTC_X(1, 63), OUTD_X(1, 63), SR1_X(1, 63), SR2_X(1, 63) As Single

    ' PSON, PGOOD, Sync and VOUT windows.
    Public Cont_Pol(63), HW_Stop(63), SW_On_Off(63), SW_Stop(63), HW_SW_Type(63), Margin_Cont(63), Reset_Delay(63) As Integer
    Public VOUT(63), Margin_High(63), Margin_Low(63) As Integer
    Public Enable_S(7, 63), Debounce_S(7, 63) As Integer
    Public Polarity(63), SYNI_FLGI(63), SYNI(63), Debounce(63), Phase(63), SYNO_OUTC(63), SYNO_OUTD(63), SIDel(63) As Integer
    Public VOUT_TRIM(63), VOUT_Max(63) As Single
    Public BAR_VOUT(14, 63) As Single

End Module
