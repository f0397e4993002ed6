Partial Class Frm_Facturation
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblAff_Feuille19 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille19 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille13 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille18 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille18 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille27 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille27 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille12 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille12 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille11 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille11 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille10 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille10 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille9 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille9 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille8 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille8 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille7 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille7 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille6 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille6 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents Chk_Etat5 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Etat4 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Etat3 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Etat2 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Etat1 As System.Windows.Forms.CheckBox
    Friend WithEvents IGridAJ As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents chkAffDetailMDO As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbGroupeMDO As System.Windows.Forms.ComboBox
    Friend WithEvents chkAffDetailDEP As System.Windows.Forms.CheckBox
    Friend WithEvents chkAffDetailAJU As System.Windows.Forms.CheckBox
    Friend WithEvents chkAffDetailPIECES As System.Windows.Forms.CheckBox
    Friend WithEvents tpPiecesProjets As System.Windows.Forms.TabPage
    Friend WithEvents IGridPIECES As TenTec.Windows.iGridLib.iGrid

End Class
