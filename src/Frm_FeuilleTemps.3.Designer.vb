Partial Class Frm_FeuilleTemps
    Inherits System.Windows.Forms.Form

End Class
