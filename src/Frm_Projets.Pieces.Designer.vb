Partial Class Frm_Projets
    Inherits System.Windows.Forms.Form

    Friend WithEvents Chk_PrintDEP As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents tpPieces As System.Windows.Forms.TabPage
    Friend WithEvents dgvPiecesProjets As System.Windows.Forms.DataGridView
    Friend WithEvents btnModifierPiecesProjets As System.Windows.Forms.Button
    Friend WithEvents btnSupprimerPiecesProjets As System.Windows.Forms.Button
    Friend WithEvents btnAjouterPiecesProjets As System.Windows.Forms.Button
    Friend WithEvents Lbl_ProfitPIECES As System.Windows.Forms.Label
    Friend WithEvents Lbl_AFacturerPIECES As System.Windows.Forms.Label
    Friend WithEvents Lbl_FacturePIECES As System.Windows.Forms.Label
    Friend WithEvents Lbl_CoutPIECES As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_PrintPIECES As System.Windows.Forms.CheckBox
    Friend WithEvents chkAffCoutPIECES As System.Windows.Forms.CheckBox
    Friend WithEvents chkAffDetailPIECES As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnGenererFacture As System.Windows.Forms.Button
    Friend WithEvents btnAccesFacturation As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
