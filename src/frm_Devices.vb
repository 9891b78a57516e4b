''' <summary>
''' Scan window: each time it is shown it runs Find_Devices and lists every adapter found with its
''' unique ID and its chips' addresses. Connect adds the ticked adapters (none gives simulation
''' mode) and loads the board settings. It hides rather than closes, so it keeps its MdiParent.
''' </summary>
Public Class frm_Devices

    ' The Device_Address_Temp row of each list entry.
    Private rows As New List(Of Integer)

    Private Sub frm_Devices_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Find_Devices()
        clb_Devices.Items.Clear()
        rows.Clear()
        For row As Integer = 0 To 7
            If Device_Address_Temp(row, 0) <> 0 Then
                Dim item As String = "Aardvark " & Device_Address_Temp(row, 1) & ":"
                For col As Integer = 2 To 9
                    If Device_Address_Temp(row, col) <> 0 Then item = item & " " & Hex(Device_Address_Temp(row, col)) & "h"
                Next
                clb_Devices.Items.Add(item, True)
                rows.Add(row)
            End If
        Next
        lbl_Found.Text = IIf(rows.Count = 0, "No device found: Connect starts simulation mode.", "Tick the adapters to connect.")
        ' Once shown, it is restacked to the front: under Mono a re-shown child stays behind.
        Me.BeginInvoke(New MethodInvoker(Sub()
                                              Me.SendToBack()
                                              Me.BringToFront()
                                          End Sub))
    End Sub

    Private Sub btn_Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Connect.Click
        For Each index As Integer In clb_Devices.CheckedIndices
            Device_Address_Temp(rows(index), 10) = -1
        Next
        Me.Hide()
        Add_Devices()
        If Simulation_Mode Then Load_Sim(0)
        First_Board = False
        For id As Integer = 0 To Num_Dev - 1
            Load_Default_Board(id)
        Next
    End Sub
End Class
