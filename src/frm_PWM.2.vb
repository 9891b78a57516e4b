Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

End Class
