''' <summary>
''' Get_Val and Set_Val: the bridge between the windows' global variables and the chip registers.
''' Get_Val reads the register field(s) behind a name with I2C() and leaves the value in the
''' global the caller reads next. Set_Val takes the value the caller stored in that global just
''' before and writes it; command names send their command. Both return the combined result of
''' their I2C() calls, so they give False while Scan is True or when a transfer fails.
'''
''' Register encodings (registers from the command list):
''' - PWM edges: 12-bit codes in 5 ns steps; MSB byte in its own register, the low nibble in the
'''   shared LSB register (rising edge bits 3:0, falling edge bits 7:4); µs = code * 0.005.
''' - Modulation (&amp;HFE50-52) and volt-second balance (&amp;HFE55-57): one register per output
'''   pair, edge e = 0..3 (first output rise, fall, second output rise, fall): enable in bit e,
'''   sign (negative) in bit e + 4.
''' - GO (&amp;HFE61): bit 0 PWM edges/modulation, bit 1 switching frequency, bit 2 volt-second
'''   balance, bit 3 everything else; Go and Go All set bits 3:0.
''' - &amp;HFE3C: bit 7 pulse skipping, bits 6:4 ModH code, bits 1:0 ModL code.
''' - &amp;HFE12 sync: bit 0 Debounce, 1 Phase, 2 Polarity, 3 SYNI_FLGI, 4 SYNI, 5 SYNO_OUTC,
'''   6 SYNO_OUTD.
''' - Status registers (Flags 0..6) fill Flags(n, j) with j = 7 - bit, matching the labels in
'''   frm_IndFlags (l0 = MSB); flag registers 1..3 (Flags 7..9) use j = bit (l0 = Chip Password).
''' - First flag ID (&amp;HFEA6): bits 3:0 current (FF(1)), bits 7:4 previous (FF(0)).
''' - VOUT bars (linear16, 2^-10 V): bar 0 VOUT_COMMAND, 3 VOUT_MARGIN_HIGH, 4 VOUT_MARGIN_LOW,
'''   5 VOUT_OV_FAULT_LIMIT, 6 POWER_GOOD_ON, 7 POWER_GOOD_OFF, 9 VOUT_UV_FAULT_LIMIT,
'''   11 VOUT_MAX, 13 VOUT_CAL_OFFSET.
''' - Names with no global of their own (DT, DTThresh, DTUpdate, DTAvgT, Transition Rate)
'''   read their registers into Reg_Value, and Set_Val writes Reg_Value back.
''' </summary>
Module md_Get_Set

    Public Function Get_Val(ByVal name As String, ByVal id As Integer) As Boolean
        Dim ok As Boolean
        Dim v, i, r As Integer
        Dim s As Single
        Select Case name
            ' ---- Lock, protect, password ----
            Case "Write Protect", "Write Protect N"
                ok = Rd(id, &H10, 7, 0, W_Protect(id))              ' 0 writable, 128 protected
            Case "Chip Password Flag"
                ok = Rd(id, &HFEA0, 0, 0, Chip_Password(1, id))     ' 1 = password accepted

            ' ---- PWM window ----
            Case "SwitchFreq"
                ok = Rd(id, &H33, 15, 0, v)
                If ok Then
                    SwitchFreq_Reg(id) = Search_Freq(v, id)
                    SwitchFreq_Val(id) = Freq_kHz(id, v)
                    AuxFreq_Val(id) = SwitchFreq_Val(id)
                    Filter_Freq(id) = SwitchFreq_Val(id) * 1000     ' the filter runs at fsw (Hz)
                End If
            Case "Full Bridge"
                ok = Rd(id, &HFE13, 0, 0, v)
                If ok Then Full_Bridge(id) = (v <> 0) : Board_Conf(2, id) = (v <> 0) ' Board_Conf for Mod_Threshold_Conversion
            Case "Modulation", "VS Enable"
                For r = 0 To 2
                    ok = Rd(id, IIf(name = "Modulation", &HFE50, &HFE55) + r, 7, 0, v)
                    If Not ok Then Exit For
                    For i = 0 To 3
                        If name = "Modulation" Then
                            ModE(4 * r + i, id) = Bit(v, i) = 1 : ModS(4 * r + i, id) = Bit(v, i + 4) = 1
                        Else
                            VSBE(4 * r + i, id) = Bit(v, i) : VSBS(4 * r + i, id) = Bit(v, i + 4)
                        End If
                    Next
                Next
            Case "ModH"
                ok = Rd(id, &HFE3C, 6, 4, v)
                If ok Then ModH(1, id) = v : ModH(2, id) = Reg_2_ModH(v) ' code for the PWM forms, % for Cal_Limits
            Case "ModL"
                ok = Rd(id, &HFE3C, 1, 0, v)
                If ok Then ModL(1, id) = v : ModL(2, id) = Reg_2_ModL(v)
            Case "OUTA_R", "OUTA_F", "OUTB_R", "OUTB_F", "OUTC_R", "OUTC_F", "OUTD_R", "OUTD_F", "SR1_R", "SR1_F", "SR2_R", "SR2_F"
                ok = Edge(name, id, "R")
            Case "Pulse Skip"
                ok = Rd(id, &HFE3C, 7, 7, v)
                If ok Then PulseSkip(id) = (v <> 0)
            Case "PS Threshold"
                ok = Rd(id, &HFE69, 7, 0, PS_Threshold(id))         ' item i = i * 5 ns
            Case "FB Open Loop", "PWMD", "Overflow"
                ok = Rd(id, OutReg(name), 5, 0, v)                  ' bits 0..5 = A, B, C, D, SR1, SR2
                If Not ok Then Exit Select
                For i = 0 To 5
                    If name = "FB Open Loop" Then FBOP(i, id) = Bit(v, i)
                    If name = "PWMD" Then PWMD(i, id) = Bit(v, i) = 1
                    If name = "Overflow" Then Overflow(i, id) = Bit(v, i)
                Next
            Case "VS Mod"
                ok = Rd(id, &HFE54, 0, 0, VSBM(0, id))              ' 1 = 80 ns, 0 = 160 ns
                If ok Then VSBM(1, id) = IIf(VSBM(0, id) = 1, 80, 160)
            Case "DTScale"
                ok = Rd(id, &HFE66, 1, 0, ADS(id))                  ' dead-time step (ADS + 1) * 5 ns
            Case "DT", "DTThresh", "DTUpdate", "DTAvgT", "Transition Rate"
                ok = Cache(id, "R", name)
            Case "SR Delay"
                ok = Rd(id, &HFE3A, 5, 0, SR_Delay(id))             ' item i = i * 5 ns
            Case "OUT_AB_DTAS", "OUT_CD_DTAS", "SR_12_DTAS"
                ok = Rd(id, DtasReg(name), 7, 0, v)                 ' slot k = bit k
                If Not ok Then Exit Select
                For i = 0 To 7
                    If name = "OUT_AB_DTAS" Then OUT_AB_DTAS(i, id) = Bit(v, i)
                    If name = "OUT_CD_DTAS" Then OUT_CD_DTAS(i, id) = Bit(v, i)
                    If name = "SR_12_DTAS" Then SR_12_DTAS(i, id) = Bit(v, i)
                Next
            Case "Duty Cycle Reading"
                ok = Rd(id, &HFE58, 4, 0, v)                        ' one-hot 1, 2, 4, 8, 16
                If ok Then Duty_cycle_reading(id) = v

            ' ---- Limits read by Cal_Limits ----
            Case "OVP"
                ok = Rd(id, &H40, 15, 0, v)                         ' VOUT_OV_FAULT_LIMIT as Cal_Limits' code
                If ok And OVP_Nom(id) <> 0 Then OVP(id) = CInt((v * 2 ^ -10 / OVP_Nom(id) - 0.75) / 0.01171875)
            Case "CS3 OCP Limit"
                ok = Rd(id, &HFE6A, 7, 0, CS3_OCP(id))
            Case "bar_3_CS2"
                ok = Lin11(id, &H46, s)                             ' IOUT_OC_FAULT_LIMIT (A) as a CS2OCP code
                If ok And Board(3, id) <> 0 Then CS2_OCP(id) = CInt(s * 256 * Board(3, id) / 120 - 1)
            Case "OTP Thresh"
                ok = Rd(id, &H4F, 15, 0, OTP_Thresh(id))            ' raw OT_FAULT_LIMIT

            ' ---- VOUT window ----
            Case "bar", "bar_3", "bar_4", "bar_5", "bar_6", "bar_7", "bar_9", "bar_11", "bar_13"
                i = BarIndex(name)
                ok = Rd(id, BarReg(i), 15, 0, v)
                If ok Then BAR_VOUT(i, id) = v * 2 ^ -10
                If ok And i = 9 And VS_Nom(id) <> 0 Then UVP(id) = CInt(BAR_VOUT(9, id) / (0.01234375 * VS_Nom(id)))
            Case "VOUT_TRIM"
                ok = Rd(id, &H22, 15, 0, v)
                If ok Then VOUT_TRIM(id) = Compliment("G", v, 16) * 2 ^ -10

            ' ---- CTRL / PSON window ----
            Case "CONTROL Pol"
                ok = Rd(id, &H2, 1, 1, Cont_Pol(id))
            Case "HW Stop"
                ok = Rd(id, &H2, 0, 0, HW_Stop(id))
            Case "HW/SW Type"
                ok = Rd(id, &H2, 4, 2, HW_SW_Type(id))
            Case "SW On/Off"
                ok = Rd(id, &H1, 7, 7, SW_On_Off(id))
            Case "SW Stop"
                ok = Rd(id, &H1, 6, 6, SW_Stop(id))
            Case "Margin Control"
                ok = Rd(id, &H1, 5, 4, Margin_Cont(id))
            Case "VOUT COMMAND"
                ok = Rd(id, &H21, 15, 0, VOUT(id))
            Case "VOUT Margin High"
                ok = Rd(id, &H25, 15, 0, Margin_High(id))
            Case "VOUT Margin Low"
                ok = Rd(id, &H26, 15, 0, Margin_Low(id))
            Case "Reset Delay"
                ok = Rd(id, &HFE07, 2, 0, Reset_Delay(id))

            ' ---- PGOOD window: bit n of the mask / debounce register = index n ----
            Case "S_VFUV", "S_CS1OCP", "S_CS2OCP", "S_OVP", "S_UVP", "S_OTP", "S_OTW", "S_RCP"
                i = PgBit(name)
                ok = Rd(id, &HFE0D, i, i, Enable_S(i, id))
            Case "Debounce VFUV", "Debounce CS1OCP", "Debounce CS2OCP", "Debounce OVP", "Debounce UVP", "Debounce OTP", "Debounce OTW", "Debounce RCP"
                i = PgBit(name)
                ok = Rd(id, &HFE0E, i, i, Debounce_S(i, id))

            ' ---- Sync window ----
            Case "Debounce"
                ok = Rd(id, &HFE12, 0, 0, Debounce(id))
            Case "Phase"
                ok = Rd(id, &HFE12, 1, 1, Phase(id))
            Case "Polarity"
                ok = Rd(id, &HFE12, 2, 2, Polarity(id))
            Case "SYNI_FLGI"
                ok = Rd(id, &HFE12, 3, 3, SYNI_FLGI(id))
            Case "SYNI"
                ok = Rd(id, &HFE12, 4, 4, SYNI(id))
            Case "SYNO_OUTC"
                ok = Rd(id, &HFE12, 5, 5, SYNO_OUTC(id))
            Case "SYNO_OUTD"
                ok = Rd(id, &HFE12, 6, 6, SYNO_OUTD(id))
            Case "SIDel"
                ok = Rd(id, &HFE11, 7, 0, SIDel(id))                ' 0.04 µs per step

            ' ---- Monitoring ----
            Case "Flags"                                            ' &H78 STATUS_BYTE .. &H7E STATUS_CML
                For r = 0 To 6
                    If r = 1 Then ok = Rd(id, &H79, 15, 8, v) Else ok = Rd(id, &H78 + r, 7, 0, v)
                    If Not ok Then Exit For
                    For i = 0 To 7
                        Flags(r, i, id) = Bit(v, 7 - i)
                    Next
                Next
            Case "R_Flags", "L_Flags"                               ' flag registers 1..3 / latched
                For r = 0 To 2
                    ok = Rd(id, IIf(name = "R_Flags", &HFEA0, &HFEA3) + r, 7, 0, v)
                    If Not ok Then Exit For
                    For i = 0 To 7
                        Flags(7 + r, i, id) = Bit(v, i)
                    Next
                Next
            Case "First Flag"
                ok = Rd(id, &HFEA6, 7, 0, v)
                If ok Then FF(0, id) = v >> 4 : FF(1, id) = v And 15
            Case "Readings"
                ok = Lin11(id, &H88, Read_Val(0, id)) AndAlso Lin11(id, &H89, Read_Val(1, id)) _
                    AndAlso Rd(id, &HFEA9, 15, 0, v) AndAlso Rd(id, &H8B, 15, 0, r) _
                    AndAlso Lin11(id, &H8C, Read_Val(5, id)) AndAlso Lin11(id, &H8D, Read_Val(7, id)) _
                    AndAlso Lin11(id, &H94, Read_Val(8, id)) AndAlso Lin11(id, &H95, Read_Val(9, id))
                If ok Then
                    Read_Val(2, id) = Val(CS3_Val_Conversion(v, id))
                    Read_Val(4, id) = r * 2 ^ -10                   ' VOUT is linear16
                    Read_Val(3, id) = Read_Val(0, id) * Read_Val(1, id)
                    Read_Val(6, id) = Read_Val(4, id) * Read_Val(5, id)
                End If
            Case "IPV"
                ok = Rd(id, &HFEAC, 15, 0, v)
                If ok Then IPV_Val(id) = Val(VF_Val_Conversion(v, id))
            Case "VS Val"
                ok = Rd(id, &HFEAA, 15, 0, v)
                If ok Then VS_Val(id) = Val(VS_Val_Conversion(v, id))
            Case "CS1 Val"
                ok = Rd(id, &HFEA7, 15, 0, v)
                If ok Then CS1_Val(id) = Val(CS1_Val_Conversion(v, id))
            Case "CS2 Val"
                ok = Lin11(id, &H8C, CS2_Val(id))                   ' READ_IOUT, amps
            Case "CS2 Sensing"
                ok = Rd(id, &HFE17, 7, 7, CS2_Sense(id))            ' 1 = high side
            Case "Update Rate"
                ok = Rd(id, &HFE65, 1, 0, UpdateRate(id))
        End Select
        Return ok
    End Function

    Public Function Set_Val(ByVal name As String, ByVal id As Integer) As Boolean
        Dim ok As Boolean
        Dim v, i, r As Integer
        Select Case name
            ' ---- Lock, protect, password ----
            Case "Write Protect"
                ok = Wr(id, &H10, 7, 0, W_Protect(id))
            Case "Write Protect N"                                  ' protect: everything but &H10
                ok = Wr(id, &H10, 7, 0, &H80)
                If ok Then W_Protect(id) = &H80
            Case "Write Protect U"
                ok = Wr(id, &H10, 7, 0, 0)
                If ok Then W_Protect(id) = 0
            Case "Chip Password", "Chip Password Lock", "Change Password"
                ' A wrong value locks again. frm_Reset sends "Change Password" for its own device:
                ' old password first, then the new one.
                ok = Wr(id, &HD7, 15, 0, Chip_Password(0, id))
            Case "Unlock", "Lock"                                   ' TRIM_PASSWORD: &HFF unlocks
                ok = Wr(id, &HD6, 7, 0, IIf(name = "Unlock", &HFF, 0))
            Case "Unlock EEPROM", "Lock EEPROM"                     ' EEPROM_PASSWORD: &HFF unlocks
                ok = Wr(id, &HD5, 7, 0, IIf(name = "Unlock EEPROM", &HFF, 0))
            Case "Update EEPROM"                                    ' STORE_USER_ALL (send byte)
                ok = Wr(id, &H15, 7, 0, 0)
            Case "Go", "Go All"
                ok = Wr(id, &HFE61, 7, 0, &HF)
            Case "Go PWM"
                ok = Wr(id, &HFE61, 7, 0, 1)
            Case "Go Frequency"
                ok = Wr(id, &HFE61, 7, 0, 2)
            Case "Go VS"
                ok = Wr(id, &HFE61, 7, 0, 4)
            Case "Reset Soft"
                ok = Wr(id, &HFE06, 7, 0, 1)

            ' ---- PWM window ----
            Case "SwitchFreq"
                If SwitchFreq_Reg(id) < 0 Then Return False
                v = Freq_Look(0, SwitchFreq_Reg(id))
                ok = Wr(id, &H33, 15, 0, v)
                If ok Then SwitchFreq_Val(id) = Freq_kHz(id, v)
            Case "Full Bridge"
                ok = Wr(id, &HFE13, 0, 0, B(Full_Bridge(id)))
            Case "Modulation", "VS Enable"
                ok = True
                For r = 0 To 2
                    v = 0
                    For i = 0 To 3
                        If name = "Modulation" Then
                            v = v Or B(ModE(4 * r + i, id)) << i Or B(ModS(4 * r + i, id)) << (i + 4)
                        Else
                            v = v Or B(VSBE(4 * r + i, id)) << i Or B(VSBS(4 * r + i, id)) << (i + 4)
                        End If
                    Next
                    ok = ok AndAlso Wr(id, IIf(name = "Modulation", &HFE50, &HFE55) + r, 7, 0, v)
                Next
            Case "ModH"
                ok = Wr(id, &HFE3C, 6, 4, ModH(1, id))
            Case "OUTA_R", "OUTA_F", "OUTB_R", "OUTB_F", "OUTC_R", "OUTC_F", "OUTD_R", "OUTD_F", "SR1_R", "SR1_F", "SR2_R", "SR2_F"
                ok = Edge(name, id, "W")
            Case "Pulse Skip"
                ok = Wr(id, &HFE3C, 7, 7, B(PulseSkip(id)))
            Case "PS Threshold"
                ok = Wr(id, &HFE69, 7, 0, PS_Threshold(id))
            Case "FB Open Loop", "PWMD", "Overflow"
                v = 0
                For i = 0 To 5
                    If name = "FB Open Loop" Then v = v Or B(FBOP(i, id)) << i
                    If name = "PWMD" Then v = v Or B(PWMD(i, id)) << i
                    If name = "Overflow" Then v = v Or B(Overflow(i, id)) << i
                Next
                ok = Wr(id, OutReg(name), 5, 0, v)
            Case "VS Mod"
                ok = Wr(id, &HFE54, 0, 0, B(VSBM(0, id)))
            Case "DTScale"
                ok = Wr(id, &HFE66, 1, 0, ADS(id))
            Case "DT", "DTThresh", "DTUpdate", "DTAvgT"
                ok = Cache(id, "W", name)
            Case "SR Delay"
                ok = Wr(id, &HFE3A, 5, 0, SR_Delay(id))
            Case "OUT_AB_DTAS", "OUT_CD_DTAS", "SR_12_DTAS"
                v = 0
                For i = 0 To 7
                    If name = "OUT_AB_DTAS" Then v = v Or B(OUT_AB_DTAS(i, id)) << i
                    If name = "OUT_CD_DTAS" Then v = v Or B(OUT_CD_DTAS(i, id)) << i
                    If name = "SR_12_DTAS" Then v = v Or B(SR_12_DTAS(i, id)) << i
                Next
                ok = Wr(id, DtasReg(name), 7, 0, v)
            Case "Duty Cycle Reading"
                ok = Wr(id, &HFE58, 4, 0, CInt(Duty_cycle_reading(id)))

            ' ---- VOUT window ----
            Case "bar", "bar_3", "bar_4", "bar_5", "bar_6", "bar_7", "bar_9", "bar_11", "bar_13"
                i = BarIndex(name)
                ok = Wr(id, BarReg(i), 15, 0, CLng(BAR_VOUT(i, id) * 1024))
            Case "VOUT_TRIM"
                ok = Wr(id, &H22, 15, 0, CLng(VOUT_TRIM(id) * 1024))    ' two's complement

            ' ---- CTRL / PSON window ----
            Case "CONTROL Pol"
                ok = Wr(id, &H2, 1, 1, B(Cont_Pol(id)))
            Case "HW Stop"
                ok = Wr(id, &H2, 0, 0, B(HW_Stop(id)))
            Case "HW/SW Type"
                ok = Wr(id, &H2, 4, 2, HW_SW_Type(id))
            Case "SW On/Off"
                ok = Wr(id, &H1, 7, 7, B(SW_On_Off(id)))
            Case "SW Stop"
                ok = Wr(id, &H1, 6, 6, B(SW_Stop(id)))
            Case "Margin Control"
                ok = Wr(id, &H1, 5, 4, Margin_Cont(id))
            Case "Reset Delay"
                ok = Wr(id, &HFE07, 2, 0, Reset_Delay(id))

            ' ---- PGOOD window ----
            Case "S_VFUV", "S_CS1OCP", "S_CS2OCP", "S_OVP", "S_UVP", "S_OTP", "S_OTW", "S_RCP"
                i = PgBit(name)
                ok = Wr(id, &HFE0D, i, i, B(Enable_S(i, id)))
            Case "Debounce VFUV", "Debounce CS1OCP", "Debounce CS2OCP", "Debounce OVP", "Debounce UVP", "Debounce OTP", "Debounce OTW", "Debounce RCP"
                i = PgBit(name)
                ok = Wr(id, &HFE0E, i, i, B(Debounce_S(i, id)))

            ' ---- Sync window ----
            Case "Debounce"
                ok = Wr(id, &HFE12, 0, 0, B(Debounce(id)))
            Case "Phase"
                ok = Wr(id, &HFE12, 1, 1, B(Phase(id)))
            Case "Polarity"
                ok = Wr(id, &HFE12, 2, 2, B(Polarity(id)))
            Case "SYNI_FLGI"
                ok = Wr(id, &HFE12, 3, 3, B(SYNI_FLGI(id)))
            Case "SYNI"
                ok = Wr(id, &HFE12, 4, 4, B(SYNI(id)))
            Case "SYNO_OUTC"
                ok = Wr(id, &HFE12, 5, 5, B(SYNO_OUTC(id)))
            Case "SYNO_OUTD"
                ok = Wr(id, &HFE12, 6, 6, B(SYNO_OUTD(id)))
            Case "SIDel"
                ok = Wr(id, &HFE11, 7, 0, SIDel(id))

            ' ---- Monitor window ----
            Case "Update Rate"
                ok = Wr(id, &HFE65, 1, 0, UpdateRate(id))
        End Select
        Return ok
    End Function

    ' Reads field [hi:lo] of a register into v.
    Private Function Rd(ByVal id As Integer, ByVal reg As Integer, ByVal hi As Integer, ByVal lo As Integer, ByRef v As Integer) As Boolean
        Return I2C(id, reg, "R", hi, lo, v)
    End Function

    ' Writes v, cut to the width of field [hi:lo], into that field (read-modify-write below a whole
    ' register). Cutting keeps True (-1) and negative values from spilling into other bits.
    Private Function Wr(ByVal id As Integer, ByVal reg As Integer, ByVal hi As Integer, ByVal lo As Integer, ByVal v As Long) As Boolean
        Dim d As Integer = CInt(v And (CLng(2 ^ (hi - lo + 1)) - 1))
        Return I2C(id, reg, "W", hi, lo, d)
    End Function

    ' Reads a linear11 register and decodes it with Men_Exp_Val.
    Private Function Lin11(ByVal id As Integer, ByVal reg As Integer, ByRef value As Single) As Boolean
        Dim raw As Integer
        Lin11 = Rd(id, reg, 15, 0, raw)
        If Lin11 Then value = Lin(raw)
    End Function

    Private Function Lin(ByVal raw As Integer) As Single
        Dim e, m As Integer
        Return Men_Exp_Val(raw, e, m)
    End Function

    ' kHz of the listed setting SwitchFreq_Reg (as the presets work it out), or of the register
    ' code itself (linear11) while the frequency list is not loaded.
    Private Function Freq_kHz(ByVal id As Integer, ByVal code As Integer) As Single
        If Freq_Look(2, SwitchFreq_Reg(id)) = 0 Then Return Lin(code)
        Return SF_Conversion(SwitchFreq_Reg(id), id)
    End Function

    ' Boolean-like values (True/-1, CheckState 0/1/2, 1/0) become 1 or 0.
    Private Function B(ByVal x As Double) As Integer
        Return IIf(x <> 0, 1, 0)
    End Function

    Private Function Bit(ByVal v As Integer, ByVal n As Integer) As Integer
        Return (v >> n) And 1
    End Function

    ' One PWM edge: 12-bit code = MSB register * 16 + the edge's nibble of the shared LSB register.
    Private Function Edge(ByVal name As String, ByVal id As Integer, ByVal rw As String) As Boolean
        Dim t(,) As Single
        Dim msb, lsb, code, nib As Integer
        Dim f As Integer = IIf(name.EndsWith("_F"), 1, 0)
        Select Case name.Substring(0, name.Length - 2)
            Case "OUTA" : t = OUTA_T : msb = &HFE3E
            Case "OUTB" : t = OUTB_T : msb = &HFE41
            Case "OUTC" : t = OUTC_T : msb = &HFE44
            Case "OUTD" : t = OUTD_T : msb = &HFE47
            Case "SR1" : t = SR1_T : msb = &HFE4A
            Case Else : t = SR2_T : msb = &HFE4D
        End Select
        lsb = msb + 2
        msb = msb + f
        If rw = "R" Then
            Edge = Rd(id, msb, 7, 0, code) AndAlso Rd(id, lsb, 4 * f + 3, 4 * f, nib)
            If Edge Then t(f, id) = (code * 16 + nib) * 0.005       ' µs
        Else
            code = Math.Min(Math.Max(CInt(t(f, id) / 0.005), 0), 4095)
            Edge = Wr(id, msb, 7, 0, code >> 4) AndAlso Wr(id, lsb, 4 * f + 3, 4 * f, code And 15)
        End If
    End Function

    ' Registers whose values have no global of their own: Get refreshes Reg_Value, Set writes it back.
    Private Function Cache(ByVal id As Integer, ByVal rw As String, ByVal name As String) As Boolean
        Dim regs() As Integer
        Dim d As Integer
        Select Case name
            Case "DT" : regs = New Integer() {&HFE5B, &HFE5C, &HFE5D, &HFE5E, &HFE5F, &HFE60}
            Case "DTThresh" : regs = New Integer() {&HFE5A}
            Case "Transition Rate" : regs = New Integer() {&H27}
            Case Else : regs = New Integer() {&HFE66}              ' DTUpdate, DTAvgT
        End Select
        Cache = True
        For Each address As Integer In regs
            Dim idx As Integer = CInt(Ext_Add_Conv(address, "4G"))
            d = Reg_Value(idx, id)
            Cache = Cache AndAlso I2C(id, address, rw, 8 * CInt(Reg(idx, 2)) - 1, 0, d)
        Next
    End Function

    Private Function OutReg(ByVal name As String) As Integer
        Select Case name
            Case "FB Open Loop" : Return &HFE67
            Case "PWMD" : Return &HFE53
            Case Else : Return &HFE3B                               ' Overflow: 180° phase shift
        End Select
    End Function

    Private Function DtasReg(ByVal name As String) As Integer
        Select Case name
            Case "OUT_AB_DTAS" : Return &HFE6D
            Case "OUT_CD_DTAS" : Return &HFE6E
            Case Else : Return &HFE6F
        End Select
    End Function

    Private Function BarIndex(ByVal name As String) As Integer
        Return IIf(name = "bar", 0, CInt(Val(Mid(name, 5))))
    End Function

    Private Function BarReg(ByVal i As Integer) As Integer
        Select Case i
            Case 0 : Return &H21
            Case 3 : Return &H25
            Case 4 : Return &H26
            Case 5 : Return &H40
            Case 6 : Return &H5E
            Case 7 : Return &H5F
            Case 9 : Return &H44
            Case 11 : Return &H24
            Case Else : Return &H23
        End Select
    End Function

    ' PGOOD index 7..0 = VFUV, CS1OCP, CS2OCP, OVP, UVP, OTP, OTW, RCP (frm_PGOOD).
    Private Function PgBit(ByVal name As String) As Integer
        Dim key As String = name.Substring(name.IndexOfAny(New Char() {"_"c, " "c}) + 1)
        Return 7 - Array.IndexOf(New String() {"VFUV", "CS1OCP", "CS2OCP", "OVP", "UVP", "OTP", "OTW", "RCP"}, key)
    End Function

End Module
