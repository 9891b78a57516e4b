' Placeholder, to be replaced.
Public Class frm_Splash : Inherits Form : End Class
