' Turns raw register values into readable numbers or display strings, and back again. Filter
' zeros, poles and gains map through exp(-2π·f/Fs) and 20·log10 terms. Thresholds and readings
' scale linearly by per-id nominal values or Board entries, while dead-time, blanking and
' modulation codes use piecewise rules or fixed tables. The functions are mostly independent and
' read shared tables indexed by id rather than taking them as arguments. LLMOFF_Calc and
' DLLMOFF_Calc parse the strings of LLM_Conversion and LLMH_Conversion by splitting on spaces.
' Reg_2_LFGain and Reg_2_HFGain temporarily overwrite SwitchFreq_Val(id), and Unlock_Test writes
' and restores a device register over I2C.
Option Explicit On

Partial Module md_Conversion
    'This module contains functions for converting between register values and user world

    'Converts zero register value to zero frequency
    Public Function R_2_ZF(ByVal id As Integer, ByVal Bu As Single) As Single
        ' Inverts ZF_2_R: the register holds exp(-2π·f/Filter_Freq(id)), so the natural log times
        ' -Filter_Freq/(2π) gives f back. With Filter_Freq 1000 and Bu ≈ 0.939, ln is ≈ -0.0628
        ' and the result is ≈ 10. Bu in (0, 1] gives a non-negative frequency. Bu of 0 gives
        ' positive infinity and a negative Bu gives NaN.
        R_2_ZF = -(Math.Log(Bu) * Filter_Freq(id)) / (2 * Math.PI)
    End Function

    'Converts pole register value to pole frequency
    Public Function R_2_PF(ByVal id As Integer, ByVal Au As Single) As Single
        ' Same inverse mapping as R_2_ZF, applied to the pole register; PF_2_R is its forward
        ' counterpart.
        R_2_PF = -(Math.Log(Au) * Filter_Freq(id) / (2 * Math.PI))
    End Function

    'Converts register value to low frequency gain
    Public Function R_2_LG(ByVal id As Integer, ByVal Du As Single) As Single
        Dim Temp5 As Single
        ' The square root is the magnitude |1 - e^(jθ)| for θ = 2π·10/Filter_Freq(id), which
        ' equals 2·sin(θ/2), scaled by LFG. LG_2_R builds the same quantity, so the two functions
        ' invert each other for the same id.
        Temp5 = Math.Sqrt(((1 - Math.Cos((2 * Math.PI * 10) / Filter_Freq(id))) ^ 2) + ((Math.Sin((2 * Math.PI * 10) / Filter_Freq(id))) ^ 2)) * LFG
        ' Gain in dB relative to Temp5: Du equal to Temp5 gives 0 dB, and twice Temp5 gives about
        ' 6.02 dB. A Du of zero or below gives negative infinity or NaN.
        R_2_LG = 20 * Math.Log10(Du / Temp5)
    End Function

    'Converts register values to high frequency gain
    Public Function R_2_HGDC(ByVal id As Integer, ByVal Au As Single, ByVal Bu As Single, ByVal Cu As Single)
        ' Same ratio as R_2_HG but with Bu-1 and Au-1 in place of the sums; an Au of exactly 1
        ' makes the divisor zero.
        R_2_HGDC = 20 * Math.Log10(Cu * (Bu - 1) / (HFG * (Au - 1)))
    End Function

    'Converts register values to high frequency gain
    Public Function R_2_HG(ByVal id As Integer, ByVal Au As Single, ByVal Bu As Single, ByVal Cu As Single) As Single
        ' High-frequency gain in dB is Cu·(Bu+1) over HFG·(Au+1). HG_2_R solves this same
        ' expression for Cu, so with unchanged Au and Bu the two round-trip.
        R_2_HG = 20 * Math.Log10(Cu * (Bu + 1) / (HFG * (Au + 1)))
    End Function

    'Converts Filter frequency to register value
    Public Function PF_2_R(ByVal id As Integer, ByVal PF As Single)
        ' Forward mapping shared by pole and zero: f of 0 gives 1, and a larger f moves the value
        ' toward 0 while keeping it positive.
        PF_2_R = Math.Exp(-(2 * Math.PI * PF / Filter_Freq(id)))
    End Function

    'give current values of filter complex plane, solve for unknown along real axis, returns register number
    Public Function New_Bu(ByVal id As Integer, ByVal Au_new As Single, ByVal Au_old As Single, ByVal Bu_old As Single)
        ' Returns the zero register that goes with a new pole register. When Au_new equals Au_old,
        ' the numerator becomes Bu_old·(Au_old²-1) and the divisor Au_old²-1, so Bu_old comes back
        ' unchanged. Inputs that make the divisor zero, such as Au_old of ±1 in that case, give
        ' infinity or NaN.
        New_Bu = (Au_old - Au_new - Bu_old + Au_old * Au_new * Bu_old) / (Au_old * Au_new + Au_old * Bu_old - Au_new * Bu_old - 1)
    End Function

    'give current values of filter complex plane, solve for unknown along real axis, returns register number (B moves)
    Public Function New_Bu_Bmoved(ByVal id As Integer, ByVal Au_old As Single, ByVal Cu_old As Single, ByVal Bu_old As Single, ByVal HFGain As Single)
        ' The divisor here is exactly twice New_Cu_Bmoved for the same inputs, so
        ' Cu_new·(Bu_new+1) equals Cu_old·(Bu_old+1) whatever HFGain is, whenever the divisor is
        ' non-zero. If HFGain is the linear ratio Cu_old·(Bu_old+1)/(HFG·(Au_old+1)), the result
        ' works out to Au_old.
        New_Bu_Bmoved = (Cu_old * (Bu_old + 1) + HFG * HFGain * (Au_old - 1)) / (Cu_old * (Bu_old + 1) + HFG * HFGain * (1 - Au_old))
    End Function

    'give current values of filter complex plane, solve for unknown along real axis, returns register number (B moves)
    Public Function New_Cu_Bmoved(ByVal id As Integer, ByVal Au_old As Single, ByVal Cu_old As Single, ByVal Bu_old As Single, ByVal HFGain As Single)
        ' Half the sum of Cu_old·(Bu_old+1) and HFG·HFGain·(1-Au_old). It pairs with
        ' New_Bu_Bmoved, which divides by twice this value, so both should be computed from the
        ' same old values.
        New_Cu_Bmoved = (Cu_old * (Bu_old + 1) + HFG * HFGain * (1 - Au_old)) / 2
    End Function

    'Converts Filter frequency to register value
    Public Function ZF_2_R(ByVal id As Integer, ByVal ZF As Single)
        Dim temp_s As Single
        ' Same exponent as PF_2_R, and R_2_ZF reverses it. A Filter_Freq(id) of zero makes the
        ' exponent infinite.
        temp_s = -(2 * Math.PI * ZF / Filter_Freq(id))
        ZF_2_R = Math.Exp(temp_s)
    End Function

    'Converts high frequency gain to register value
    Public Function HG_2_R(ByVal id As Integer, ByVal HG As Single, ByVal Au As Single, ByVal Bu As Single, ByVal Du As Single)
        ' Solves R_2_HG for Cu: 10^(HG/20) turns dB back into a ratio, and multiplying by
        ' HFG·(1+Au)/(1+Bu) cancels the rest. HG of 0 dB with Au equal to Bu gives HFG.
        HG_2_R = ((10 ^ (HG / 20)) * HFG * (1 + Au) / (1 + Bu))
    End Function

    'Converts low frequency gain to register value
    Public Function LG_2_R(ByVal id As Integer, ByVal LG As Single) As Single
        Dim Angle, First_Part, Second_Part, Third_Part As Single
        ' Angle, the magnitude and the LFG factor mirror Temp5 in R_2_LG step for step, so this
        ' returns the register that R_2_LG maps back to LG.
        Angle = (2 * Math.PI * 10) / Filter_Freq(id)
        First_Part = (1 - Math.Cos(Angle)) ^ 2
        Second_Part = (Math.Sin(Angle)) ^ 2
        Third_Part = Math.Sqrt(First_Part + Second_Part) * LFG
        LG_2_R = (Third_Part * 10 ^ (LG / 20))
    End Function

    'Converts mantissa and exponent to value
    Public Function Men_Exp_Val(ByVal reg_val As Integer, ByRef exp As Integer, ByRef men As Integer) As Single
        Dim Men_Bits, Exp_Bits As Integer
        Dim All_Val As String

        ' Expects a 16-bit value: padding to 16 binary digits puts the top five bits at the left,
        ' where the exponent sits, while the low 11 bits hold the mantissa.
        All_Val = Convert.ToString(reg_val, 2).PadLeft(16, "0")
        Men_Bits = Convert.ToInt32(Right(All_Val, 11), 2)
        Exp_Bits = Convert.ToInt32(Left(All_Val, 5), 2)
        ' Both fields are signed two's complement, converted by Compliment. For reg_val &HF804 the
        ' text is 1111100000000100, so exponent bits 11111 (31) become -1, mantissa bits give 4,
        ' and the value is 4·2^-1 = 2. The decoded fields are also handed back through exp and
        ' men.
        exp = Compliment("G", Exp_Bits, 5)
        men = Compliment("G", Men_Bits, 11)

        Men_Exp_Val = (men * (2 ^ exp))
    End Function

    'Converts dead time threshold register value
    Public Function Reg_2_DTThresh(ByVal reg As Integer, ByVal id As Integer) As String
        ' Rounded to three decimals and returned as text by implicit conversion. The divisor
        ' Board(11)·Board(9)/Board(10) must be non-zero. CS1_Conversion uses the identical
        ' formula.
        Reg_2_DTThresh = Math.Round((3 / 480) * (reg / (Board(11, id) * (Board(9, id) / Board(10, id)))), 3)
    End Function

    'Will convert Dead time to Dead time comb
    Public Function Reg_2_DTCmb(ByVal reg As Integer) As Integer
        ' Registers 1..7 map to 8-reg (1→7, 7→1), 0 and 8 both map to 8, and anything above 8
        ' passes through unchanged.
        If reg < 8 Then Reg_2_DTCmb = 8 - reg
        If reg > 7 Then Reg_2_DTCmb = reg
        If reg = 0 Or reg = 8 Then Reg_2_DTCmb = 8
    End Function

    'Converts dead time combination to register value
    Public Function DTCmb_2_Reg(ByVal DTCMB As Integer) As Integer
        ' Reverses Reg_2_DTCmb for 1..7, while combinations of 8 and above pass through, so
        ' register 0 comes back as 8.
        If DTCMB < 8 Then DTCmb_2_Reg = 8 - DTCMB
        If DTCMB > 7 Then DTCmb_2_Reg = DTCMB
    End Function

    'Get dead time time in ns given register value
    Public Function DTReg_2_Time(ByVal reg As Integer) As Integer
        ' Values below 8 are positive delays in 5 ns steps (7 → 35). Values from 8 up are
        ' negative, with 9 → -5, 15 → -35 and 8 giving 0.
        If reg < 8 Then
            DTReg_2_Time = reg * 5
        Else
            DTReg_2_Time = (reg - 8) * (-5)
        End If
    End Function

    'Get dead time time in ns given dead time combination value
    Public Function DTCmb_2_Time(ByVal DTCMB As Integer, ByVal id As Integer) As Integer
        ' Distance below 8 times 5 ns, stretched by ADS(id)+1. For combination 5 and ADS 1: 3·2·5
        ' = 30 ns.
        DTCmb_2_Time = (8 - DTCMB) * (ADS(id) + 1) * 5
    End Function

    'Converts Switch Frequency register value to current value
    Public Function SF_Conversion(ByVal reg As Integer, ByVal id As Integer) As Single
        ' Reciprocal of row 2 of Freq_Look for this register, times 1000; an entry of zero gives
        ' infinity.
        SF_Conversion = (1 / Freq_Look(2, reg)) * 1000
    End Function

    'Converts Auto Frequency register value to current value
    Public Function AF_Conversion(ByVal reg As Integer) As Single
        Dim Temp_Val As Integer
        ' Three ranges halve both base and step: 0..15 starts at 4096 in steps of 128, 16..31 at
        ' 2048 in steps of 64, and 32 up at 1024 in steps of 32. Register 20 gives 2048-256 = 1792
        ' and 200000/1792 ≈ 111.6. From 64 upward the divisor reaches zero or turns negative.
        If reg < 16 Then
            Temp_Val = 4096 - (128 * reg)
        ElseIf reg < 32 Then
            Temp_Val = 2048 - (64 * (reg - 16))
        Else
            Temp_Val = 1024 - (32 * (reg - 32))
        End If
        AF_Conversion = 200000 / Temp_Val
    End Function

    'Converts Modulation value to current value
    Public Function Mod_Conversion(ByVal reg As Integer, ByVal freq As Single) As Single
        Dim Mult As Integer
        ' The multiplier halves each time the frequency band doubles. For freq 150 and reg 10:
        ' 40·10/1000 = 0.4.
        If freq < 97 Then
            Mult = 80
        ElseIf freq < 195 Then
            Mult = 40
        ElseIf freq < 390 Then
            Mult = 20
        Else
            Mult = 10
        End If
        Mod_Conversion = (Mult * reg) / 1000
    End Function

    'Converts temperature register value into current value
    Public Function Temp_Conversion(ByVal reg_val As Integer) As Single
        ' Two fitted polynomials split at register 332, the cubic below it and the quartic from
        ' 332 up. Register 0 gives 147.81.
        If reg_val < 332 Then
            Temp_Conversion = (-0.0000009 * reg_val ^ 3) + (0.001 * reg_val ^ 2) - (0.4662 * reg_val) + 147.81
        Else
            Temp_Conversion = (0.0000000000006 * reg_val ^ 4) - (0.000000007 * reg_val ^ 3) + (0.00003 * reg_val ^ 2) - (0.0653 * reg_val) + 88.947
        End If
    End Function

    'Convert temperature register value into user understandable form
    Public Function Temp_cmb_Conversion(ByVal ind As Integer) As String
        ' Each index step is 3 mV. The register passed to Temp_Conversion is ind·0.003·256/1.58,
        ' rounded to an Integer by the parameter. For ind 10 this gives 30 mV and 7.68/1.58 ≈
        ' 4.86, so Temp_Conversion(5) is used. Str puts a leading space before non-negative
        ' numbers.
        Temp_cmb_Conversion = Str(ind * 3) & " mV..." & Math.Round(Temp_Conversion(ind * 0.003 * 256 / 1.58), 2) & "C"
    End Function

    'Convert Overvoltage Protection register value into user understandable form
    Public Function VS3OVP_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' The fraction (89+reg_val)/128·1.58 is shown both as a percentage and as volts against
        ' OPV_Nom(0, id); reg_val 39 gives 158%.
        VS3OVP_Conversion = Str(Math.Round((89 + reg_val) / 128 * 1.58 * 100, 1)) & "%.." & Str(Math.Round((89 + reg_val) / 128 * 1.58 * OPV_Nom(0, id), 1)) & " V"
    End Function

    'Convert Undervoltage Protection register value into user understandable form
    Public Function VS1UVP_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' Same scaling as VS3OVP_Conversion without the 89 offset, rounded to two decimals.
        VS1UVP_Conversion = Str(Math.Round((reg_val) / 128 * 1.58 * 100, 2)) & "%.." & Str(Math.Round((reg_val) / 128 * 1.58 * OPV_Nom(0, id), 2)) & " V"
    End Function

    'Convert over current protection Cycle skipping register value into user understandable form.
    Public Function CS1OCP_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' Limit = IPI_Nom(0, id)·(1+8·reg_val)/256·1.58, so register 0 already yields 1/256 of
        ' that span rather than zero.
        CS1OCP_Conversion = Str(Math.Round(IPI_Nom(0, id) * ((1 + (8 * reg_val)) / 256) * 1.58, 2)) & " A"
    End Function

    'Convert Flyback current sense register value into user understandable form
    Public Function CS1_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' Same formula as Reg_2_DTThresh, with an ampere suffix.
        CS1_Conversion = Math.Round((3 / 480) * (reg_val / (Board(11, id) * (Board(9, id) / Board(10, id)))), 3) & " A"
    End Function

    Public Function Mod_Threshold_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Temp_Value As Single
        Dim BridgeCount As Integer

        ' When Board_Conf(2, id) is True, the time is halved after the band multiplier is applied.
        BridgeCount = IIf(Board_Conf(2, id) = True, 2, 1)
        'Ranges from 97kHz - 390.6kHz
        If SwitchFreq_Val(id) < 97.7 Then
            Temp_Value = reg_val * 80
        ElseIf SwitchFreq_Val(id) < 195.3 Then
            Temp_Value = reg_val * 40
        ElseIf SwitchFreq_Val(id) < 390.6 Then
            Temp_Value = reg_val * 20
        ElseIf SwitchFreq_Val(id) <= 625 Then
            Temp_Value = reg_val * 10
        End If
        Temp_Value = Temp_Value / BridgeCount
        Mod_Threshold_Conversion = Temp_Value & "ns"
    End Function

    'Convert over current protection Cycle skipping register value into user understandable form.
    Public Function CS2OCP_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Temp, Rev As Integer
        Rev = 1
        Temp = (1 + reg_val)
        ' Both parts share (reg_val+1)/256·120. The percentage divides by Board(3)·Board(4), while
        ' the amps divide by Board(3) alone. reg_val 255 gives 120/Board(3) A. Rev is fixed at 1.
        CS2OCP_Conversion = Str(Math.Round((Temp / 256) * 0.12 * 1000 * 100 / (Rev * Board(3, id) * Board(4, id)), 2)) & "%..." & Str(Math.Round((Temp / 256) * 0.12 * 1000 / (Rev * Board(3, id)), 2)) & " A"
    End Function

    'Convert over current protection Cycle skipping register value into user understandable form.
    Public Function CS3OCP_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Temp, Rev As Integer
        Rev = 1
        Temp = (1 + reg_val)
        ' Identical to CS2OCP_Conversion.
        CS3OCP_Conversion = Str(Math.Round((Temp / 256) * 0.12 * 1000 * 100 / (Rev * Board(3, id) * Board(4, id)), 2)) & "%..." & Str(Math.Round((Temp / 256) * 0.12 * 1000 / (Rev * Board(3, id)), 2)) & " A"
    End Function

    'Convert Valley Current Sense Register Value into user understandable form
    Public Function CS2RCP_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim IL As Single
        ' The valley limit is negative: 3 per step plus an offset of 3, over Board(3). reg_val 4
        ' gives -15/Board(3).
        IL = ((reg_val * 3) + 3) * -1 / Board(3, id)
        CS2RCP_Conversion = Str(Math.Round(IL, 2)) & " A"
    End Function

    'Convert Valley Current Sense Register Value into user understandable form
    Public Function CS2CCM_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim IL As Single
        Dim Temp, Rev As Integer
        Rev = 1
        Temp = (1 + reg_val)
        ' Same current as the amp part of CS2OCP_Conversion.
        IL = (Temp / 256) * 0.12 * 1000 / (Rev * Board(3, id))
        ' Reports 90% of that current.
        IL = IL - (IL * 0.1)
        CS2CCM_Conversion = Str(Math.Round(IL, 2)) & " A"
    End Function

    'Convert Load Line register character bits into user understandable form
    Public Function CS2LL_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Temp, Rev, R_equivalent As Single
        Rev = 1
        ' Each register step doubles the divisor, so the reported value halves; no unit is
        ' appended.
        R_equivalent = Board(3, id) * 0.1 * OPV_Nom(0, id) / ((0.12 / Rev) * (2 ^ (reg_val)))
        CS2LL_Conversion = Str(Math.Round(R_equivalent, 2))
    End Function

    'Convert Load Line Min’s register character bits into user understandable form
    Public Function LLM_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Conv_Ratio As Single
        Dim current As Single
        Dim OPV_Extend As Integer
        OPV_Extend = 256
        ' The scale factor halves for each step of LLMS(id).
        Conv_Ratio = 0.029297 * reg_val * OPV_Extend / (2 ^ LLMS(id))
        current = Conv_Ratio / Board(3, id)
        ' The layout is a space, the amps, " A ...", a space, then the percentage. LLMOFF_Calc and
        ' DLLMOFF_Calc split this on spaces and read element 1, which relies on Str putting a
        ' leading space before a non-negative number, so changing the layout breaks them.
        LLM_Conversion = Str(Math.Round(current, 3)) & " A ..." & Str(Math.Round((Conv_Ratio * 100) / (Board(3, id) * Board(4, id)), 2)) & "%"
    End Function

    'Convert Load Line Dip’s register character bits into user understandable form
    Public Function LLD_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Conv_Ratio As Single
        ' Register 0 means zero; otherwise the result is 2^(reg_val+5) switching periods. reg_val
        ' 3 at 250 gives 256/250 = 1.024ms.
        If reg_val = 0 Then Conv_Ratio = 0 Else Conv_Ratio = ((2 ^ (reg_val + 5)) / SwitchFreq_Val(id))
        LLD_Conversion = Math.Round(Conv_Ratio, 3) & "ms"
    End Function

    'Convert Load Line High counts register character bits into user understandable form
    Public Function LLMH_Conversion(ByVal reg_val As Integer, ByVal reg_val2 As Integer, ByVal id As Integer) As String
        Dim LLMH_Array() As String
        Dim LLMH_Mult() As String
        Dim OPV_Extend As Integer
        Dim Conv_Ratio, current As Single
        ' Lookup tables are kept as strings and converted implicitly in arithmetic. Both are
        ' indexed 0..3, so LLMS(id) and reg_val2 must stay in that range on the reg_val 0 path.
        LLMH_Array = Split("6 7 8 9", " ")
        LLMH_Mult = Split("3 8 12 16", " ")


        OPV_Extend = 256
        Conv_Ratio = 0.029297 * reg_val * OPV_Extend / (2 ^ LLMS(id))
        ' reg_val 0 ignores the linear term and uses the tables: reg_val2 1 with LLMS 0 gives
        ' 120·8/2^6 = 15. Otherwise an offset of (reg_val2+1)·16/2^LLMS is added, so reg_val 10,
        ' reg_val2 0 and LLMS 2 give 18.75 + 4 = 22.75.
        If reg_val = 0 Then
            Conv_Ratio = (120 * LLMH_Mult(reg_val2)) / (2 ^ LLMH_Array(LLMS(id)))
        Else
            Conv_Ratio = Conv_Ratio + ((reg_val2 + 1) * 4 * (OPV_Extend / 64)) / (2 ^ LLMS(id))
        End If

        current = Conv_Ratio / Board(3, id)

        ' Same output layout as LLM_Conversion, which the OFF-state sums depend on.
        LLMH_Conversion = Str(Math.Round(current, 3)) & " A ..." & Str(Math.Round((Conv_Ratio * 100) / (Board(3, id) * Board(4, id)), 2)) & "%"
    End Function

    'Add the OFF state peak current draw by summing up the LLM and LLMH OFFset
    Public Function LLMOFF_Calc(ByVal id As Integer) As String
        Dim LLM_val, LLMH_Val, LLMOFF_val As Single
        Dim temp_str() As String
        ' Element 1 of the split is the amp value, because Str's leading space leaves element 0
        ' empty.
        temp_str = Split(LLM_Conversion(LLM(id), id), " ")
        LLM_val = temp_str(1)
        ' LLMH is evaluated with reg_val 0, so only the table-based branch contributes.
        temp_str = Split(LLMH_Conversion(0, LLMH(id), id), " ")
        LLMH_Val = temp_str(1)
        LLMOFF_val = LLM_val + LLMH_Val
        ' The percentage divides the summed amps by Board(4) only.
        LLMOFF_Calc = " " & Str(LLMOFF_val) & " A ..." & Str(Math.Round((LLMOFF_val * 100) / Board(4, id), 2)) & "%"
    End Function

    'Add the OFF state peak current draw by summing up the LLM and LLMH OFFset
    Public Function DLLMOFF_Calc(ByVal id As Integer) As String
        Dim LLM_val, LLMH_Val, LLMOFF_val As Single
        Dim temp_str() As String
        ' Same as LLMOFF_Calc, except that the first term comes from DLLM(id) rather than LLM(id).
        temp_str = Split(LLM_Conversion(DLLM(id), id), " ")
        LLM_val = temp_str(1)
        temp_str = Split(LLMH_Conversion(0, LLMH(id), id), " ")
        LLMH_Val = temp_str(1)
        LLMOFF_val = LLM_val + LLMH_Val
        DLLMOFF_Calc = " " & Str(LLMOFF_val) & " A ..." & Str(Math.Round((LLMOFF_val * 100) / Board(4, id), 2)) & "%"
    End Function

    'Convert Forward Rcp threshold register character bits into a user understandable form
    Public Function FORFET_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' Minus 3 mV per step, and the same value divided by Board(3) shown as amps.
        FORFET_Conversion = Str((-1 * reg_val * 3)) & " mV....." & Str(Math.Round(((-1 * reg_val * 3) / Board(3, id)), 2)) & "A"
    End Function

    'Convert Aortfet threshold register character bits into a user understandable form
    Public Function AORFET_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' Minus 5 mV per step, converted to amps through Board(3).
        AORFET_Conversion = Str((reg_val * (-1) * 5)) & " mV....." & Str(Math.Round(((reg_val * (-1) * 5) / Board(3, id)), 2)) & "A"
    End Function

    'Convert the reverse recovery threshold register bits into a user expected form for the current range selected.
    Public Function EORFET_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' Codes 0..3 scale OPV_Nom(0, id)·1.58·10 by -2, -1, -0.5 and 0. Any other code leaves the
        ' result unset, which is Nothing.
        Select Case reg_val
            Case 0
                EORFET_Conversion = Str(Math.Round(OPV_Nom(0, id) * (-2) * 1.58 * 10, 0)) & "mV"
            Case 1
                EORFET_Conversion = Str(Math.Round(OPV_Nom(0, id) * (-1) * 1.58 * 10, 0)) & "mV"
            Case 2
                EORFET_Conversion = Str(Math.Round(OPV_Nom(0, id) * (-0.5) * 1.58 * 10, 0)) & "mV"
            Case 3
                EORFET_Conversion = Str(Math.Round(OPV_Nom(0, id) * (0) * 1.58 * 10, 0)) & "mV"
        End Select
    End Function

    'Converts extended address value into hex/Decimal so user can see
    Public Function Ext_Add_Conv(ByVal add As Integer, ByVal type As String) As String
        Dim ic_add As Integer
        Select Case type
            ' Values above 255 keep only their low byte and gain 256, so &HFE14 becomes 20 + 256 =
            ' 276.
            Case "4G"
                If add > 255 Then
                    Ext_Add_Conv = (add And 255) + 256
                Else
                    Ext_Add_Conv = add
                End If
            Case "IC"
                ' Any value above 255 is shown as FE plus two hex digits of its low byte, whatever
                ' its high byte was, so &HFE05 shows as FE05 h. Values up to 255 show as unpadded
                ' hex.
                If add > 255 Then
                    ic_add = add And 255
                    If ic_add < 16 Then
                        Ext_Add_Conv = "FE0" & Hex(ic_add) & " h"
                    Else
                        Ext_Add_Conv = "FE" & Hex(ic_add) & " h"
                    End If
                Else
                    Ext_Add_Conv = Hex(add) & " h"
                End If
            ' Same as the IC case, without the " h" suffix.
            Case "hex"
                If add > 255 Then
                    ic_add = add And 255
                    If ic_add < 16 Then
                        Ext_Add_Conv = "FE0" & Hex(ic_add)
                    Else
                        Ext_Add_Conv = "FE" & Hex(ic_add)
                    End If
                Else
                    Ext_Add_Conv = Hex(add)
                End If
            ' Any other type gives the number as decimal text.
            Case Else
                Ext_Add_Conv = add
        End Select
    End Function

    'The Unlockable registers will work with 7 bit cmd, all others with 8 bit
    Public Sub Unlock_Test(ByVal id As Integer)
        Dim temp As Integer
        Dim temp_reg_val, temp_reg_val2 As Integer

        ' Probes whether the register can be written: read the current value, write a different
        ' one, read again and compare. The new value is plus 1, or minus 1 at 255 to stay within a
        ' byte.
        I2C(id, &HFE14, "R", 7, 0, temp)
        temp_reg_val = IIf(temp < 255, temp + 1, temp - 1)
        I2C(id, &HFE14, "W", 7, 0, temp_reg_val)
        I2C(id, &HFE14, "R", 7, 0, temp_reg_val2)
        ' Unlock(id) is set before the restore, so it reflects the test write.
        Unlock(id) = (temp_reg_val = temp_reg_val2)
        ' Puts the original value back; this must stay last so the device is left as it was found.
        I2C(id, &HFE14, "W", 7, 0, temp)
    End Sub

    'Will convert the OVS combination into a user understandable form
    Public Function OVS_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Voltage_Val, Overshoot_Val As Single
        ' Voltage scales linearly with reg_val against VS_Nom(id), so the percentage depends only
        ' on reg_val. reg_val 1296 gives about 50%.
        Voltage_Val = reg_val / 2592.405063291139 * 1 * (VS_Nom(id))
        Overshoot_Val = (Voltage_Val * (100)) / VS_Nom(id)
        ' Register 2592 is reported as exactly 100% and VS_Nom(id), rather than the slightly lower
        ' computed value.
        If reg_val = 2592 Then OVS_Conversion = Str(Math.Round(100, 1)) & "%.." & Str(Math.Round(VS_Nom(id), 2)) & " V" Else OVS_Conversion = Str(Math.Round(Overshoot_Val, 1)) & "%.." & Str(Math.Round(Voltage_Val, 2)) & " V"
    End Function

    Public Function OVSMXN_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Voltage_Val, Overshoot_Val As Single
        ' 2.46875% per step; reg_val 40 gives 98.75%.
        Voltage_Val = 0.0246875 * reg_val * (VS_Nom(id))
        Overshoot_Val = (Voltage_Val * (100)) / VS_Nom(id)

        OVSMXN_Conversion = Str(Math.Round(Overshoot_Val, 1)) & "%.." & Str(Math.Round(Voltage_Val, 2)) & " V"
    End Function

    'Will convert the UVP combination into a user understandable form
    Public Function UVP_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Voltage_Val, Overshoot_Val As Single
        ' 1.234375% per step; reg_val 81 gives about 99.98%.
        Voltage_Val = 0.01234375 * reg_val * (VS_Nom(id))
        Overshoot_Val = (Voltage_Val * (100)) / VS_Nom(id)

        UVP_Conversion = Str(Math.Round(Overshoot_Val, 1)) & "%.." & Str(Math.Round(Voltage_Val, 2)) & " V"
    End Function

    'Will convert the OVP combination into a user understandable form
    Public Function OVP_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Voltage_Val, Overshoot_Val As Single
        ' Starts at 75% for register 0 and adds 1.171875% per step; reg_val 32 gives 112.5%.
        Voltage_Val = ((0.01171875 * reg_val) + 0.75) * OVP_Nom(id)
        Overshoot_Val = (Voltage_Val * (100)) / OVP_Nom(id)

        OVP_Conversion = Str(Math.Round(Overshoot_Val, 1)) & "%.." & Str(Math.Round(Voltage_Val, 2)) & " V"
    End Function

    Public Function VS_Val_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' Unrounded linear scaling to VS_Nom(id). VF_Val_Conversion and ACSNS_Val_Conversion
        ' divide by half this constant, so the same count reads twice as large there.
        VS_Val_Conversion = Str(reg_val / 2592.405063291139 * 1 * VS_Nom(id))
    End Function

    Public Function VF_Val_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        VF_Val_Conversion = Str(reg_val / 1296.2025316455695 * VF_Nom(id))
    End Function

    Public Function CS1_Val_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        CS1_Val_Conversion = Str(reg_val / 2592.405063291139 * CS1_Nom(id))
    End Function

    Public Function CS3_threshold_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' A threshold count is worth 64 units, against 4 in CS3_Val_Conversion, so one threshold
        ' step equals 16 value steps. Both share the Board ratio and round to three decimals.
        CS3_threshold_Conversion = Math.Round((reg_val * 64) * 0.000390625 * (Board(1, id) / Board(2, id)) * ((Board(10, id) / Board(9, id)) / Board(11, id)), 3)
    End Function

    Public Function CS3_Val_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        CS3_Val_Conversion = Math.Round((reg_val * 4) * 0.000390625 * (Board(1, id) / Board(2, id)) * ((Board(10, id) / Board(9, id)) / Board(11, id)), 3)
    End Function

    Public Function Blank_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' Codes 0..7 select a fixed blanking time; any other code falls back to 0 ns, like code 0.
        Select Case reg_val
            Case 0
                Return "0 ns" '0 (OFF)
            Case 1
                Return "40 ns" ' 40 nsec
            Case 2
                Return "80 ns" ' 80 nsec
            Case 3
                Return "120 ns" ' 120 nsec
            Case 4
                Return "200 ns" ' 200 nsec
            Case 5
                Return "400 ns" ' 400 nsec
            Case 6
                Return "600 ns" ' 600 nsec
            Case 7
                Return "800 ns" ' 800 nsec
            Case Else
                Return "0 ns" ' 0(OFF)
        End Select
    End Function

    Public Function CS1C_Val_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' Same scaling as CS1_Val_Conversion, but against CS1C_Nom(id).
        CS1C_Val_Conversion = Str(reg_val / 2592.405063291139 * CS1C_Nom(id))
    End Function

    Public Function ACSNS_Thresh_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        Dim Voltage_Val, Overshoot_Val As Single
        ' 9.875% of ACSNS_Nom(id) per step.
        Voltage_Val = 0.09875 * reg_val * (ACSNS_Nom(id))
        Overshoot_Val = (Voltage_Val * (100)) / ACSNS_Nom(id)
        ACSNS_Thresh_Conversion = Str(Math.Round(Overshoot_Val, 1)) & "%.." & Str(Math.Round(Voltage_Val, 2)) & " V"
    End Function

    Public Function ACSNS_Val_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ACSNS_Val_Conversion = Str(reg_val / 1296.2025316455695 * 1 * ACSNS_Nom(id))
    End Function

    Public Function RTD_Val_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' 4096 counts span 0..1600, so 2048 gives 800. The result is returned as text by implicit
        ' conversion.
        RTD_Val_Conversion = reg_val * 1.6 * 1000 / 4096
    End Function

    Public Function RTD_Thresh_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String
        ' 3.125 mV per step, so 256 would be 800 mV.
        RTD_Thresh_Conversion = Str((reg_val * 800) / 256) & " mV"
    End Function

    Public Function RTDW_Thresh_Conversion(ByVal thresh As Integer, ByVal reg_val As Integer, ByVal id As Integer) As String
        ' Threshold voltage plus a window of 3.125 mV per (reg_val+1); thresh 64 and reg_val 3
        ' give 200 + 12.5 = 212.5 mV.
        RTDW_Thresh_Conversion = Str(((thresh * 800) / 256) + (3.125 * (reg_val + 1))) & " mV"
    End Function

    ''' <summary>
    ''' Two-way conversion chosen by type. ME splits Value into a 16-bit mantissa and a signed 8-bit
    ''' exponent, and V rebuilds Value from them. Every result goes out through ByRef parameters,
    ''' and in V mode Exp is overwritten with its signed form.
    ''' </summary>
    Public Sub Mant_Exp(ByVal type As String, ByRef Value As Double, ByRef MantL As Integer, ByRef MantH As Integer, ByRef Exp As Integer)
        Dim Man As Integer
        Select Case type
            Case "ME"
                If Value <> 0 Then
                    ' Picks the exponent that brings Value near 2^15, rounded to a whole number
                    ' when stored in the Integer. For Value 1, log2(1/32768) = -15, the mantissa
                    ' is 32768, the exponent byte becomes 241, MantL is 0 and MantH is 128. Value
                    ' must be positive; zero is handled in the Else branch.
                    Exp = Math.Log(Value / 2 ^ (15)) / Math.Log(2)
                    Man = Value * (2 ^ (-Exp))
                    Exp = Compliment("R", Exp, 8)
                    MantL = (Man And &HFF)
                    MantH = (Man And &HFF00) / 256
                Else
                    Exp = 0
                    MantL = 0
                    MantH = 0
                End If
            Case "V"
                ' Reverse of ME: 128·256 + 0 = 32768, and exponent byte 241 read as -15 gives
                ' 32768·2^-15 = 1.
                Man = (MantH * 256) + MantL
                Exp = Compliment("G", Exp, 8)
                Value = Man * (2 ^ Exp)
        End Select
    End Sub

    ''' <summary>
    ''' G reads num as a signed field of the given width, so 253 over 8 bits becomes -3. Any other
    ''' type goes the other way, so -3 becomes 253.
    ''' </summary>
    Public Function Compliment(ByVal type As String, ByVal num As Single, ByVal bits As Integer) As Single
        Select Case type
            Case "G"
                If num >= 2 ^ (bits - 1) Then
                    Compliment = num - (2 ^ bits)
                Else
                    Compliment = num
                End If
            Case Else
                If num < 0 Then
                    Compliment = num + (2 ^ bits)
                Else
                    Compliment = num
                End If
        End Select
        If num = 0 Then Compliment = 0
    End Function

    Public Function Reg_2_LFGain(ByVal reg As Integer, ByVal id As Integer) As Single
        Dim n As Integer
        Dim LF_Gain As Single
        Dim test_SF As Boolean = False
        ' A switching frequency of 6250 is swapped for 48.828125 during the calculation and
        ' restored before returning, so the shared SwitchFreq_Val entry differs in between.
        If SwitchFreq_Val(id) = 6250 Then
            SwitchFreq_Val(id) = 48.828125
            test_SF = True
        End If
        ' Register 0 is treated as 1 so the logarithm stays finite.
        If reg = 0 Then
            reg = 1
        End If
        If (SwitchFreq_Val(id) * 1000) < 97700 Then
            n = 1
        ElseIf (SwitchFreq_Val(id) * 1000) < 195300 Then
            n = 2
        ElseIf (SwitchFreq_Val(id) * 1000) < 390600 Then
            n = 4
        Else
            n = 8
        End If
        ' For 150 (150000 after ×1000, band n 2) and reg 1: 150000/(202.24·2·2π) ≈ 59.02, about
        ' 35.42 dB. Each doubling of reg adds about 6.02 dB.
        LF_Gain = (20 * Math.Log10(reg * SwitchFreq_Val(id) * 1000 / (202.24 * n * 2 * Math.PI)))
        If test_SF = True Then SwitchFreq_Val(id) = 6250
        Reg_2_LFGain = LF_Gain
    End Function

    'Converts Modulation value to current value
    Public Function Reg_2_ModH(ByVal reg As Integer) As Single
        ' Codes 0..7 map to fixed values; other codes leave the default 0.
        Select Case reg
            Case 0
                Reg_2_ModH = 12.5
            Case 1
                Reg_2_ModH = 25
            Case 2
                Reg_2_ModH = 31.25
            Case 3
                Reg_2_ModH = 37.5
            Case 4
                Reg_2_ModH = 43.75
            Case 5
                Reg_2_ModH = 46.88
            Case 6
                Reg_2_ModH = 48.44
            Case 7
                Reg_2_ModH = 50
        End Select
    End Function

    Public Function Reg_2_ModL(ByVal reg As Integer) As Single
        ' Only codes 0..3 are defined; other codes return 0.
        Select Case reg
            Case 0
                Reg_2_ModL = 50
            Case 1
                Reg_2_ModL = 48.44
            Case 2
                Reg_2_ModL = 46.88
            Case 3
                Reg_2_ModL = 43.75
        End Select
    End Function

    Public Function Reg_2_HFGain(ByVal reg As Integer, ByVal id As Integer, ByVal ZeroFreq As Single, ByVal PoleFreq As Single) As Single
        Dim TempH, Au, Bu As Single
        Dim n As Integer
        Dim test_SF As Boolean = False
        ' Same temporary 6250 substitution and restore as Reg_2_LFGain.
        If SwitchFreq_Val(id) = 6250 Then
            SwitchFreq_Val(id) = 48.828125
            test_SF = True
        End If
        If reg = 0 Then
            reg = 1
        End If
        If (SwitchFreq_Val(id) * 1000) < 97700 Then
            n = 1
        ElseIf (SwitchFreq_Val(id) * 1000) < 195300 Then
            n = 2
        ElseIf (SwitchFreq_Val(id) * 1000) < 390600 Then
            n = 4
        Else
            n = 8
        End If
        ' Zero and pole become register-style values using the same exponent as ZF_2_R, but
        ' against SwitchFreq_Val(id)·1000 instead of Filter_Freq(id).
        Bu = Math.Exp(-2 * Math.PI * ZeroFreq / (SwitchFreq_Val(id) * 1000))
        Au = Math.Exp(-2 * Math.PI * PoleFreq / (SwitchFreq_Val(id) * 1000))
        ' The gain is reg/7.68 times a ratio of two terms built from Au and Bu. Equal zero and
        ' pole frequencies make that ratio 1, so reg 768 gives 20·log10(100) = 40 dB.
        TempH = (20 * Math.Log10(((1) * reg / 7.68) * ((Math.Cos(0.6283 - Au) ^ 2 + 0.00012020000000000001) ^ 0.5) / ((Math.Cos(0.6283 - Bu) ^ 2 + 0.00012020000000000001) ^ 0.5)))
        If test_SF = True Then SwitchFreq_Val(id) = 6250
        Reg_2_HFGain = TempH
    End Function

End Module
