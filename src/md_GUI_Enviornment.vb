''' <summary>
''' Arranges the fixed tool forms inside the MDI parent frm_Main and opens per-device child windows
''' in the area below frm_Struct_Navi. GUI_Layout computes the positions that Open_Window reuses for
''' every child it creates: left edge at frm_Tools.Left, top edge at the bottom of frm_Struct_Navi.
''' Open_Window identifies each child by a caption built from the device's Device_Address entries.
''' It activates an existing child with that caption or creates one, stores the device id in the
''' child's Name, and registers the caption with frm_Win_Navi. Lock_Unlock opens windows or locks
''' the part, depending on the lock and chip password state kept in shared per-device arrays. When
''' locking, it closes every child whose Name holds the current Global_ID.
''' </summary>
Module md_GUI_Enviornment
	''' <summary>
	''' Recomputes the positions of the fixed forms from frm_Main's current size, and shows them
	''' only when Action is "Startup". frm_Tools is placed first, and every other form is placed
	''' relative to it or to frm_Struct_Navi. The order of the assignments below therefore matters:
	''' moving a line above the one it reads from would use a stale position.
	''' </summary>
	Public Sub GUI_Layout(ByRef Action As String)

      'initialize locations
      If frm_Main.Width < 1100 Or frm_Main.Height < 850 Then
         ' In a frame narrower than 1100 or shorter than 850, the tool block is pinned near the
         ' top-left corner instead of being centred.
         frm_Tools.Left = 10
         frm_Tools.Top = 0
      Else
         ' Otherwise the block is centred as if it were about 1000 wide and 700 tall. For a 1400
         ' by 1000 frame, Left = (1400 - 1000) / 2 = 200 and Top = (1000 - 700) / 2 = 150. The /
         ' operator yields a Double, which is converted to Integer on assignment.
         frm_Tools.Left = (frm_Main.Width - 1000) / 2
         frm_Tools.Top = (frm_Main.Height - 700) / 2
      End If

      ' The dashboard shares the origin of frm_Tools, so the two forms overlap.
      frm_DashBoard.Top = frm_Tools.Top
      frm_DashBoard.Left = frm_Tools.Left

      ' frm_Link sits directly to the right of frm_Tools, with its top aligned to it.
      frm_Link.Left = frm_Tools.Left + frm_Tools.Width
      frm_Link.Top = frm_Tools.Top
      ' frm_Struct_Navi is stacked under frm_Tools. Its bottom edge is the top of the child-window
      ' area used by Open_Window and by the loop at the end of this method.
      frm_Struct_Navi.Left = frm_Tools.Left
      frm_Struct_Navi.Top = frm_Tools.Top + frm_Tools.Height
      frm_Win_Navi.Left = frm_Tools.Left
      ' The offset of 524 equals the height Open_Window gives every child. frm_Win_Navi therefore
      ' lands just below a child window placed at the bottom of frm_Struct_Navi.
      frm_Win_Navi.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height + 524
      ' frm_Devices is centred horizontally across the combined width of frm_Tools and frm_Link.
      ' With Tools at Left 200 and width 600, Link width 400 and Devices width 500, Left = 200 +
      ' (600 + 400 - 500) / 2 = 450. It is placed 105 below frm_Struct_Navi but is not shown by
      ' this method.
      frm_Devices.Left = frm_Tools.Left + (frm_Tools.Width + frm_Link.Width - frm_Devices.Width) / 2
      frm_Devices.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height + 105

      ' Only the startup call shows the fixed forms; any other Action value just moves them.
      ' frm_Tools is selected after frm_DashBoard is shown, so the tool form, rather than the
      ' dashboard at the same origin, gets focus.
      If Action = "Startup" Then
         frm_Link.Show()
         frm_Tools.Show()
         frm_Win_Navi.Show()
         frm_Struct_Navi.Show()
         frm_DashBoard.Show()
         frm_Tools.Select()
         ' Both navigation labels start blank; Label_Refresh fills them later.
         frm_Struct_Navi.lbl_Dev.Text = ""
         frm_Struct_Navi.lbl_WinName.Text = ""
      End If


      ' Every MDI child whose name is not in this list of fixed forms is moved to the child-area
      ' origin, the same Left/Top that Open_Window assigns when it creates a child. Children from
      ' Open_Window carry a device id as their Name, so they never match the list and are always
      ' realigned.
      For Each obj As Form In frm_Main.MdiChildren
         If obj.Name <> "frm_DashBoard" And obj.Name <> "frm_Link" And obj.Name <> "frm_Tools" And obj.Name <> "frm_Struct_Navi" And obj.Name <> "frm_Win_Navi" And obj.Name <> "frm_Devices" And obj.Name <> "frm_Splash" Then
            obj.Left = frm_Tools.Left
            obj.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
         End If
      Next

   End Sub

   ''' <summary>
   ''' Splits Name at its first colon into the two frm_Struct_Navi labels, and the colon stays with
   ''' the device part. For "..3-20h: Setup", InStr returns 8, so lbl_Dev becomes "..3-20h:" and
   ''' lbl_WinName becomes " Setup", keeping the leading space. With no colon, InStr returns 0, so
   ''' lbl_Dev is cleared and lbl_WinName receives the whole Name.
   ''' </summary>
   Public Sub Label_Refresh(ByVal Name As String)

      Dim ind As Integer
      ind = InStr(Name, ":")

      frm_Struct_Navi.lbl_Dev.Text = Left(Name, ind)
      frm_Struct_Navi.lbl_WinName.Text = Mid(Name, ind + 1)

   End Sub

   ''' <summary>
   ''' Opens, or brings forward, the child window for one function of device id. window_name selects
   ''' both the form class and the caption suffix. The caption prefix joins Device_Address(id, 3) in
   ''' decimal and Device_Address(id, 2) in hexadecimal, so values 3 and 32 give "..3-20h:". Because
   ''' the caption decides whether a window already exists, the same function for two devices opens
   ''' two windows. A window_name that matches no Case does nothing.
   ''' </summary>
   Public Sub Open_Window(ByVal window_name As String, ByVal id As Integer)

      ' Only one Case branch runs per call, so is_open starts False for each caption check.
      Dim is_open As Boolean = False
      Dim caption As String

      Select Case window_name
         Case "Indicators"
            ' Str puts a leading space before a non-negative number and Trim removes it. Hex gives
            ' uppercase digits without a prefix, and the caption appends "h" itself.
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Flags and Readings"
            ' The loop does not stop at the first match, so every child with this caption is
            ' activated.
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_IndFlags
               ' Setting MdiParent before Show makes the form open inside frm_Main rather than as
               ' a separate top-level window.
               child.MdiParent = frm_Main
               child.Text = caption
               ' The Name holds the device id, not a form name. Lock_Unlock compares it with
               ' Global_ID.ToString to close all windows of one device, and GUI_Layout's exclusion
               ' list never matches it.
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               ' The size is set after Show to the fixed 1000 by 524 that every branch uses;
               ' GUI_Layout's placement of frm_Win_Navi assumes this height.
               child.Height = 524
               child.Width = 1000
               child.Select()
               ' Only newly created windows are registered with frm_Win_Navi; an existing window
               ' that was merely activated is not added again.
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Setup"
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Setup"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_Setup_Main
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Select()
               child.Height = 524
               child.Width = 1000
               ' Form_Setup is called only in this branch. It runs after Show, Select and sizing,
               ' so it acts on a form that is already visible at 1000 by 524.
               child.Form_Setup()
               frm_Win_Navi.Add_Win(caption)
            End If


         Case "Temp Setup"
            ' Same caption as "Setup". If frm_Setup_Main is already open for this device, it is
            ' activated instead of creating frm_Board_Setup.
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Setup"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               ' The reverse of the case above also holds: an open frm_Board_Setup carries the
               ' Setup caption, so a later "Setup" request activates it instead of creating
               ' frm_Setup_Main.
               Dim child As New frm_Board_Setup
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Registers"
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Register Map"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_Registers
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "VOUT"
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: VOUT Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_VOUT
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "VIN"
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: VIN Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_VIN
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Monitor"
            ' The board picture with live readings. Its Flags_Readings command opens "Indicators2"
            ' beside it.
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Monitor"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_Monitor_Main
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "PWM_SR"
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: PWM SR Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_PWM
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               ' This branch removes the border after Show, as do CCM, Filter, Scope and both
               ' Adaptive branches; the EEPROM branch removes it before Show.
               child.FormBorderStyle = FormBorderStyle.None
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "PWM_SR50"
            ' Shares the "PWM SR Settings" caption with "PWM_SR". For one device, whichever of
            ' frm_PWM and frm_PWM50 opens first is activated by later requests for the other.
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: PWM SR Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_PWM50
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.FormBorderStyle = FormBorderStyle.None
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "CS1"
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: CS1 and CS3 Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_CS1
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "CS2"
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: IOUT Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               ' The "CS2" request opens frm_CS2_bar under an "IOUT Settings" caption, and the
               ' "CS1" request covers CS1 and CS3. Callers must pass the Case string, not the
               ' title.
               Dim child As New frm_CS2_bar
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()

               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Flags"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Fault Response"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_Flags
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Flags50"

            ' Same caption as "Flags": if frm_Flags is open for this device it is activated
            ' instead of creating frm_Flags50, and the reverse also holds.
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Fault Response"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_Flags50
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "General"
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: General Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_General
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "PSOn"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: CTRL Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_PSON
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "CCM"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Constant Current Mode Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_CCM
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.FormBorderStyle = FormBorderStyle.None
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Filter"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Filter Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_Filter_New
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.FormBorderStyle = FormBorderStyle.None
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Scope"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Scope"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_Scope
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.FormBorderStyle = FormBorderStyle.None
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Adaptive_Settings"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Adaptive Dead Time Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_Adaptive
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.FormBorderStyle = FormBorderStyle.None
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Adaptive_Settings50"

            ' Same caption as "Adaptive_Settings", so frm_Adaptive and frm_Adaptive50 cannot both
            ' be open for one device.
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Adaptive Dead Time Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_Adaptive50
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.FormBorderStyle = FormBorderStyle.None
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "SoftS"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Soft Start and Stop"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_SoftS
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "PGOOD"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: PGOOD Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_PGOOD
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Chip Password"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Chip Password"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               ' Lock_Unlock opens this window, always for Global_ID, when no usable password is
               ' stored or the written password is not accepted.
               Dim child As New frm_Pwd
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "GUI Settings"

            ' Even this settings window is tied to a device: its caption and Name come from id
            ' like every other branch, so one can be open per device.
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: GUI Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_GUIsettings
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Reset Chip Password"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Reset Password"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               ' The caption says "Reset Password" rather than "Chip Password", so this window and
               ' frm_Pwd can be open together for one device.
               Dim child As New frm_Reset
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Temperature"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Temperature Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_Temp
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Trim"

            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Trim Settings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then
               Dim child As New frm_Trim
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

         Case "Indicators2"

            ' Same caption as "Indicators": an already open frm_IndFlags is activated instead.
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Flags and Readings"
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Text = caption Then
                  is_open = True
                  obj.Activate()
               End If
            Next
            If Not is_open Then

               Dim child As New frm_IndFlags
               child.MdiParent = frm_Main
               child.Text = caption
               child.Name = id.ToString
               child.Left = frm_Tools.Left
               child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
               child.Show()
               child.Height = 524
               child.Width = 1000
               child.Select()
               frm_Win_Navi.Add_Win(caption)
            End If

        Case "SyncNFlag"

            ' The Case string "SyncNFlag" and the caption "Sync Settings" differ, so the window
            ' cannot be requested by its visible title.
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Sync Settings"
            For Each obj As Form In frm_Main.MdiChildren
                If obj.Text = caption Then
                    is_open = True
                    obj.Activate()
                End If
            Next
            If Not is_open Then
                Dim child As New frm_SyncSettings
                child.MdiParent = frm_Main
                child.Text = caption
                child.Name = id.ToString
                child.Left = frm_Tools.Left
                child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                child.Show()
                child.Height = 524
                child.Width = 1000
                child.Select()
                frm_Win_Navi.Add_Win(caption)
            End If

        Case "EEPROM"
            caption = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: EEPROM Access"
            For Each obj As Form In frm_Main.MdiChildren
                If obj.Text = caption Then
                    is_open = True
                    obj.Activate()
                End If
            Next
            If Not is_open Then
                Dim child As New frm_EEPROM
                child.MdiParent = frm_Main
                child.Text = caption
                child.Name = id.ToString
                child.Left = frm_Tools.Left
                child.Top = frm_Struct_Navi.Top + frm_Struct_Navi.Height
                ' In this branch the border is removed before Show, unlike the branches that
                ' change it afterwards.
                child.FormBorderStyle = FormBorderStyle.None
                child.Show()
                child.Height = 524
                child.Width = 1000
                child.Select()
                frm_Win_Navi.Add_Win(caption)
            End If

    End Select

   End Sub

   ''' <summary>
   ''' Works on the device in Global_ID, not on a device passed in; winname is only the window to
   ''' open once the part is unlocked. A Part_Lock(Global_ID) of 0 takes the unlock path and any
   ''' other value takes the lock path. The lock button shows the imlst_PartLock image at index
   ''' Part_Lock, so that value must be a valid index into the image list.
   ''' </summary>
   Public Sub Lock_Unlock(winname As String)

      ' In simulation mode no Get_Val or Set_Val call is made. The requested window opens and the
      ' lock state is set to 1 at once.
      If Simulation_Mode = True Then
         Open_Window(winname, Global_ID)
         Part_Lock(Global_ID) = 1
         frm_Link.btn_PartLock.BackgroundImage = frm_Main.imlst_PartLock.Images(Part_Lock(Global_ID))
      Else
         If Part_Lock(Global_ID) = 0 Then
            ' Write protection is read first. If W_Protect comes back nonzero, "Write Protect U"
            ' is written before any password step.
            Get_Val("Write Protect N", Global_ID)
            If W_Protect(Global_ID) <> 0 Then Set_Val("Write Protect U", Global_ID)
            Get_Val("Chip Password Flag", Global_ID)
            ' Chip_Password(1, Global_ID) is tested right after the flag is read, here and again
            ' after the password write. A value of 0 leads into the password attempt.
            If Chip_Password(1, Global_ID) = 0 Then
               ' When Board(32, Global_ID) is 1, the value in Board(33, Global_ID) is used as the
               ' password: it is copied into Chip_Password(0), written, and the flag is read
               ' again.
               If Board(32, Global_ID) = 1 Then
                  Chip_Password(0, Global_ID) = CInt(Board(33, Global_ID))
                  Set_Val("Chip Password", Global_ID)
                  Get_Val("Chip Password Flag", Global_ID)
                  If Chip_Password(1, Global_ID) = 0 Then
                     ' If the flag is still 0 after the write, the password window opens instead
                     ' of winname, and Part_Lock stays 0.
                     Open_Window("Chip Password", Global_ID)
                  Else
                     ' If the flag is nonzero, the lock state becomes 1 before winname opens, and
                     ' the button then switches to the image at index 1.
                     Part_Lock(Global_ID) = 1
                     Open_Window(winname, Global_ID)
                     frm_Link.btn_PartLock.BackgroundImage = frm_Main.imlst_PartLock.Images(Part_Lock(Global_ID))
                  End If
               Else
                  ' Without Board(32) = 1 no password is written, and the password window opens
                  ' instead.
                  Open_Window("Chip Password", Global_ID)
               End If
            End If
         Else
            ' On the lock path, the password written is one above the stored Board(33) value, so
            ' it always differs from it. 65535, the largest 16-bit value, is changed to 65534
            ' rather than incremented: 1234 becomes 1235, and 65535 becomes 65534.
            Chip_Password(0, Global_ID) = CInt(Board(33, Global_ID))
            If Chip_Password(0, Global_ID) = 65535 Then
               Chip_Password(0, Global_ID) = 65534
            Else
               Chip_Password(0, Global_ID) = Chip_Password(0, Global_ID) + 1
            End If
            ' The altered password is written with "Chip Password Lock", and then "Write Protect
            ' N" is written.
            Set_Val("Chip Password Lock", Global_ID)
            Set_Val("Write Protect N", Global_ID)
            ' Every child window of this device is closed, found by the id that Open_Window stored
            ' in its Name; fixed forms have their own names and stay open. Each caption is removed
            ' from frm_Win_Navi before its form closes. MdiChildren returns an array, so closing
            ' forms inside the loop does not disturb the iteration.
            For Each obj As Form In frm_Main.MdiChildren
               If obj.Name = Global_ID.ToString Then
                  frm_Win_Navi.Del_Win(obj.Text)
                  obj.Close()
               End If
            Next
            ' Check_Lock runs only on the lock path, after the device writes and the window
            ' closing.
            Check_Lock()
         End If
      End If

   End Sub


End Module
