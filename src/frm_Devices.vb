' Placeholder, to be replaced.
Public Class frm_Devices : Inherits Form : End Class
