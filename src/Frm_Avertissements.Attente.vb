' Build aid of branch w16 only, not the program's: stands for Frm_Avertissements (issue 17), whose
' date Frm_FeuilleTemps reads, until that form is in the build. Delete it when issue 17 lands.
Public Class Frm_Avertissements
    Inherits Form
    Public DateDebutPeriodeProbleme As Date
End Class
