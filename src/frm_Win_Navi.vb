''' <summary>
''' Window navigator: lists the open device windows by caption; choosing one brings it to the front.
''' </summary>
Public Class frm_Win_Navi

    Public Sub Add_Win(ByVal caption As String)
        lst_Win.Items.Add(caption)
    End Sub

    ' A caption that is not listed is ignored.
    Public Sub Del_Win(ByVal caption As String)
        lst_Win.Items.Remove(caption)
    End Sub

    Private Sub lst_Win_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_Win.Click
        For Each child As Form In frm_Main.MdiChildren
            If child.Text = lst_Win.Text Then child.Activate()
        Next
    End Sub
End Class
