''' <summary>
''' Implements a live status window for one connected power device; its form name serves as the key
''' for the per-device data that the shared helpers Get_Val, Flags, Read_Val, Read_Nom and FF read
''' and fill. Load picks the layout by Dev_Type and writes the bit captions into the Flash flag
''' panels. Activation starts Timer1 and deactivation stops it, so only the window in front keeps
''' polling. Each tick fetches flags and readings, then redraws the ten gauges and ten 8-bit flag
''' panels. The Apply button reads a separate previous/current first-flag pair on demand.
''' </summary>
Public Class frm_IndFlags
    Dim i As Single
    ''' <summary>
    ''' Flag_Type selects which flag set each timer tick fetches first: 0 asks Get_Val for "R_Flags"
    ''' and 1 for "L_Flags". The radio button and the LF button are what change it.
    ''' </summary>
    Dim k As Integer, id As Integer, Flag_Type As Integer
    ''' <summary>
    ''' temp2 and chk are shared by the hover handlers of both btn_LF and btn_Apply: temp2 holds the
    ''' image to restore on MouseLeave, and chk records whether the button was nudged by one pixel.
    ''' </summary>
    Dim temp1 As Image, temp2 As Image, chk As Boolean

    Private Sub frm_IndFlags_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activation fetches fresh limits, nominals and mode values each time this window comes to
        ' the front, because the helpers key all their data on Me.Name.
        Label_Refresh(Me.Text)
        Selected_ID = Me.Name
        Cal_Limits(Me.Name)
        Cal_Nom(Me.Name)
        Get_Val("SwitchFreq", Me.Name)
        Get_Val("Full Bridge", Me.Name)
        ' Polling runs only while this window is active, and Deactivate turns it off again.
        Timer1.Enabled = True
        ' Focus goes to Panel2 so that no button or text box keeps focus. btn_Close_MouseLeave
        ' does the same.
        Panel2.Focus()
    End Sub

    Private Sub frm_IndFlags_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Timer1.Enabled = False
    End Sub

    Private Sub frm_IndFlags_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Flag_Type = 0
        lbl_CFF.Visible = False
        lbl_PFF.Visible = False
        ' On an ADP1051 all ten gauges load. On other devices gauges 6 and 7 (output current and
        ' power) are hidden, and the other eight are repacked at 116-pixel steps from x=22, ending
        ' at 22+7*116=834. Their caption boxes move to the same x values at y=210.
        If Dev_Type = "ADP1051" Then
            swf_Ind1.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind2.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind3.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind4.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind5.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind6.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind7.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind8.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind9.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind10.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
        Else
            swf_Ind1.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind2.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind3.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind4.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind5.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind8.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind9.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind10.Movie = Application.StartupPath & "\Restricted\SWF\Aqua.swf"
            swf_Ind6.Visible = False
            swf_Ind7.Visible = False
            TextBox4.Visible = False        'Out Cur
            TextBox10.Visible = False       'Out Pow
            swf_Ind1.Location = New Point(22, 5)
            swf_Ind2.Location = New Point(138, 5)
            swf_Ind3.Location = New Point(254, 5)
            swf_Ind4.Location = New Point(370, 5)
            swf_Ind5.Location = New Point(486, 5)
            swf_Ind8.Location = New Point(602, 5)
            swf_Ind9.Location = New Point(718, 5)
            swf_Ind10.Location = New Point(834, 5)
            TextBox1.Location = New Point(22, 210)
            TextBox2.Location = New Point(138, 210)
            TextBox8.Location = New Point(254, 210)
            TextBox9.Location = New Point(370, 210)
            TextBox3.Location = New Point(486, 210)
            TextBox5.Location = New Point(602, 210)
            TextBox6.Location = New Point(718, 210)
            TextBox7.Location = New Point(834, 210)
        End If
        swf_Flag1.Movie = Application.StartupPath & "\Restricted\SWF\flags.swf"
        swf_Flag2.Movie = Application.StartupPath & "\Restricted\SWF\flags.swf"
        swf_Flag3.Movie = Application.StartupPath & "\Restricted\SWF\flags.swf"
        swf_Flag5.Movie = Application.StartupPath & "\Restricted\SWF\flags.swf"
        swf_Flag6.Movie = Application.StartupPath & "\Restricted\SWF\flags.swf"
        swf_Flag7.Movie = Application.StartupPath & "\Restricted\SWF\flags.swf"
        swf_Flag8.Movie = Application.StartupPath & "\Restricted\SWF\flags.swf"
        swf_Flag9.Movie = Application.StartupPath & "\Restricted\SWF\flags.swf"
        swf_Flag10.Movie = Application.StartupPath & "\Restricted\SWF\flags.swf"
        ' Only the ADP1051 shows the fourth flag panel. On other devices that panel and its
        ' caption are hidden, and panels 5 to 10 with their captions slide left by 180 pixels to
        ' close the gap.
        If Dev_Type = "ADP1051" Then
            swf_Flag4.Movie = Application.StartupPath & "\Restricted\SWF\flags.swf"
        Else
            swf_Flag4.Visible = False
            TextBox13.Visible = False
            swf_Flag5.Location = New Point(swf_Flag5.Location.X - 180, swf_Flag5.Location.Y)
            swf_Flag6.Location = New Point(swf_Flag6.Location.X - 180, swf_Flag6.Location.Y)
            swf_Flag7.Location = New Point(swf_Flag7.Location.X - 180, swf_Flag7.Location.Y)
            swf_Flag8.Location = New Point(swf_Flag8.Location.X - 180, swf_Flag8.Location.Y)
            swf_Flag9.Location = New Point(swf_Flag9.Location.X - 180, swf_Flag9.Location.Y)
            swf_Flag10.Location = New Point(swf_Flag10.Location.X - 180, swf_Flag10.Location.Y)

            TextBox16.Location = New Point(TextBox16.Location.X - 180, TextBox16.Location.Y)
            TextBox15.Location = New Point(TextBox15.Location.X - 180, TextBox15.Location.Y)
            TextBox20.Location = New Point(TextBox20.Location.X - 180, TextBox20.Location.Y)
            TextBox19.Location = New Point(TextBox19.Location.X - 180, TextBox19.Location.Y)
            TextBox18.Location = New Point(TextBox18.Location.X - 180, TextBox18.Location.Y)
            TextBox17.Location = New Point(TextBox17.Location.X - 180, TextBox17.Location.Y)
        End If

        '------ Status Byte ------
        swf_Flag1.SetVariable("_root.l0.text", "- Reserved")
        swf_Flag1.SetVariable("_root.l1.text", "- Reserved")
        swf_Flag1.SetVariable("_root.l2.text", "- VOUT OV")
        swf_Flag1.SetVariable("_root.l3.text", "- IOUT OC")
        swf_Flag1.SetVariable("_root.l4.text", "- VIN UV")
        swf_Flag1.SetVariable("_root.l5.text", "- Temperature")
        swf_Flag1.SetVariable("_root.l6.text", "- CML")
        swf_Flag1.SetVariable("_root.l7.text", "- Reserved")

        '----- Status Word -----
        swf_Flag2.SetVariable("_root.l0.text", "- VOUT")
        swf_Flag2.SetVariable("_root.l1.text", "- IOUT/POUT")
        swf_Flag2.SetVariable("_root.l2.text", "- Input")
        swf_Flag2.SetVariable("_root.l3.text", "- Reserved")
        swf_Flag2.SetVariable("_root.l4.text", "- Reserved")
        swf_Flag2.SetVariable("_root.l5.text", "- Reserved")
        swf_Flag2.SetVariable("_root.l6.text", "- Reserved")
        swf_Flag2.SetVariable("_root.l7.text", "- Reserved")

        '------ Status Vout ------
        swf_Flag3.SetVariable("_root.l0.text", "- VOUT OV Fault")
        swf_Flag3.SetVariable("_root.l1.text", "- Reserved")
        swf_Flag3.SetVariable("_root.l2.text", "- Reserved")
        swf_Flag3.SetVariable("_root.l3.text", "- VOUT UV Fault")
        swf_Flag3.SetVariable("_root.l4.text", "- Reserved")
        swf_Flag3.SetVariable("_root.l5.text", "- Reserved")
        swf_Flag3.SetVariable("_root.l6.text", "- Reserved")
        swf_Flag3.SetVariable("_root.l7.text", "- Reserved")

        '----- Status Iout -----
        swf_Flag4.SetVariable("_root.l0.text", "- IOUT OC Fault")
        swf_Flag4.SetVariable("_root.l1.text", "- Reserved")
        swf_Flag4.SetVariable("_root.l2.text", "- Reserved")
        swf_Flag4.SetVariable("_root.l3.text", "- Reserved")
        swf_Flag4.SetVariable("_root.l4.text", "- Reserved")
        swf_Flag4.SetVariable("_root.l5.text", "- Reserved")
        swf_Flag4.SetVariable("_root.l6.text", "- Reserved")
        swf_Flag4.SetVariable("_root.l7.text", "- Reserved")

        '----- Status Input -----
        swf_Flag5.SetVariable("_root.l0.text", "- Reserved")
        swf_Flag5.SetVariable("_root.l1.text", "- Reserved")
        swf_Flag5.SetVariable("_root.l2.text", "- Reserved")
        swf_Flag5.SetVariable("_root.l3.text", "- VIN UV Fault")
        swf_Flag5.SetVariable("_root.l4.text", "- Reserved")
        swf_Flag5.SetVariable("_root.l5.text", "- IIN OC Fault")
        swf_Flag5.SetVariable("_root.l6.text", "- Reserved")
        swf_Flag5.SetVariable("_root.l7.text", "- Reserved")

        '----- Status Temperature -----
        swf_Flag6.SetVariable("_root.l0.text", "- OT Fault")
        swf_Flag6.SetVariable("_root.l1.text", "- OT Warning")
        swf_Flag6.SetVariable("_root.l2.text", "- Reserved")
        swf_Flag6.SetVariable("_root.l3.text", "- Reserved")
        swf_Flag6.SetVariable("_root.l4.text", "- Reserved")
        swf_Flag6.SetVariable("_root.l5.text", "- Reserved")
        swf_Flag6.SetVariable("_root.l6.text", "- Reserved")
        swf_Flag6.SetVariable("_root.l7.text", "- Reserved")

        '----- Status CML -----
        swf_Flag7.SetVariable("_root.l0.text", "- Invaild/Unsupported Command")
        swf_Flag7.SetVariable("_root.l1.text", "- Invaild/Unsupported Data")
        swf_Flag7.SetVariable("_root.l2.text", "- Reserved")
        swf_Flag7.SetVariable("_root.l3.text", "- Reserved")
        swf_Flag7.SetVariable("_root.l4.text", "- Reserved")
        swf_Flag7.SetVariable("_root.l5.text", "- Reserved")
        swf_Flag7.SetVariable("_root.l6.text", "- Bad Read Bit")
        swf_Flag7.SetVariable("_root.l7.text", "- Reserved")

        '----- Flag Register 1 -----
        swf_Flag8.SetVariable("_root.l0.text", "- Chip Password")
        swf_Flag8.SetVariable("_root.l1.text", "- PGOOD Fault")

        swf_Flag8.SetVariable("_root.l2.text", "- CS1 OCP")
        swf_Flag8.SetVariable("_root.l3.text", "- IOUT OC")
        swf_Flag8.SetVariable("_root.l4.text", "- CS3 OCP")
        swf_Flag8.SetVariable("_root.l5.text", "- VOUT UV")
        swf_Flag8.SetVariable("_root.l6.text", "- VOUT OV")
        swf_Flag8.SetVariable("_root.l7.text", "- VDD OV")

        '----- Flag Register 2 -----
        swf_Flag9.SetVariable("_root.l0.text", "- OTW")
        swf_Flag9.SetVariable("_root.l1.text", "- OT")
        ' Bit 2 of the second flag register is named only for the ADP1051 and shows as Reserved on
        ' other devices.
        If Dev_Type = "ADP1051" Then
            swf_Flag9.SetVariable("_root.l2.text", "- CS2 RCP")
        Else
            swf_Flag9.SetVariable("_root.l2.text", "- Reserved")
        End If
        swf_Flag9.SetVariable("_root.l3.text", "- Constant Current Mode")
        swf_Flag9.SetVariable("_root.l4.text", "- Light Load Mode")
        swf_Flag9.SetVariable("_root.l5.text", "- VFUV")
        swf_Flag9.SetVariable("_root.l6.text", "- VS Set Error")
        swf_Flag9.SetVariable("_root.l7.text", "- Flagin")

        '----- Flag Register 3 -----
        swf_Flag10.SetVariable("_root.l0.text", "- Chip ID")
        swf_Flag10.SetVariable("_root.l1.text", "- Pulse Skipping mode")
        swf_Flag10.SetVariable("_root.l2.text", "- Adaptive Dead Time Control")
        swf_Flag10.SetVariable("_root.l3.text", "- Deep Light Load")
        swf_Flag10.SetVariable("_root.l4.text", "- EEPROM Unlock")
        swf_Flag10.SetVariable("_root.l5.text", "- EEPROM CRC")
        swf_Flag10.SetVariable("_root.l6.text", "- Modulation")
        swf_Flag10.SetVariable("_root.l7.text", "- Soft Start Filter")

        ' The form starts in "R_Flags" mode. Flag_Type is already 0 here and btn_LF stays hidden
        ' until the LF radio option is picked.
        rdbtn_RF.Checked = True
        Get_Val("SwitchFreq", Me.Name)
        Get_Val("Full Bridge", Me.Name)
        i = 0
        k = 0
        ' The device id is captured from Global_ID when the form loads.
        id = Global_ID
    End Sub

    ''' <summary>
    ''' Draws all ten flag registers. Flags(r, j, Me.Name) gives bit j of register r, and register r
    ''' maps to panel swf_Flag(r+1). A value of exactly 1 slides marker r(j+1) to x=10. Any other
    ''' value parks it at x=220, so unknown values count as clear.
    ''' </summary>
    Sub Flag_Refresh()
        For j = 0 To 7
            If Flags(0, j, Me.Name) = 1 Then
                swf_Flag1.SetVariable("_root.r" & j + 1 & "._x", 10)
            Else
                swf_Flag1.SetVariable("_root.r" & j + 1 & "._x", 220)
            End If
            If Flags(1, j, Me.Name) = 1 Then
                swf_Flag2.SetVariable("_root.r" & j + 1 & "._x", 10)
            Else
                swf_Flag2.SetVariable("_root.r" & j + 1 & "._x", 220)
            End If
            If Flags(2, j, Me.Name) = 1 Then
                swf_Flag3.SetVariable("_root.r" & j + 1 & "._x", 10)
            Else
                swf_Flag3.SetVariable("_root.r" & j + 1 & "._x", 220)
            End If
            ' Register 3 is still drawn on non-ADP1051 devices, even though its panel is hidden
            ' there.
            If Flags(3, j, Me.Name) = 1 Then
                swf_Flag4.SetVariable("_root.r" & j + 1 & "._x", 10)
            Else
                swf_Flag4.SetVariable("_root.r" & j + 1 & "._x", 220)
            End If
            If Flags(4, j, Me.Name) = 1 Then
                swf_Flag5.SetVariable("_root.r" & j + 1 & "._x", 10)
            Else
                swf_Flag5.SetVariable("_root.r" & j + 1 & "._x", 220)
            End If
            If Flags(5, j, Me.Name) = 1 Then
                swf_Flag6.SetVariable("_root.r" & j + 1 & "._x", 10)
            Else
                swf_Flag6.SetVariable("_root.r" & j + 1 & "._x", 220)
            End If
            If Flags(6, j, Me.Name) = 1 Then
                swf_Flag7.SetVariable("_root.r" & j + 1 & "._x", 10)
            Else
                swf_Flag7.SetVariable("_root.r" & j + 1 & "._x", 220)
            End If
            If Flags(7, j, Me.Name) = 1 Then
                swf_Flag8.SetVariable("_root.r" & j + 1 & "._x", 10)
            Else
                swf_Flag8.SetVariable("_root.r" & j + 1 & "._x", 220)
            End If
            If Flags(8, j, Me.Name) = 1 Then
                swf_Flag9.SetVariable("_root.r" & j + 1 & "._x", 10)
            Else
                swf_Flag9.SetVariable("_root.r" & j + 1 & "._x", 220)
            End If
            If Flags(9, j, Me.Name) = 1 Then
                swf_Flag10.SetVariable("_root.r" & j + 1 & "._x", 10)
            Else
                swf_Flag10.SetVariable("_root.r" & j + 1 & "._x", 220)
            End If
        Next
    End Sub


#Region "Indicator"
    ''' <summary>
    ''' Maps a reading to a gauge height: (14400*Value)/(Nominal*MaxPercentage)+16. With
    ''' MaxPercentage 100 and Value equal to Nominal this gives 144+16=160, and Value 0 gives the
    ''' floor of 16. The caller negates the result because _y grows downward in the movie. A zero
    ''' Nominal does not throw in Single arithmetic: it yields Infinity, or NaN when Value is also
    ''' 0.
    ''' </summary>
    Function Indicator_Level(ByVal MaxPercentage As Integer, ByVal Value As Single, _
        ByVal Nominal As Single) As Single

        Indicator_Level = (14400 * Value) / (Nominal * MaxPercentage) + 16
    End Function

    ''' <summary>
    ''' Maps a limit value to a marker y: 163-(14160*Value)/(Nominal*MaxPercentage). At Value equal
    ''' to Nominal and 100 percent this gives 163-141.6=21.4. A Value of 0 returns 250 directly,
    ''' which skips the division and parks the marker at 250.
    ''' </summary>
    Function Limit(ByVal MaxPercentage As Integer, ByVal Value As Single, _
        ByVal Nominal As Single) As Single
        If Value <> 0 Then
            Limit = 163 - ((14160.0 * Value) / (Nominal * MaxPercentage))
        Else
            Limit = 250
        End If
    End Function

    ''' <summary>
    ''' Updates the ten gauges in a fixed order. Channel n uses Read_Val(n), Read_Nom(n, 0) and
    ''' Digit_Read(n) and feeds swf_Ind(n+1), so the indices must stay in step with the shared
    ''' reading tables. Each reading is rounded to Digit_Read(n) decimals before the unit is
    ''' appended.
    ''' </summary>
    Sub Indicators_Refresh()
        '-------- DC Input Voltage ------
        swf_Ind1.SetVariable("_root.level._y", -Indicator_Level(100, Read_Val(0, Me.Name), Read_Nom(0, 0, Me.Name)))
        swf_Ind1.SetVariable("_root.reading.text", Math.Round(Read_Val(0, Me.Name), Digit_Read(0)) & " V")
        ' Every call here passes Value 0, so both the high and low limit markers always sit at
        ' y=250.
        swf_Ind1.SetVariable("_root.hlimit._y", Limit(100, 0, 0))
        swf_Ind1.SetVariable("_root.llimit._y", Limit(100, 0, 0))
        '-------- DC Input Current ------
        swf_Ind2.SetVariable("_root.level._y", -Indicator_Level(100, Read_Val(1, Me.Name), Read_Nom(1, 0, Me.Name)))
        swf_Ind2.SetVariable("_root.reading.text", Math.Round(Read_Val(1, Me.Name), Digit_Read(1)) & " A")
        swf_Ind2.SetVariable("_root.hlimit._y", Limit(100, 0, 0))
        swf_Ind2.SetVariable("_root.llimit._y", Limit(100, 0, 0))
        '-------- CS3 -------------------
        swf_Ind3.SetVariable("_root.level._y", -Indicator_Level(100, Read_Val(2, Me.Name), Read_Nom(2, 0, Me.Name)))
        swf_Ind3.SetVariable("_root.reading.text", Math.Round(Read_Val(2, Me.Name), Digit_Read(2)) & " A")
        swf_Ind3.SetVariable("_root.hlimit._y", Limit(100, 0, 0))
        swf_Ind3.SetVariable("_root.llimit._y", Limit(100, 0, 0))
        '-------- Input Power -----------
        swf_Ind4.SetVariable("_root.level._y", -Indicator_Level(100, Read_Val(3, Me.Name), Read_Nom(3, 0, Me.Name)))
        swf_Ind4.SetVariable("_root.reading.text", Math.Round(Read_Val(3, Me.Name), Digit_Read(3)) & " W")
        swf_Ind4.SetVariable("_root.hlimit._y", Limit(100, 0, 0))
        swf_Ind4.SetVariable("_root.llimit._y", Limit(100, 0, 0))
        '--------- DC Output Voltage ----
        swf_Ind5.SetVariable("_root.level._y", -Indicator_Level(100, Read_Val(4, Me.Name), Read_Nom(4, 0, Me.Name)))
        swf_Ind5.SetVariable("_root.reading.text", Math.Round(Read_Val(4, Me.Name), Digit_Read(4)) & " V")
        swf_Ind5.SetVariable("_root.hlimit._y", Limit(100, 0, 0))
        swf_Ind5.SetVariable("_root.llimit._y", Limit(100, 0, 0))
        '--------- DC Output Current ----
        swf_Ind6.SetVariable("_root.level._y", -Indicator_Level(100, Read_Val(5, Me.Name), Read_Nom(5, 0, Me.Name)))
        swf_Ind6.SetVariable("_root.reading.text", Math.Round(Read_Val(5, Me.Name), Digit_Read(5)) & " A")
        swf_Ind6.SetVariable("_root.hlimit._y", Limit(100, 0, 0))
        swf_Ind6.SetVariable("_root.llimit._y", Limit(100, 0, 0))
        '--------- DC Output Power ------
        swf_Ind7.SetVariable("_root.level._y", -Indicator_Level(100, Read_Val(6, Me.Name), Read_Nom(6, 0, Me.Name)))
        swf_Ind7.SetVariable("_root.reading.text", Math.Round(Read_Val(6, Me.Name), Digit_Read(6)) & " W")
        swf_Ind7.SetVariable("_root.hlimit._y", Limit(100, 0, 0))
        swf_Ind7.SetVariable("_root.llimit._y", Limit(100, 0, 0))
        '----------Temperature ---------
        swf_Ind8.SetVariable("_root.level._y", -Indicator_Level(100, Read_Val(7, Me.Name), Read_Nom(7, 0, Me.Name)))
        swf_Ind8.SetVariable("_root.reading.text", Math.Round(Read_Val(7, Me.Name), Digit_Read(7)) & " °C")
        swf_Ind8.SetVariable("_root.hlimit._y", Limit(100, 0, 0))
        swf_Ind8.SetVariable("_root.llimit._y", Limit(100, 0, 0))
        '----------Duty Cycle ----------
        swf_Ind9.SetVariable("_root.level._y", -Indicator_Level(100, Read_Val(8, Me.Name), Read_Nom(8, 0, Me.Name)))
        swf_Ind9.SetVariable("_root.reading.text", Math.Round(Read_Val(8, Me.Name), Digit_Read(8)) & " %")
        swf_Ind9.SetVariable("_root.hlimit._y", Limit(100, 0, 0))
        swf_Ind9.SetVariable("_root.llimit._y", Limit(100, 0, 0))
        '----------Switching Frequency ----------
        swf_Ind10.SetVariable("_root.level._y", -Indicator_Level(100, Read_Val(9, Me.Name), Read_Nom(9, 0, Me.Name)))
        swf_Ind10.SetVariable("_root.reading.text", Math.Round(Read_Val(9, Me.Name), Digit_Read(9)) & " kHz")
        swf_Ind10.SetVariable("_root.hlimit._y", Limit(100, 0, 0))
        swf_Ind10.SetVariable("_root.llimit._y", Limit(100, 0, 0))
    End Sub
#End Region

    ''' <summary>
    ''' Each tick runs four fetches in a fixed order: the mode-specific flag set, "Flags", then
    ''' "Readings". If any Get_Val returns False, the sub leaves before redrawing, so the screen
    ''' keeps its last good values until a later tick succeeds. A Flag_Type other than 0 or 1 skips
    ''' the first fetch.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Flag_Type = 0 Then
            If Not Get_Val("R_Flags", Me.Name) Then
                Exit Sub
            End If
        ElseIf Flag_Type = 1 Then
            If Not Get_Val("L_Flags", Me.Name) Then
                Exit Sub
            End If
        End If
        If Not Get_Val("Flags", Me.Name) Then
            Exit Sub
        End If
        If Not Get_Val("Readings", Me.Name) Then
            Exit Sub
        End If
        Indicators_Refresh()
        Flag_Refresh()
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        ' The window is removed from the navigator list by its title before closing, because
        ' Del_Win is keyed on Me.Text.
        frm_Win_Navi.Del_Win(Me.Text)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only rdbtn_RF's event is handled. When it becomes unchecked, rdbtn_LF is taken to be checked
    ''' and btn_LF appears, but Flag_Type stays as it was until btn_LF is clicked. Checking RF again
    ''' hides the button and returns to mode 0 at once.
    ''' </summary>
    Private Sub rdbtn_RF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtn_RF.CheckedChanged
        If rdbtn_LF.Checked Then
            btn_LF.Visible = True
        Else
            btn_LF.Visible = False
            Flag_Type = 0
        End If
    End Sub

    Private Sub btn_LF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LF.Click
        ' Switches polling to "L_Flags" from the next tick on.
        Flag_Type = 1
        btn_LF.BackgroundImage = frm_Main.imlst_btn.Images(0)
        ' The clicked image is stored in temp2 so that the coming MouseLeave restores it instead
        ' of the image saved on MouseEnter.
        temp2 = btn_LF.BackgroundImage
    End Sub

    Private Sub btn_LF_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LF.MouseEnter
        ' chk is cleared just before it is tested, so every MouseEnter saves the current image,
        ' shows hover image 1 and nudges the button one pixel up-left. MouseLeave reverses the
        ' nudge only while chk is True, which keeps the button from drifting.
        chk = False
        temp2 = btn_LF.BackgroundImage
        btn_LF.BackgroundImage = frm_Main.imlst_btn.Images(1)
        If chk = False Then
            btn_LF.Location = New Point(btn_LF.Location.X - 1, btn_LF.Location.Y - 1)
            chk = True
        End If
    End Sub

    Private Sub btn_LF_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_LF.MouseLeave
        ' temp2 is shared with btn_Apply, so this restores whatever image the last enter or click
        ' on either button stored.
        btn_LF.BackgroundImage = temp2
        If chk = True Then
            btn_LF.Location = New Point(btn_LF.Location.X + 1, btn_LF.Location.Y + 1)
            chk = False
        End If
    End Sub

    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        Dim temp As Single
        'Previous Flag
        Get_Val("First Flag", Me.Name)
        temp = FF(0, Me.Name)
        ' Codes outside 0 to 9 match no branch and leave the label's text unchanged. For example,
        ' FF(0)=4 gives "Previous : OVP".
        If temp = 0 Then
            lbl_PFF.Text = "Previous : No Flag"
        ElseIf temp = 1 Then
            lbl_PFF.Text = "Previous : CS1 OCP"
        ElseIf temp = 2 Then
            lbl_PFF.Text = "Previous : CS2 OCP"
        ElseIf temp = 3 Then
            lbl_PFF.Text = "Previous : CS3 OCP"
        ElseIf temp = 4 Then
            lbl_PFF.Text = "Previous : OVP"
        ElseIf temp = 5 Then
            lbl_PFF.Text = "Previous : UVP"
        ElseIf temp = 6 Then
            lbl_PFF.Text = "Previous : VFUV"
        ElseIf temp = 7 Then
            lbl_PFF.Text = "Previous : Flagin"
        ElseIf temp = 8 Then
            lbl_PFF.Text = "Previous : RCP"
        ElseIf temp = 9 Then
            lbl_PFF.Text = "Previous : OTP"
        End If

        'Current Flag
        temp = FF(1, Me.Name)
        If temp = 0 Then
            lbl_CFF.Text = "Current : No Flag"
        ElseIf temp = 1 Then
            lbl_CFF.Text = "Current : CS1 OCP"
        ElseIf temp = 2 Then
            lbl_CFF.Text = "Current : CS2 OCP"
        ElseIf temp = 3 Then
            lbl_CFF.Text = "Current : CS3 OCP"
        ElseIf temp = 4 Then
            lbl_CFF.Text = "Current : OVP"
        ElseIf temp = 5 Then
            lbl_CFF.Text = "Current : UVP"
        ElseIf temp = 6 Then
            lbl_CFF.Text = "Current : VFUV"
        ElseIf temp = 7 Then
            lbl_CFF.Text = "Current : Flagin"
        ElseIf temp = 8 Then
            lbl_CFF.Text = "Current : RCP"
        ElseIf temp = 9 Then
            lbl_CFF.Text = "Current : OTP"
        End If
        ' Both labels stay hidden from Load until the first Apply click.
        lbl_CFF.Visible = True
        lbl_PFF.Visible = True


        ' The Apply image is saved in temp2 so that MouseLeave keeps the image 2 state after the
        ' click.
        btn_Apply.BackgroundImage = frm_Main.imlst_btn.Images(2)
        temp2 = btn_Apply.BackgroundImage
    End Sub

    Private Sub btn_Apply_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Apply.MouseEnter
        ' Works the same way as btn_LF_MouseEnter: the forced chk reset means every entry nudges
        ' the button and swaps in hover image 3.
        chk = False
        temp2 = btn_Apply.BackgroundImage
        btn_Apply.BackgroundImage = frm_Main.imlst_btn.Images(3)
        If chk = False Then
            btn_Apply.Location = New Point(btn_Apply.Location.X - 1, btn_Apply.Location.Y - 1)
            chk = True
        End If
    End Sub

    Private Sub btn_Apply_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Apply.MouseLeave
        ' Restores the image saved on entry or click and moves the button back by the one pixel it
        ' was nudged.
        btn_Apply.BackgroundImage = temp2
        If chk = True Then
            btn_Apply.Location = New Point(btn_Apply.Location.X + 1, btn_Apply.Location.Y + 1)
            chk = False
        End If
    End Sub

    Private Sub btn_Close_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Close.MouseLeave
        ' Leaving the Close button hands focus back to Panel2, as activation does.
        Panel2.Focus()
    End Sub
End Class
