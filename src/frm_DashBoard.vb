''' <summary>
''' Dashboard: the fixed panel in the tools bar's place, brought to the front by the link bar's
''' Dashboard button (FileIO brings the tools bar back).
''' </summary>
Public Class frm_DashBoard
End Class
