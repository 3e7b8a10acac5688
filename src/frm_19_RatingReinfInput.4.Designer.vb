Partial Class frm_19_RatingReinfInput
    Inherits System.Windows.Forms.Form

End Class
