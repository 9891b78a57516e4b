' Placeholder, to be replaced.
Public Class frm_Registers : Inherits Form : End Class
