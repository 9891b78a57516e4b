''' <summary>
''' Shows and edits one device's sync settings through an embedded Flash movie. Form_Setup reads
''' each setting with Get_Val into a per-setting store indexed by the form's Name, then shows either
''' the ON or the OFF clip (or Op/Cl) for it in the movie. When the user acts in the movie, it
''' raises FSCommand events whose command names match the setting names, and the handler stores the
''' argument and writes it back with Set_Val. Load points the control at the movie before the first
''' Form_Setup, and every activation runs Form_Setup again so the display follows the current
''' register values.
''' </summary>
Public Class frm_SyncSettings
    ''' <summary>
    ''' Setting Selected_ID to this form's Name first makes the other routines act on the device
    ''' behind this window before the display is refreshed.
    ''' </summary>
    Private Sub frm_SyncSettings_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        'New User Selection ID for Conversion Subroutines
        Label_Refresh(Text)
        Selected_ID = Name

        Form_Setup()
    End Sub

    'Load SWF File
    Private Sub frm_SyncSettings_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The movie path is set before Form_Setup runs so that its SetVariable calls reach this
        ' movie.
        swf_SyncSettings.Movie = Application.StartupPath + "\Restricted\SWF\SyncSettings.swf"
        Form_Setup()
    End Sub
    Public Sub Form_Setup()
        'Open SWF File and Load Data
        'Polarity
        If Not Get_Val("Polarity", Name) Then Exit Sub
        If Polarity(Name) = Flag.SET Then
            swf_SyncSettings.SetVariable("_root.VSB3_ON._visible", Flag.SET)
            swf_SyncSettings.SetVariable("_root.VSB3_OFF._visible", Flag.RESET)
        Else
            swf_SyncSettings.SetVariable("_root.VSB3_ON._visible", Flag.RESET)
            swf_SyncSettings.SetVariable("_root.VSB3_OFF._visible", Flag.SET)
        End If

        'SYNI_FLGI
        If Not Get_Val("SYNI_FLGI", Name) Then Exit Sub
        ' This test is inverted against Polarity: a RESET value shows the ON clip.
        If SYNI_FLGI(Name) = Flag.RESET Then
            swf_SyncSettings.SetVariable("_root.VSB4_ON._visible", Flag.SET) : swf_SyncSettings.SetVariable("_root.VSB4_OFF._visible", Flag.RESET)
        Else
            swf_SyncSettings.SetVariable("_root.VSB4_ON._visible", Flag.RESET) : swf_SyncSettings.SetVariable("_root.VSB4_OFF._visible", Flag.SET)
        End If

        'SYNI
        If Not Get_Val("SYNI", Name) Then Exit Sub
        If SYNI(Name) = Flag.SET Then
            swf_SyncSettings.SetVariable("_root.SYNI.Op._visible", Flag.RESET) : swf_SyncSettings.SetVariable("_root.SYNI.Cl._visible", Flag.SET)
        Else
            swf_SyncSettings.SetVariable("_root.SYNI.Op._visible", Flag.SET) : swf_SyncSettings.SetVariable("_root.SYNI.Cl._visible", Flag.RESET)
        End If

        'Debounce
        If Not Get_Val("Debounce", Name) Then Exit Sub
        If Debounce(Name) = Flag.SET Then
            ' Debounce is also inverted: SET shows the OFF clip and hides ON.
            swf_SyncSettings.SetVariable("_root.VSB1_OFF._visible", Flag.SET) : swf_SyncSettings.SetVariable("_root.VSB1_ON._visible", Flag.RESET)
        Else
            swf_SyncSettings.SetVariable("_root.VSB1_OFF._visible", Flag.RESET) : swf_SyncSettings.SetVariable("_root.VSB1_ON._visible", Flag.SET)
        End If

        'Phase
        If Not Get_Val("Phase", Name) Then Exit Sub
        If Phase(Name) = Flag.SET Then
            ' Phase follows the same inverted pattern: SET shows the OFF clip.
            swf_SyncSettings.SetVariable("_root.VSB2_ON._visible", Flag.RESET) : swf_SyncSettings.SetVariable("_root.VSB2_OFF._visible", Flag.SET)
        Else
            swf_SyncSettings.SetVariable("_root.VSB2_ON._visible", Flag.SET) : swf_SyncSettings.SetVariable("_root.VSB2_OFF._visible", Flag.RESET)
        End If

        'SYNO_OUTC
        If Not Get_Val("SYNO_OUTC", Name) Then Exit Sub
        If SYNO_OUTC(Name) = Flag.SET Then
            swf_SyncSettings.SetVariable("_root.SYNO_OUTC.Op._visible", Flag.RESET) : swf_SyncSettings.SetVariable("_root.SYNO_OUTC.Cl._visible", Flag.SET)
        Else
            swf_SyncSettings.SetVariable("_root.SYNO_OUTC.Op._visible", Flag.SET) : swf_SyncSettings.SetVariable("_root.SYNO_OUTC.Cl._visible", Flag.RESET)
        End If

        'SYNO_OUTD
        If Not Get_Val("SYNO_OUTD", Name) Then Exit Sub
        If SYNO_OUTD(Name) = Flag.SET Then
            swf_SyncSettings.SetVariable("_root.SYNO_OUTD.Op._visible", Flag.RESET) : swf_SyncSettings.SetVariable("_root.SYNO_OUTD.Cl._visible", Flag.SET)
        Else
            swf_SyncSettings.SetVariable("_root.SYNO_OUTD.Op._visible", Flag.SET) : swf_SyncSettings.SetVariable("_root.SYNO_OUTD.Cl._visible", Flag.RESET)
        End If

        'SIDel
        If Not Get_Val("SIDel", Name) Then Exit Sub
        ' The raw SIDel value is used directly as the combo box index, so entry N matches register
        ' value N.
        swf_SyncSettings.SetVariable("_root.Delay_frm.cmb_delay.selectedIndex", SIDel(Name))
        ' The displayed delay is 0.04 µs per step, e.g. SIDel = 25 gives "Delay = 1 µs".
        swf_SyncSettings.SetVariable("_root.CSTrim.text", "Delay = " + CStr(0.04 * SIDel(Name)) + " µs")
    End Sub

    'Write Data to Registers
    Private Sub swf_SyncSettings_FSCommand(ByVal sender As Object, _
    ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles swf_SyncSettings.FSCommand
        Dim Result As Boolean

        ' Each command name matches a setting name, so the movie's argument is stored for this
        ' device and then written with Set_Val under the same name.
        Select Case e.command
            Case "Close"
                'Close this Window Properties are Stored in Navigation Module
                frm_Win_Navi.Del_Win(Me.Text)
                Me.Close()

            Case "Polarity"
                Polarity(Name) = e.args
                Result = Set_Val("Polarity", Name)

            Case "SYNI_FLGI"
                SYNI_FLGI(Name) = e.args
                Result = Set_Val("SYNI_FLGI", Name)

            Case "SYNI"
                SYNI(Name) = e.args
                Result = Set_Val("SYNI", Name)

            Case "Debounce"
                Debounce(Name) = e.args
                Result = Set_Val("Debounce", Name)

            Case "Phase"
                Phase(Name) = e.args
                Result = Set_Val("Phase", Name)

            Case "SYNO_OUTC"
                SYNO_OUTC(Name) = e.args
                Result = Set_Val("SYNO_OUTC", Name)

            Case "SYNO_OUTD"
                SYNO_OUTD(Name) = e.args
                Result = Set_Val("SYNO_OUTD", Name)

            Case "Flag_Settings"
                ' The device type decides which flags window opens, and it opens for this same
                ' device Name.
                If Dev_Type = "ADP1051" Then
                    Open_Window("Flags", Name)
                Else
                    Open_Window("Flags50", Name)
                End If

            Case "SIDel"
                SIDel(Name) = e.args
                Result = Set_Val("SIDel", Name)

        End Select

    End Sub
End Class
