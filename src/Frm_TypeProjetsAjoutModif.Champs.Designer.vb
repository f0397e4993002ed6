Partial Class Frm_TypeProjetsAjoutModif
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille0 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille2 As System.Windows.Forms.TextBox
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnEnregistrer As System.Windows.Forms.Button
    Friend WithEvents ChkBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_Feuille3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille17 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille16 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille15 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille14 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille13 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille12 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille11 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille10 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille9 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille8 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille7 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille6 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille5 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille4 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille32 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille31 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille30 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille29 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille28 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille27 As System.Windows.Forms.TextBox
End Class
