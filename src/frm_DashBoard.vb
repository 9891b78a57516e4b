' Placeholder, to be replaced.
Public Class frm_DashBoard : Inherits Form : End Class
