Partial Class Frm_Projets
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Projets))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.btnAjouter = New System.Windows.Forms.Button
        Me.btnSupprimer = New System.Windows.Forms.Button
        Me.btnModifier = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkBox_ProjetsFermes = New System.Windows.Forms.CheckBox
        Me.ChkBox_ProjetsEnCours = New System.Windows.Forms.CheckBox
        Me.Txt_Rech3 = New System.Windows.Forms.TextBox
        Me.Txt_Rech2 = New System.Windows.Forms.TextBox
        Me.Txt_Rech1 = New System.Windows.Forms.TextBox
        Me.Txt_Rech0 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech3 = New System.Windows.Forms.Label
        Me.LblAff_Rech2 = New System.Windows.Forms.Label
        Me.LblAff_Rech1 = New System.Windows.Forms.Label
        Me.LblAff_Rech0 = New System.Windows.Forms.Label
        Me.Lbl_Feuille7 = New System.Windows.Forms.Label
        Me.Lbl_Feuille8 = New System.Windows.Forms.Label
        Me.Lbl_Feuille9 = New System.Windows.Forms.Label
        Me.Lbl_RecCnt = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnGenererFacture = New System.Windows.Forms.Button
        Me.btnAccesFacturation = New System.Windows.Forms.Button
        Me.GroupBoxRentabilite = New System.Windows.Forms.GroupBox
        Me.Lbl_ProfitPIECES = New System.Windows.Forms.Label
        Me.Lbl_AFacturerPIECES = New System.Windows.Forms.Label
        Me.Lbl_FacturePIECES = New System.Windows.Forms.Label
        Me.Lbl_CoutPIECES = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Lbl_ProfitDEP = New System.Windows.Forms.Label
        Me.Lbl_ProfitMDO = New System.Windows.Forms.Label
        Me.Lbl_GrandTotalProfit = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Lbl_AFacturerDEP = New System.Windows.Forms.Label
        Me.Lbl_FactureDEP = New System.Windows.Forms.Label
        Me.Lbl_CoutDEP = New System.Windows.Forms.Label
        Me.Lbl_AFacturerMDO = New System.Windows.Forms.Label
        Me.Lbl_FactureMDO = New System.Windows.Forms.Label
        Me.Lbl_CoutMDO = New System.Windows.Forms.Label
        Me.Lbl_GrandTotalAFacturer = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Lbl_GrandTotalFacture = New System.Windows.Forms.Label
        Me.Lbl_GrandTotalCout = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Lbl_Feuille20 = New System.Windows.Forms.Label
        Me.LblAff_Feuille20 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblTempsEffectue = New System.Windows.Forms.Label
        Me.LblAff_TempsEffectue = New System.Windows.Forms.Label
        Me.lblTempsEstime = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblPCTEffectue = New System.Windows.Forms.Label
        Me.LblAff_PCTEffectue = New System.Windows.Forms.Label
        Me.Lbl_Feuille18 = New System.Windows.Forms.Label
        Me.LblAff_Feuille18 = New System.Windows.Forms.Label
        Me.Lbl_Feuille16 = New System.Windows.Forms.Label
        Me.LblAff_Feuille16 = New System.Windows.Forms.Label
        Me.Lbl_Feuille17 = New System.Windows.Forms.Label
        Me.LblAff_Feuille17 = New System.Windows.Forms.Label
        Me.Lbl_Feuille6 = New System.Windows.Forms.Label
        Me.Lbl_Feuille0 = New System.Windows.Forms.Label
        Me.Lbl_Feuille5 = New System.Windows.Forms.Label
        Me.Lbl_Feuille4 = New System.Windows.Forms.Label
        Me.Lbl_Feuille3 = New System.Windows.Forms.Label
        Me.Lbl_Feuille2 = New System.Windows.Forms.Label
        Me.Lbl_Feuille1 = New System.Windows.Forms.Label
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label
        Me.LblAff_Feuille5 = New System.Windows.Forms.Label
        Me.LblAff_Feuille4 = New System.Windows.Forms.Label
        Me.LblAff_Feuille3 = New System.Windows.Forms.Label
        Me.LblAff_Feuille2 = New System.Windows.Forms.Label
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Button3 = New System.Windows.Forms.Button
        Me.LblAff_Feuille15 = New System.Windows.Forms.Label
        Me.LblAff_Feuille14 = New System.Windows.Forms.Label
        Me.Lbl_Feuille14 = New System.Windows.Forms.Label
        Me.Lbl_Feuille15 = New System.Windows.Forms.Label
        Me.LblAff_Feuille13 = New System.Windows.Forms.Label
        Me.LblAff_Feuille12 = New System.Windows.Forms.Label
        Me.Lbl_Feuille12 = New System.Windows.Forms.Label
        Me.Lbl_Feuille13 = New System.Windows.Forms.Label
        Me.LblAff_Feuille11 = New System.Windows.Forms.Label
        Me.LblAff_Feuille10 = New System.Windows.Forms.Label
        Me.Lbl_Feuille10 = New System.Windows.Forms.Label
        Me.Lbl_Feuille11 = New System.Windows.Forms.Label
        Me.LblAff_Feuille9 = New System.Windows.Forms.Label
        Me.LblAff_Feuille8 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.Cmb_GroupMDO = New System.Windows.Forms.ComboBox
        Me.Lbl_Legende1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.IGrid1 = New TenTec.Windows.iGridLib.iGrid
        Me.IGrid1DefaultCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid1DefaultColHdrStyle = New TenTec.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid1RowTextColCellStyle = New TenTec.Windows.iGridLib.iGCellStyle(True)
        Me.DataGridViewCompil = New System.Windows.Forms.DataGridView
        Me.lblTempsInclSuppl = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblCoutCourant = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tpPieces = New System.Windows.Forms.TabPage
        Me.Button4 = New System.Windows.Forms.Button
        Me.dgvPiecesProjets = New System.Windows.Forms.DataGridView
        Me.btnModifierPiecesProjets = New System.Windows.Forms.Button
        Me.btnSupprimerPiecesProjets = New System.Windows.Forms.Button
        Me.btnAjouterPiecesProjets = New System.Windows.Forms.Button
        Me.TabDepenses = New System.Windows.Forms.TabPage
        Me.Lbl_Legende2 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.DataGridViewDEP = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnModifierDEP = New System.Windows.Forms.Button
        Me.btnSupprimerDEP = New System.Windows.Forms.Button
        Me.btnAjouterDEP = New System.Windows.Forms.Button
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnOpenFileImage = New System.Windows.Forms.Button
        Me.DataGridViewImages = New System.Windows.Forms.DataGridView
        Me.btnModifierImage = New System.Windows.Forms.Button
        Me.btnSupprimerImage = New System.Windows.Forms.Button
        Me.btnAjouterImage = New System.Windows.Forms.Button
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.btnOpenFileDoc = New System.Windows.Forms.Button
        Me.DataGridViewDocuments = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnModifierDocuments = New System.Windows.Forms.Button
        Me.btnSupprimerDocuments = New System.Windows.Forms.Button
        Me.btnAjouterDocuments = New System.Windows.Forms.Button
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Chk_PrintPIECES = New System.Windows.Forms.CheckBox
        Me.chkAffCoutPIECES = New System.Windows.Forms.CheckBox
        Me.chkAffDetailPIECES = New System.Windows.Forms.CheckBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnShow = New System.Windows.Forms.Button
        Me.GroupBoxPrintDEP = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CmbGroupeDEP = New System.Windows.Forms.ComboBox
        Me.Chk_PrintDEP = New System.Windows.Forms.CheckBox
        Me.chkAffCoutDEP = New System.Windows.Forms.CheckBox
        Me.chkAffDetailDEP = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkAffDetailMDO = New System.Windows.Forms.CheckBox
        Me.chkAffCoutMDO = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnDetailTemps = New System.Windows.Forms.Button
        Me.lblCritActivite = New System.Windows.Forms.Label
        Me.lblCritPeriode = New System.Windows.Forms.Label
        Me.lblCritEmpl = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Chk_PrintMDO = New System.Windows.Forms.CheckBox
        Me.btnRestaurer = New System.Windows.Forms.Button
        Me.btnQuitter = New System.Windows.Forms.Button
        Me.btnSupprimerDef = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnPrintRevDep = New System.Windows.Forms.Button
        Me.btnShowRevDep = New System.Windows.Forms.Button
        Me.Lbl_TotalREV = New System.Windows.Forms.Label
        Me.Lbl_AffTotalREV = New System.Windows.Forms.Label
        Me.DataGridViewREV = New System.Windows.Forms.DataGridView
        Me.btnModifierREV = New System.Windows.Forms.Button
        Me.btnSupprimerREV = New System.Windows.Forms.Button
        Me.btnAjouterREV = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBoxRentabilite.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.IGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewCompil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpPieces.SuspendLayout()
        CType(Me.dgvPiecesProjets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDepenses.SuspendLayout()
        CType(Me.DataGridViewDEP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGridViewImages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridViewDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxPrintDEP.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridViewREV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        'btnAjouter
        resources.ApplyResources(Me.btnAjouter, "btnAjouter")
        Me.btnAjouter.Name = "btnAjouter"
        Me.btnAjouter.UseVisualStyleBackColor = True
        'btnSupprimer
        resources.ApplyResources(Me.btnSupprimer, "btnSupprimer")
        Me.btnSupprimer.Name = "btnSupprimer"
        Me.btnSupprimer.UseVisualStyleBackColor = True
        'btnModifier
        resources.ApplyResources(Me.btnModifier, "btnModifier")
        Me.btnModifier.Name = "btnModifier"
        Me.btnModifier.UseVisualStyleBackColor = True
        'DataGridView1
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        'GroupBox1
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.ChkBox_ProjetsFermes)
        Me.GroupBox1.Controls.Add(Me.ChkBox_ProjetsEnCours)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech3)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech2)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech1)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech0)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech3)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech2)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech1)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        'ChkBox_ProjetsFermes
        resources.ApplyResources(Me.ChkBox_ProjetsFermes, "ChkBox_ProjetsFermes")
        Me.ChkBox_ProjetsFermes.BackColor = System.Drawing.Color.Red
        Me.ChkBox_ProjetsFermes.Name = "ChkBox_ProjetsFermes"
        Me.ChkBox_ProjetsFermes.UseVisualStyleBackColor = False
        'ChkBox_ProjetsEnCours
        resources.ApplyResources(Me.ChkBox_ProjetsEnCours, "ChkBox_ProjetsEnCours")
        Me.ChkBox_ProjetsEnCours.Checked = True
        Me.ChkBox_ProjetsEnCours.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBox_ProjetsEnCours.Name = "ChkBox_ProjetsEnCours"
        Me.ChkBox_ProjetsEnCours.UseVisualStyleBackColor = True
        'Txt_Rech3
        resources.ApplyResources(Me.Txt_Rech3, "Txt_Rech3")
        Me.Txt_Rech3.Name = "Txt_Rech3"
        'Txt_Rech2
        resources.ApplyResources(Me.Txt_Rech2, "Txt_Rech2")
        Me.Txt_Rech2.Name = "Txt_Rech2"
        'Txt_Rech1
        resources.ApplyResources(Me.Txt_Rech1, "Txt_Rech1")
        Me.Txt_Rech1.Name = "Txt_Rech1"
        'Txt_Rech0
        resources.ApplyResources(Me.Txt_Rech0, "Txt_Rech0")
        Me.Txt_Rech0.Name = "Txt_Rech0"
        'LblAff_Rech3
        resources.ApplyResources(Me.LblAff_Rech3, "LblAff_Rech3")
        Me.LblAff_Rech3.Name = "LblAff_Rech3"
        'LblAff_Rech2
        resources.ApplyResources(Me.LblAff_Rech2, "LblAff_Rech2")
        Me.LblAff_Rech2.Name = "LblAff_Rech2"
        'LblAff_Rech1
        resources.ApplyResources(Me.LblAff_Rech1, "LblAff_Rech1")
        Me.LblAff_Rech1.Name = "LblAff_Rech1"
        'LblAff_Rech0
        resources.ApplyResources(Me.LblAff_Rech0, "LblAff_Rech0")
        Me.LblAff_Rech0.Name = "LblAff_Rech0"
        'Lbl_Feuille7
        resources.ApplyResources(Me.Lbl_Feuille7, "Lbl_Feuille7")
        Me.Lbl_Feuille7.ForeColor = System.Drawing.Color.Red
        Me.Lbl_Feuille7.Name = "Lbl_Feuille7"
        'Lbl_Feuille8
        resources.ApplyResources(Me.Lbl_Feuille8, "Lbl_Feuille8")
        Me.Lbl_Feuille8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille8.Name = "Lbl_Feuille8"
        'Lbl_Feuille9
        Me.Lbl_Feuille9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille9, "Lbl_Feuille9")
        Me.Lbl_Feuille9.Name = "Lbl_Feuille9"
        'Lbl_RecCnt
        resources.ApplyResources(Me.Lbl_RecCnt, "Lbl_RecCnt")
        Me.Lbl_RecCnt.Name = "Lbl_RecCnt"
        'TabControl1
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.tpPieces)
        Me.TabControl1.Controls.Add(Me.TabDepenses)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        'TabPage1
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBoxRentabilite)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille20)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille20)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.lblTempsEffectue)
        Me.TabPage1.Controls.Add(Me.LblAff_TempsEffectue)
        Me.TabPage1.Controls.Add(Me.lblTempsEstime)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.lblPCTEffectue)
        Me.TabPage1.Controls.Add(Me.LblAff_PCTEffectue)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille18)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille18)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille16)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille16)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille17)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille17)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille6)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille0)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille5)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille4)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille3)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille2)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille1)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille0)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille5)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille4)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille3)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille2)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        'GroupBox6
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Controls.Add(Me.btnGenererFacture)
        Me.GroupBox6.Controls.Add(Me.btnAccesFacturation)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        'btnGenererFacture
        resources.ApplyResources(Me.btnGenererFacture, "btnGenererFacture")
        Me.btnGenererFacture.Name = "btnGenererFacture"
        Me.btnGenererFacture.UseVisualStyleBackColor = True
        'btnAccesFacturation
        resources.ApplyResources(Me.btnAccesFacturation, "btnAccesFacturation")
        Me.btnAccesFacturation.Name = "btnAccesFacturation"
        Me.btnAccesFacturation.UseVisualStyleBackColor = True
        'GroupBoxRentabilite
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_ProfitPIECES)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_AFacturerPIECES)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_FacturePIECES)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_CoutPIECES)
        Me.GroupBoxRentabilite.Controls.Add(Me.Label22)
        Me.GroupBoxRentabilite.Controls.Add(Me.TextBox1)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_ProfitDEP)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_ProfitMDO)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_GrandTotalProfit)
        Me.GroupBoxRentabilite.Controls.Add(Me.Label12)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_AFacturerDEP)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_FactureDEP)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_CoutDEP)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_AFacturerMDO)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_FactureMDO)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_CoutMDO)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_GrandTotalAFacturer)
        Me.GroupBoxRentabilite.Controls.Add(Me.Label18)
        Me.GroupBoxRentabilite.Controls.Add(Me.Label17)
        Me.GroupBoxRentabilite.Controls.Add(Me.Label16)
        Me.GroupBoxRentabilite.Controls.Add(Me.Label15)
        Me.GroupBoxRentabilite.Controls.Add(Me.Label44)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_GrandTotalFacture)
        Me.GroupBoxRentabilite.Controls.Add(Me.Lbl_GrandTotalCout)
        Me.GroupBoxRentabilite.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.GroupBoxRentabilite, "GroupBoxRentabilite")
        Me.GroupBoxRentabilite.Name = "GroupBoxRentabilite"
        Me.GroupBoxRentabilite.TabStop = False
        'Lbl_ProfitPIECES
        resources.ApplyResources(Me.Lbl_ProfitPIECES, "Lbl_ProfitPIECES")
        Me.Lbl_ProfitPIECES.Name = "Lbl_ProfitPIECES"
        'Lbl_AFacturerPIECES
        resources.ApplyResources(Me.Lbl_AFacturerPIECES, "Lbl_AFacturerPIECES")
        Me.Lbl_AFacturerPIECES.Name = "Lbl_AFacturerPIECES"
        'Lbl_FacturePIECES
        resources.ApplyResources(Me.Lbl_FacturePIECES, "Lbl_FacturePIECES")
        Me.Lbl_FacturePIECES.Name = "Lbl_FacturePIECES"
        'Lbl_CoutPIECES
        resources.ApplyResources(Me.Lbl_CoutPIECES, "Lbl_CoutPIECES")
        Me.Lbl_CoutPIECES.Name = "Lbl_CoutPIECES"
        'Label22
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        'TextBox1
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        'Lbl_ProfitDEP
        resources.ApplyResources(Me.Lbl_ProfitDEP, "Lbl_ProfitDEP")
        Me.Lbl_ProfitDEP.Name = "Lbl_ProfitDEP"
        'Lbl_ProfitMDO
        resources.ApplyResources(Me.Lbl_ProfitMDO, "Lbl_ProfitMDO")
        Me.Lbl_ProfitMDO.Name = "Lbl_ProfitMDO"
        'Lbl_GrandTotalProfit
        resources.ApplyResources(Me.Lbl_GrandTotalProfit, "Lbl_GrandTotalProfit")
        Me.Lbl_GrandTotalProfit.Name = "Lbl_GrandTotalProfit"
        'Label12
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        'Lbl_AFacturerDEP
        resources.ApplyResources(Me.Lbl_AFacturerDEP, "Lbl_AFacturerDEP")
        Me.Lbl_AFacturerDEP.Name = "Lbl_AFacturerDEP"
        'Lbl_FactureDEP
        resources.ApplyResources(Me.Lbl_FactureDEP, "Lbl_FactureDEP")
        Me.Lbl_FactureDEP.Name = "Lbl_FactureDEP"
        'Lbl_CoutDEP
        resources.ApplyResources(Me.Lbl_CoutDEP, "Lbl_CoutDEP")
        Me.Lbl_CoutDEP.Name = "Lbl_CoutDEP"
        'Lbl_AFacturerMDO
        resources.ApplyResources(Me.Lbl_AFacturerMDO, "Lbl_AFacturerMDO")
        Me.Lbl_AFacturerMDO.Name = "Lbl_AFacturerMDO"
        'Lbl_FactureMDO
        resources.ApplyResources(Me.Lbl_FactureMDO, "Lbl_FactureMDO")
        Me.Lbl_FactureMDO.Name = "Lbl_FactureMDO"
        'Lbl_CoutMDO
        resources.ApplyResources(Me.Lbl_CoutMDO, "Lbl_CoutMDO")
        Me.Lbl_CoutMDO.Name = "Lbl_CoutMDO"
        'Lbl_GrandTotalAFacturer
        resources.ApplyResources(Me.Lbl_GrandTotalAFacturer, "Lbl_GrandTotalAFacturer")
        Me.Lbl_GrandTotalAFacturer.Name = "Lbl_GrandTotalAFacturer"
        'Label18
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        'Label17
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        'Label16
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        'Label15
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        'Label44
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        'Lbl_GrandTotalFacture
        resources.ApplyResources(Me.Lbl_GrandTotalFacture, "Lbl_GrandTotalFacture")
        Me.Lbl_GrandTotalFacture.Name = "Lbl_GrandTotalFacture"
        'Lbl_GrandTotalCout
        resources.ApplyResources(Me.Lbl_GrandTotalCout, "Lbl_GrandTotalCout")
        Me.Lbl_GrandTotalCout.Name = "Lbl_GrandTotalCout"
        'Label11
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        'Button2
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        'Lbl_Feuille20
        Me.Lbl_Feuille20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille20, "Lbl_Feuille20")
        Me.Lbl_Feuille20.Name = "Lbl_Feuille20"
        'LblAff_Feuille20
        resources.ApplyResources(Me.LblAff_Feuille20, "LblAff_Feuille20")
        Me.LblAff_Feuille20.Name = "LblAff_Feuille20"
        'Label9
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        'Label8
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        'Label7
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        'lblTempsEffectue
        Me.lblTempsEffectue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblTempsEffectue, "lblTempsEffectue")
        Me.lblTempsEffectue.Name = "lblTempsEffectue"
        'LblAff_TempsEffectue
        resources.ApplyResources(Me.LblAff_TempsEffectue, "LblAff_TempsEffectue")
        Me.LblAff_TempsEffectue.Name = "LblAff_TempsEffectue"
        'lblTempsEstime
        resources.ApplyResources(Me.lblTempsEstime, "lblTempsEstime")
        Me.lblTempsEstime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTempsEstime.Name = "lblTempsEstime"
        'Label5
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        'lblPCTEffectue
        Me.lblPCTEffectue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblPCTEffectue, "lblPCTEffectue")
        Me.lblPCTEffectue.Name = "lblPCTEffectue"
        'LblAff_PCTEffectue
        resources.ApplyResources(Me.LblAff_PCTEffectue, "LblAff_PCTEffectue")
        Me.LblAff_PCTEffectue.Name = "LblAff_PCTEffectue"
        'Lbl_Feuille18
        Me.Lbl_Feuille18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille18, "Lbl_Feuille18")
        Me.Lbl_Feuille18.Name = "Lbl_Feuille18"
        'LblAff_Feuille18
        resources.ApplyResources(Me.LblAff_Feuille18, "LblAff_Feuille18")
        Me.LblAff_Feuille18.Name = "LblAff_Feuille18"
        'Lbl_Feuille16
        resources.ApplyResources(Me.Lbl_Feuille16, "Lbl_Feuille16")
        Me.Lbl_Feuille16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille16.Name = "Lbl_Feuille16"
        'LblAff_Feuille16
        resources.ApplyResources(Me.LblAff_Feuille16, "LblAff_Feuille16")
        Me.LblAff_Feuille16.Name = "LblAff_Feuille16"
        'Lbl_Feuille17
        resources.ApplyResources(Me.Lbl_Feuille17, "Lbl_Feuille17")
        Me.Lbl_Feuille17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille17.Name = "Lbl_Feuille17"
        'LblAff_Feuille17
        resources.ApplyResources(Me.LblAff_Feuille17, "LblAff_Feuille17")
        Me.LblAff_Feuille17.Name = "LblAff_Feuille17"
        'Lbl_Feuille6
        resources.ApplyResources(Me.Lbl_Feuille6, "Lbl_Feuille6")
        Me.Lbl_Feuille6.ForeColor = System.Drawing.Color.Red
        Me.Lbl_Feuille6.Name = "Lbl_Feuille6"
        'Lbl_Feuille0
        Me.Lbl_Feuille0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille0, "Lbl_Feuille0")
        Me.Lbl_Feuille0.Name = "Lbl_Feuille0"
        'Lbl_Feuille5
        resources.ApplyResources(Me.Lbl_Feuille5, "Lbl_Feuille5")
        Me.Lbl_Feuille5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille5.Name = "Lbl_Feuille5"
        'Lbl_Feuille4
        resources.ApplyResources(Me.Lbl_Feuille4, "Lbl_Feuille4")
        Me.Lbl_Feuille4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille4.Name = "Lbl_Feuille4"
        'Lbl_Feuille3
        Me.Lbl_Feuille3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille3, "Lbl_Feuille3")
        Me.Lbl_Feuille3.Name = "Lbl_Feuille3"
        'Lbl_Feuille2
        resources.ApplyResources(Me.Lbl_Feuille2, "Lbl_Feuille2")
        Me.Lbl_Feuille2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille2.Name = "Lbl_Feuille2"
        'Lbl_Feuille1
        Me.Lbl_Feuille1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille1, "Lbl_Feuille1")
        Me.Lbl_Feuille1.Name = "Lbl_Feuille1"
        'LblAff_Feuille0
        resources.ApplyResources(Me.LblAff_Feuille0, "LblAff_Feuille0")
        Me.LblAff_Feuille0.Name = "LblAff_Feuille0"
        'LblAff_Feuille5
        resources.ApplyResources(Me.LblAff_Feuille5, "LblAff_Feuille5")
        Me.LblAff_Feuille5.Name = "LblAff_Feuille5"
        'LblAff_Feuille4
        resources.ApplyResources(Me.LblAff_Feuille4, "LblAff_Feuille4")
        Me.LblAff_Feuille4.Name = "LblAff_Feuille4"
        'LblAff_Feuille3
        resources.ApplyResources(Me.LblAff_Feuille3, "LblAff_Feuille3")
        Me.LblAff_Feuille3.Name = "LblAff_Feuille3"
        'LblAff_Feuille2
        resources.ApplyResources(Me.LblAff_Feuille2, "LblAff_Feuille2")
        Me.LblAff_Feuille2.Name = "LblAff_Feuille2"
        'LblAff_Feuille1
        resources.ApplyResources(Me.LblAff_Feuille1, "LblAff_Feuille1")
        Me.LblAff_Feuille1.Name = "LblAff_Feuille1"
        'TabPage2
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille15)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille14)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille14)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille15)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille13)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille12)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille12)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille13)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille11)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille10)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille10)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille11)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille9)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille8)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille8)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille9)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille7)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        'Button3
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        'LblAff_Feuille15
        resources.ApplyResources(Me.LblAff_Feuille15, "LblAff_Feuille15")
        Me.LblAff_Feuille15.Name = "LblAff_Feuille15"
        'LblAff_Feuille14
        resources.ApplyResources(Me.LblAff_Feuille14, "LblAff_Feuille14")
        Me.LblAff_Feuille14.Name = "LblAff_Feuille14"
        'Lbl_Feuille14
        resources.ApplyResources(Me.Lbl_Feuille14, "Lbl_Feuille14")
        Me.Lbl_Feuille14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille14.Name = "Lbl_Feuille14"
        'Lbl_Feuille15
        Me.Lbl_Feuille15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille15, "Lbl_Feuille15")
        Me.Lbl_Feuille15.Name = "Lbl_Feuille15"
        'LblAff_Feuille13
        resources.ApplyResources(Me.LblAff_Feuille13, "LblAff_Feuille13")
        Me.LblAff_Feuille13.Name = "LblAff_Feuille13"
        'LblAff_Feuille12
        resources.ApplyResources(Me.LblAff_Feuille12, "LblAff_Feuille12")
        Me.LblAff_Feuille12.Name = "LblAff_Feuille12"
        'Lbl_Feuille12
        resources.ApplyResources(Me.Lbl_Feuille12, "Lbl_Feuille12")
        Me.Lbl_Feuille12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille12.Name = "Lbl_Feuille12"
        'Lbl_Feuille13
        resources.ApplyResources(Me.Lbl_Feuille13, "Lbl_Feuille13")
        Me.Lbl_Feuille13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille13.Name = "Lbl_Feuille13"
        'LblAff_Feuille11
        resources.ApplyResources(Me.LblAff_Feuille11, "LblAff_Feuille11")
        Me.LblAff_Feuille11.Name = "LblAff_Feuille11"
        'LblAff_Feuille10
        resources.ApplyResources(Me.LblAff_Feuille10, "LblAff_Feuille10")
        Me.LblAff_Feuille10.Name = "LblAff_Feuille10"
        'Lbl_Feuille10
        resources.ApplyResources(Me.Lbl_Feuille10, "Lbl_Feuille10")
        Me.Lbl_Feuille10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille10.Name = "Lbl_Feuille10"
        'Lbl_Feuille11
        resources.ApplyResources(Me.Lbl_Feuille11, "Lbl_Feuille11")
        Me.Lbl_Feuille11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille11.Name = "Lbl_Feuille11"
        'LblAff_Feuille9
        resources.ApplyResources(Me.LblAff_Feuille9, "LblAff_Feuille9")
        Me.LblAff_Feuille9.Name = "LblAff_Feuille9"
        'LblAff_Feuille8
        resources.ApplyResources(Me.LblAff_Feuille8, "LblAff_Feuille8")
        Me.LblAff_Feuille8.Name = "LblAff_Feuille8"
        'TabPage3
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Cmb_GroupMDO)
        Me.TabPage3.Controls.Add(Me.Lbl_Legende1)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.IGrid1)
        Me.TabPage3.Controls.Add(Me.DataGridViewCompil)
        Me.TabPage3.Controls.Add(Me.lblTempsInclSuppl)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.lblCoutCourant)
        Me.TabPage3.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        'Label4
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        'Cmb_GroupMDO
        Me.Cmb_GroupMDO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_GroupMDO.FormattingEnabled = True
        Me.Cmb_GroupMDO.Items.AddRange(New Object() {resources.GetString("Cmb_GroupMDO.Items"), resources.GetString("Cmb_GroupMDO.Items1"), resources.GetString("Cmb_GroupMDO.Items2")})
        resources.ApplyResources(Me.Cmb_GroupMDO, "Cmb_GroupMDO")
        Me.Cmb_GroupMDO.Name = "Cmb_GroupMDO"
        'Lbl_Legende1
        resources.ApplyResources(Me.Lbl_Legende1, "Lbl_Legende1")
        Me.Lbl_Legende1.Name = "Lbl_Legende1"
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.LightGreen
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        'IGrid1
        resources.ApplyResources(Me.IGrid1, "IGrid1")
        Me.IGrid1.DefaultCol.CellStyle = Me.IGrid1DefaultCellStyle
        Me.IGrid1.DefaultCol.ColHdrStyle = Me.IGrid1DefaultColHdrStyle
        Me.IGrid1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IGrid1.Header.Height = CType(resources.GetObject("IGrid1.Header.Height"), Integer)
        Me.IGrid1.Name = "IGrid1"
        Me.IGrid1.RowTextCol.CellStyle = Me.IGrid1RowTextColCellStyle
        Me.IGrid1.TreeLines.Color = System.Drawing.SystemColors.WindowText
        Me.IGrid1.UIStrings.SearchWindowLabelNext = resources.GetString("IGrid1.UIStrings.SearchWindowLabelNext")
        Me.IGrid1.UIStrings.SearchWindowLabelPrev = resources.GetString("IGrid1.UIStrings.SearchWindowLabelPrev")
        'DataGridViewCompil
        Me.DataGridViewCompil.AllowUserToAddRows = False
        Me.DataGridViewCompil.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.DataGridViewCompil, "DataGridViewCompil")
        Me.DataGridViewCompil.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewCompil.Name = "DataGridViewCompil"
        Me.DataGridViewCompil.ReadOnly = True
        Me.DataGridViewCompil.RowHeadersVisible = False
        Me.DataGridViewCompil.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        'lblTempsInclSuppl
        resources.ApplyResources(Me.lblTempsInclSuppl, "lblTempsInclSuppl")
        Me.lblTempsInclSuppl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTempsInclSuppl.Name = "lblTempsInclSuppl"
        'Label3
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        'lblCoutCourant
        resources.ApplyResources(Me.lblCoutCourant, "lblCoutCourant")
        Me.lblCoutCourant.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoutCourant.Name = "lblCoutCourant"
        'Label6
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        'tpPieces
        Me.tpPieces.Controls.Add(Me.Button4)
        Me.tpPieces.Controls.Add(Me.dgvPiecesProjets)
        Me.tpPieces.Controls.Add(Me.btnModifierPiecesProjets)
        Me.tpPieces.Controls.Add(Me.btnSupprimerPiecesProjets)
        Me.tpPieces.Controls.Add(Me.btnAjouterPiecesProjets)
        resources.ApplyResources(Me.tpPieces, "tpPieces")
        Me.tpPieces.Name = "tpPieces"
        Me.tpPieces.UseVisualStyleBackColor = True
        'Button4
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        'dgvPiecesProjets
        Me.dgvPiecesProjets.AllowUserToAddRows = False
        Me.dgvPiecesProjets.AllowUserToDeleteRows = False
        Me.dgvPiecesProjets.AllowUserToResizeRows = False
        resources.ApplyResources(Me.dgvPiecesProjets, "dgvPiecesProjets")
        Me.dgvPiecesProjets.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPiecesProjets.Name = "dgvPiecesProjets"
        Me.dgvPiecesProjets.ReadOnly = True
        Me.dgvPiecesProjets.RowHeadersVisible = False
        Me.dgvPiecesProjets.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        'btnModifierPiecesProjets
        resources.ApplyResources(Me.btnModifierPiecesProjets, "btnModifierPiecesProjets")
        Me.btnModifierPiecesProjets.Name = "btnModifierPiecesProjets"
        Me.btnModifierPiecesProjets.UseVisualStyleBackColor = True
        'btnSupprimerPiecesProjets
        resources.ApplyResources(Me.btnSupprimerPiecesProjets, "btnSupprimerPiecesProjets")
        Me.btnSupprimerPiecesProjets.Name = "btnSupprimerPiecesProjets"
        Me.btnSupprimerPiecesProjets.UseVisualStyleBackColor = True
        'btnAjouterPiecesProjets
        resources.ApplyResources(Me.btnAjouterPiecesProjets, "btnAjouterPiecesProjets")
        Me.btnAjouterPiecesProjets.Name = "btnAjouterPiecesProjets"
        Me.btnAjouterPiecesProjets.UseVisualStyleBackColor = True
        'TabDepenses
        Me.TabDepenses.Controls.Add(Me.Lbl_Legende2)
        Me.TabDepenses.Controls.Add(Me.Label13)
        Me.TabDepenses.Controls.Add(Me.DataGridViewDEP)
        Me.TabDepenses.Controls.Add(Me.btnModifierDEP)
        Me.TabDepenses.Controls.Add(Me.btnSupprimerDEP)
        Me.TabDepenses.Controls.Add(Me.btnAjouterDEP)
        resources.ApplyResources(Me.TabDepenses, "TabDepenses")
        Me.TabDepenses.Name = "TabDepenses"
        Me.TabDepenses.UseVisualStyleBackColor = True
        'Lbl_Legende2
        resources.ApplyResources(Me.Lbl_Legende2, "Lbl_Legende2")
        Me.Lbl_Legende2.Name = "Lbl_Legende2"
        'Label13
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.LightGreen
        Me.Label13.Name = "Label13"
        'DataGridViewDEP
        Me.DataGridViewDEP.AllowUserToAddRows = False
        Me.DataGridViewDEP.AllowUserToDeleteRows = False
        Me.DataGridViewDEP.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridViewDEP, "DataGridViewDEP")
        Me.DataGridViewDEP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewDEP.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridViewDEP.Name = "DataGridViewDEP"
        Me.DataGridViewDEP.ReadOnly = True
        Me.DataGridViewDEP.RowHeadersVisible = False
        Me.DataGridViewDEP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        'ToolStripMenuItem5
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
        'btnModifierDEP
        resources.ApplyResources(Me.btnModifierDEP, "btnModifierDEP")
        Me.btnModifierDEP.Name = "btnModifierDEP"
        Me.btnModifierDEP.UseVisualStyleBackColor = True
        'btnSupprimerDEP
        resources.ApplyResources(Me.btnSupprimerDEP, "btnSupprimerDEP")
        Me.btnSupprimerDEP.Name = "btnSupprimerDEP"
        Me.btnSupprimerDEP.UseVisualStyleBackColor = True
        'btnAjouterDEP
        resources.ApplyResources(Me.btnAjouterDEP, "btnAjouterDEP")
        Me.btnAjouterDEP.Name = "btnAjouterDEP"
        Me.btnAjouterDEP.UseVisualStyleBackColor = True
        'TabPage4
        Me.TabPage4.Controls.Add(Me.btnOpenFileImage)
        Me.TabPage4.Controls.Add(Me.DataGridViewImages)
        Me.TabPage4.Controls.Add(Me.btnModifierImage)
        Me.TabPage4.Controls.Add(Me.btnSupprimerImage)
        Me.TabPage4.Controls.Add(Me.btnAjouterImage)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        'btnOpenFileImage
        resources.ApplyResources(Me.btnOpenFileImage, "btnOpenFileImage")
        Me.btnOpenFileImage.Name = "btnOpenFileImage"
        Me.btnOpenFileImage.UseVisualStyleBackColor = True
        'DataGridViewImages
        Me.DataGridViewImages.AllowUserToAddRows = False
        Me.DataGridViewImages.AllowUserToDeleteRows = False
        Me.DataGridViewImages.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridViewImages, "DataGridViewImages")
        Me.DataGridViewImages.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewImages.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridViewImages.Name = "DataGridViewImages"
        Me.DataGridViewImages.ReadOnly = True
        Me.DataGridViewImages.RowHeadersVisible = False
        Me.DataGridViewImages.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        'btnModifierImage
        resources.ApplyResources(Me.btnModifierImage, "btnModifierImage")
        Me.btnModifierImage.Name = "btnModifierImage"
        Me.btnModifierImage.UseVisualStyleBackColor = True
        'btnSupprimerImage
        resources.ApplyResources(Me.btnSupprimerImage, "btnSupprimerImage")
        Me.btnSupprimerImage.Name = "btnSupprimerImage"
        Me.btnSupprimerImage.UseVisualStyleBackColor = True
        'btnAjouterImage
        resources.ApplyResources(Me.btnAjouterImage, "btnAjouterImage")
        Me.btnAjouterImage.Name = "btnAjouterImage"
        Me.btnAjouterImage.UseVisualStyleBackColor = True
        'TabPage5
        Me.TabPage5.Controls.Add(Me.btnOpenFileDoc)
        Me.TabPage5.Controls.Add(Me.DataGridViewDocuments)
        Me.TabPage5.Controls.Add(Me.btnModifierDocuments)
        Me.TabPage5.Controls.Add(Me.btnSupprimerDocuments)
        Me.TabPage5.Controls.Add(Me.btnAjouterDocuments)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        'btnOpenFileDoc
        resources.ApplyResources(Me.btnOpenFileDoc, "btnOpenFileDoc")
        Me.btnOpenFileDoc.Name = "btnOpenFileDoc"
        Me.btnOpenFileDoc.UseVisualStyleBackColor = True
        'DataGridViewDocuments
        Me.DataGridViewDocuments.AllowUserToAddRows = False
        Me.DataGridViewDocuments.AllowUserToDeleteRows = False
        Me.DataGridViewDocuments.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridViewDocuments, "DataGridViewDocuments")
        Me.DataGridViewDocuments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewDocuments.ContextMenuStrip = Me.ContextMenuStrip2
        Me.DataGridViewDocuments.Name = "DataGridViewDocuments"
        Me.DataGridViewDocuments.ReadOnly = True
        Me.DataGridViewDocuments.RowHeadersVisible = False
        Me.DataGridViewDocuments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        'ContextMenuStrip2
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.ShowImageMargin = False
        resources.ApplyResources(Me.ContextMenuStrip2, "ContextMenuStrip2")
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        'btnModifierDocuments
        resources.ApplyResources(Me.btnModifierDocuments, "btnModifierDocuments")
        Me.btnModifierDocuments.Name = "btnModifierDocuments"
        Me.btnModifierDocuments.UseVisualStyleBackColor = True
        'btnSupprimerDocuments
        resources.ApplyResources(Me.btnSupprimerDocuments, "btnSupprimerDocuments")
        Me.btnSupprimerDocuments.Name = "btnSupprimerDocuments"
        Me.btnSupprimerDocuments.UseVisualStyleBackColor = True
        'btnAjouterDocuments
        resources.ApplyResources(Me.btnAjouterDocuments, "btnAjouterDocuments")
        Me.btnAjouterDocuments.Name = "btnAjouterDocuments"
        Me.btnAjouterDocuments.UseVisualStyleBackColor = True
        'TabPage6
        Me.TabPage6.Controls.Add(Me.GroupBox2)
        Me.TabPage6.Controls.Add(Me.btnPrint)
        Me.TabPage6.Controls.Add(Me.btnShow)
        Me.TabPage6.Controls.Add(Me.GroupBoxPrintDEP)
        Me.TabPage6.Controls.Add(Me.GroupBox5)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Chk_PrintPIECES)
        Me.GroupBox2.Controls.Add(Me.chkAffCoutPIECES)
        Me.GroupBox2.Controls.Add(Me.chkAffDetailPIECES)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        'Chk_PrintPIECES
        resources.ApplyResources(Me.Chk_PrintPIECES, "Chk_PrintPIECES")
        Me.Chk_PrintPIECES.Checked = True
        Me.Chk_PrintPIECES.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_PrintPIECES.Name = "Chk_PrintPIECES"
        Me.Chk_PrintPIECES.UseVisualStyleBackColor = True
        'chkAffCoutPIECES
        resources.ApplyResources(Me.chkAffCoutPIECES, "chkAffCoutPIECES")
        Me.chkAffCoutPIECES.Checked = True
        Me.chkAffCoutPIECES.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAffCoutPIECES.Name = "chkAffCoutPIECES"
        Me.chkAffCoutPIECES.UseVisualStyleBackColor = True
        'chkAffDetailPIECES
        resources.ApplyResources(Me.chkAffDetailPIECES, "chkAffDetailPIECES")
        Me.chkAffDetailPIECES.Checked = True
        Me.chkAffDetailPIECES.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAffDetailPIECES.Name = "chkAffDetailPIECES"
        Me.chkAffDetailPIECES.UseVisualStyleBackColor = True
        'btnPrint
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.UseVisualStyleBackColor = True
        'btnShow
        resources.ApplyResources(Me.btnShow, "btnShow")
        Me.btnShow.Name = "btnShow"
        Me.btnShow.UseVisualStyleBackColor = True
        'GroupBoxPrintDEP
        Me.GroupBoxPrintDEP.Controls.Add(Me.Label10)
        Me.GroupBoxPrintDEP.Controls.Add(Me.CmbGroupeDEP)
        Me.GroupBoxPrintDEP.Controls.Add(Me.Chk_PrintDEP)
        Me.GroupBoxPrintDEP.Controls.Add(Me.chkAffCoutDEP)
        Me.GroupBoxPrintDEP.Controls.Add(Me.chkAffDetailDEP)
        resources.ApplyResources(Me.GroupBoxPrintDEP, "GroupBoxPrintDEP")
        Me.GroupBoxPrintDEP.Name = "GroupBoxPrintDEP"
        Me.GroupBoxPrintDEP.TabStop = False
        'Label10
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        'CmbGroupeDEP
        Me.CmbGroupeDEP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGroupeDEP.FormattingEnabled = True
        Me.CmbGroupeDEP.Items.AddRange(New Object() {resources.GetString("CmbGroupeDEP.Items"), resources.GetString("CmbGroupeDEP.Items1"), resources.GetString("CmbGroupeDEP.Items2")})
        resources.ApplyResources(Me.CmbGroupeDEP, "CmbGroupeDEP")
        Me.CmbGroupeDEP.Name = "CmbGroupeDEP"
        'Chk_PrintDEP
        resources.ApplyResources(Me.Chk_PrintDEP, "Chk_PrintDEP")
        Me.Chk_PrintDEP.Checked = True
        Me.Chk_PrintDEP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_PrintDEP.Name = "Chk_PrintDEP"
        Me.Chk_PrintDEP.UseVisualStyleBackColor = True
        'chkAffCoutDEP
        resources.ApplyResources(Me.chkAffCoutDEP, "chkAffCoutDEP")
        Me.chkAffCoutDEP.Checked = True
        Me.chkAffCoutDEP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAffCoutDEP.Name = "chkAffCoutDEP"
        Me.chkAffCoutDEP.UseVisualStyleBackColor = True
        'chkAffDetailDEP
        resources.ApplyResources(Me.chkAffDetailDEP, "chkAffDetailDEP")
        Me.chkAffDetailDEP.Checked = True
        Me.chkAffDetailDEP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAffDetailDEP.Name = "chkAffDetailDEP"
        Me.chkAffDetailDEP.UseVisualStyleBackColor = True
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.chkAffDetailMDO)
        Me.GroupBox5.Controls.Add(Me.chkAffCoutMDO)
        Me.GroupBox5.Controls.Add(Me.GroupBox3)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.ComboBox1)
        Me.GroupBox5.Controls.Add(Me.Chk_PrintMDO)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        'chkAffDetailMDO
        resources.ApplyResources(Me.chkAffDetailMDO, "chkAffDetailMDO")
        Me.chkAffDetailMDO.Checked = True
        Me.chkAffDetailMDO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAffDetailMDO.Name = "chkAffDetailMDO"
        Me.chkAffDetailMDO.UseVisualStyleBackColor = True
        'chkAffCoutMDO
        resources.ApplyResources(Me.chkAffCoutMDO, "chkAffCoutMDO")
        Me.chkAffCoutMDO.Checked = True
        Me.chkAffCoutMDO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAffCoutMDO.Name = "chkAffCoutMDO"
        Me.chkAffCoutMDO.UseVisualStyleBackColor = True
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.btnDetailTemps)
        Me.GroupBox3.Controls.Add(Me.lblCritActivite)
        Me.GroupBox3.Controls.Add(Me.lblCritPeriode)
        Me.GroupBox3.Controls.Add(Me.lblCritEmpl)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        'Button1
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        'btnDetailTemps
        resources.ApplyResources(Me.btnDetailTemps, "btnDetailTemps")
        Me.btnDetailTemps.Name = "btnDetailTemps"
        Me.btnDetailTemps.UseVisualStyleBackColor = True
        'lblCritActivite
        resources.ApplyResources(Me.lblCritActivite, "lblCritActivite")
        Me.lblCritActivite.AutoEllipsis = True
        Me.lblCritActivite.Name = "lblCritActivite"
        'lblCritPeriode
        resources.ApplyResources(Me.lblCritPeriode, "lblCritPeriode")
        Me.lblCritPeriode.AutoEllipsis = True
        Me.lblCritPeriode.Name = "lblCritPeriode"
        'lblCritEmpl
        resources.ApplyResources(Me.lblCritEmpl, "lblCritEmpl")
        Me.lblCritEmpl.AutoEllipsis = True
        Me.lblCritEmpl.Name = "lblCritEmpl"
        'Label1
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        'ComboBox1
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {resources.GetString("ComboBox1.Items"), resources.GetString("ComboBox1.Items1"), resources.GetString("ComboBox1.Items2"), resources.GetString("ComboBox1.Items3")})
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.Name = "ComboBox1"
        'Chk_PrintMDO
        resources.ApplyResources(Me.Chk_PrintMDO, "Chk_PrintMDO")
        Me.Chk_PrintMDO.Checked = True
        Me.Chk_PrintMDO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_PrintMDO.Name = "Chk_PrintMDO"
        Me.Chk_PrintMDO.UseVisualStyleBackColor = True
        'btnRestaurer
        resources.ApplyResources(Me.btnRestaurer, "btnRestaurer")
        Me.btnRestaurer.Name = "btnRestaurer"
        Me.btnRestaurer.UseVisualStyleBackColor = True
        'btnQuitter
        resources.ApplyResources(Me.btnQuitter, "btnQuitter")
        Me.btnQuitter.BackColor = System.Drawing.Color.Transparent
        Me.btnQuitter.Name = "btnQuitter"
        Me.btnQuitter.UseVisualStyleBackColor = False
        'btnSupprimerDef
        resources.ApplyResources(Me.btnSupprimerDef, "btnSupprimerDef")
        Me.btnSupprimerDef.Name = "btnSupprimerDef"
        Me.btnSupprimerDef.UseVisualStyleBackColor = True
        'GroupBox4
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.btnPrintRevDep)
        Me.GroupBox4.Controls.Add(Me.btnShowRevDep)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        'btnPrintRevDep
        resources.ApplyResources(Me.btnPrintRevDep, "btnPrintRevDep")
        Me.btnPrintRevDep.Name = "btnPrintRevDep"
        Me.btnPrintRevDep.UseVisualStyleBackColor = True
        'btnShowRevDep
        resources.ApplyResources(Me.btnShowRevDep, "btnShowRevDep")
        Me.btnShowRevDep.Name = "btnShowRevDep"
        Me.btnShowRevDep.UseVisualStyleBackColor = True
        'Lbl_TotalREV
        resources.ApplyResources(Me.Lbl_TotalREV, "Lbl_TotalREV")
        Me.Lbl_TotalREV.Name = "Lbl_TotalREV"
        'Lbl_AffTotalREV
        resources.ApplyResources(Me.Lbl_AffTotalREV, "Lbl_AffTotalREV")
        Me.Lbl_AffTotalREV.Name = "Lbl_AffTotalREV"
        'DataGridViewREV
        Me.DataGridViewREV.AllowUserToAddRows = False
        Me.DataGridViewREV.AllowUserToDeleteRows = False
        Me.DataGridViewREV.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridViewREV, "DataGridViewREV")
        Me.DataGridViewREV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewREV.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridViewREV.Name = "DataGridViewREV"
        Me.DataGridViewREV.ReadOnly = True
        Me.DataGridViewREV.RowHeadersVisible = False
        Me.DataGridViewREV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        'btnModifierREV
        resources.ApplyResources(Me.btnModifierREV, "btnModifierREV")
        Me.btnModifierREV.Name = "btnModifierREV"
        Me.btnModifierREV.UseVisualStyleBackColor = True
        'btnSupprimerREV
        resources.ApplyResources(Me.btnSupprimerREV, "btnSupprimerREV")
        Me.btnSupprimerREV.Name = "btnSupprimerREV"
        Me.btnSupprimerREV.UseVisualStyleBackColor = True
        'btnAjouterREV
        resources.ApplyResources(Me.btnAjouterREV, "btnAjouterREV")
        Me.btnAjouterREV.Name = "btnAjouterREV"
        Me.btnAjouterREV.UseVisualStyleBackColor = True
        'SplitContainer1
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        'SplitContainer1.Panel1
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Lbl_RecCnt)
        'SplitContainer1.Panel2
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        'Frm_Projets
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnSupprimerDef)
        Me.Controls.Add(Me.btnQuitter)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnAjouter)
        Me.Controls.Add(Me.btnModifier)
        Me.Controls.Add(Me.btnRestaurer)
        Me.Controls.Add(Me.btnSupprimer)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Lbl_TotalREV)
        Me.Controls.Add(Me.DataGridViewREV)
        Me.Controls.Add(Me.Lbl_AffTotalREV)
        Me.Controls.Add(Me.btnModifierREV)
        Me.Controls.Add(Me.btnSupprimerREV)
        Me.Controls.Add(Me.btnAjouterREV)
        Me.Controls.Add(Me.SplitContainer1)
        Me.KeyPreview = True
        Me.Name = "Frm_Projets"
        Me.ShowInTaskbar = False
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBoxRentabilite.ResumeLayout(False)
        Me.GroupBoxRentabilite.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.IGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewCompil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpPieces.ResumeLayout(False)
        CType(Me.dgvPiecesProjets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDepenses.ResumeLayout(False)
        Me.TabDepenses.PerformLayout()
        CType(Me.DataGridViewDEP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DataGridViewImages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DataGridViewDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxPrintDEP.ResumeLayout(False)
        Me.GroupBoxPrintDEP.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DataGridViewREV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
