Imports System.Math
Imports Microsoft.VisualBasic
Partial Module md_Conversion

    Sub Cal_Nom(ByVal id As Integer)

        ' Board-derived values are used only when this device's W_Protect is 0 and its
        ' Chip_Password(1) is 1; otherwise fixed defaults apply.
        If W_Protect(id) = 0 And Chip_Password(1, id) = 1 Then


            Output_Voltage(1, id) = (Board(5, id) + Board(6, id)) / Board(6, id)
            Output_Voltage(2, id) = 1.58 * Output_Voltage(1, id)



            Output_Current(1, id) = Board(4, id)
            Output_Current(2, id) = 120 / Board(3, id)

            Output_Power(1, id) = Output_Voltage(1, id) * Output_Current(1, id)
            Output_Power(2, id) = Output_Voltage(2, id) * Output_Current(2, id)

            Input_Voltage(1, id) = (Board(29, id) + Board(30, id)) / Board(30, id) * (Board(1, id) / Board(2, id))
            Input_Voltage(2, id) = 1.58 * Input_Voltage(1, id)

            Input_Current(1, id) = Board(10, id) / (Board(9, id) * Board(11, id))
            Input_Current(2, id) = 1.4 * Input_Current(1, id)

            CS3(1, id) = Input_Current(1, id) * (Board(1, id) / Board(2, id))
            CS3(2, id) = 1.58 * CS3(1, id)

            Get_Val("SwitchFreq", id)
            Frequency(1, id) = SwitchFreq_Val(id)

        Else

            Output_Voltage(1, id) = 48
            Output_Voltage(2, id) = 1.58 * Output_Voltage(1, id)

            'Changed nominals to halt racing, 12/13/10
            Output_Current(1, id) = 70
            Output_Current(2, id) = 100

            Input_Voltage(1, id) = 50
            Input_Voltage(2, id) = 1.58 * Input_Voltage(1, id)
            'Changed nominals to halt racing, 12/13/10
            Input_Current(1, id) = 25
            Input_Current(2, id) = 1.4 * Input_Current(1, id)

            CS3(1, id) = 25
            CS3(2, id) = 1.58 * CS3(1, id)

            Frequency(1, id) = 600
        End If

        ' Applies to both branches, e.g. 600 gives a maximum of 720.
        Frequency(2, id) = 1.2 * Frequency(1, id)

        Temperature(1, id) = 100
        Temperature(2, id) = 160

        Duty_Cycle(1, id) = 50
        Duty_Cycle(2, id) = 100

        ' Power is computed after the branch, so it uses whichever voltages and currents were set.
        Input_Power(1, id) = (Input_Voltage(1, id) * Input_Current(1, id))
        Input_Power(2, id) = (Input_Voltage(2, id) * Input_Current(2, id))

        Output_Power(1, id) = (Output_Voltage(1, id) * Output_Current(1, id))
        Output_Power(2, id) = (Output_Voltage(2, id) * Output_Current(2, id))

        ' Scales of the conversion routines: the sensed values are read against the nominal
        ' output voltage (VS, OVP, OPV_Nom(0)), input voltage (VF, ACSNS), input current (CS1,
        ' IPI_Nom) and input current reflected to the secondary (CS1C, as CS3).
        VS_Nom(id) = Output_Voltage(1, id) : OVP_Nom(id) = Output_Voltage(1, id) : OPV_Nom(0, id) = Output_Voltage(1, id)
        VF_Nom(id) = Input_Voltage(1, id) : ACSNS_Nom(id) = Input_Voltage(1, id)
        CS1_Nom(id) = Input_Current(1, id) : IPI_Nom(0, id) = Input_Current(1, id) : CS1C_Nom(id) = CS3(1, id)
        ' The VOUT window clamps its set points to the top of the VS range.
        VOUT_Max(id) = Output_Voltage(2, id)
        ' Gauge nominals in Read_Val order: VIN, IIN, CS3, PIN, VOUT, IOUT, POUT, temperature,
        ' duty cycle, switching frequency.
        Dim nominal() As Single = {Input_Voltage(1, id), Input_Current(1, id), CS3(1, id), Input_Power(1, id), Output_Voltage(1, id), _
                                   Output_Current(1, id), Output_Power(1, id), Temperature(1, id), Duty_Cycle(1, id), Frequency(1, id)}
        For n As Integer = 0 To 9
            Read_Nom(n, 0, id) = nominal(n)
        Next
    End Sub

    Sub Cal_Limits(ByVal id As Integer)
        Get_Val("bar_9", id)
        OPV_Nom(2, id) = 0.01234375 * UVP(id) * VS_Nom(id)
        Get_Val("OVP", id)
        ' Example: OVP = 32 gives 0.375 + 0.75 = 1.125 times OVP_Nom.
        OPV_Nom(1, id) = ((0.01171875 * OVP(id)) + 0.75) * OVP_Nom(id)
        Get_Val("CS3 OCP Limit", id)
        CS3_Nom(1, id) = CS3_Val_Conversion(CS3_OCP(id), id) * 16

        Get_Val("bar_3_CS2", id)
        ' With CS2_OCP at 255 this gives 120 / Board(3), the same as the maximum output current.
        CS2_Nom(1, id) = ((1 + CS2_OCP(id)) / 256 * 0.12 * 1000 / (1 * Board(3, id)))
        Get_Val("ModH", id)
        ' Duty-cycle limits sit either side of 50: ModH raises the upper limit and ModL lowers the
        ' lower one.
        DC_Nom(1, id) = 50 + ModH(2, id)
        Get_Val("ModL", id)
        DC_Nom(2, id) = 50 - ModL(2, id)
        Get_Val("OTP Thresh", id)
        Temp_Nom(1, id) = Temp_Conversion(OTP_Thresh(id) * 0.003 * 256 / 1.58)
    End Sub

    ''' <summary>
    ''' Smaller values get more digits; negative inputs also return 3.
    ''' </summary>
    Private Function Digit(ByVal exp As Double) As Integer
        If exp < 0.01 Then
            Return 3
        ElseIf exp < 0.1 Then
            Return 2
        ElseIf exp < 1 Then
            Return 1
        Else
            Return 0
        End If
    End Function


End Module
