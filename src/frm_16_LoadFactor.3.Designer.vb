Partial Class frm_16_LoadFactor
    Inherits System.Windows.Forms.Form

End Class
