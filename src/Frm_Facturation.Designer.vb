Partial Class Frm_Facturation
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Facturation))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LblAff_Rech0 = New System.Windows.Forms.Label
        Me.Txt_Rech0 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech1 = New System.Windows.Forms.Label
        Me.Txt_Rech1 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech2 = New System.Windows.Forms.Label
        Me.Txt_Rech2 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech3 = New System.Windows.Forms.Label
        Me.Txt_Rech3 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech4 = New System.Windows.Forms.Label
        Me.Txt_Rech4 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech5 = New System.Windows.Forms.Label
        Me.Txt_Rech5 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech6 = New System.Windows.Forms.Label
        Me.Txt_Rech6 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech7 = New System.Windows.Forms.Label
        Me.Txt_Rech7 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech8 = New System.Windows.Forms.Label
        Me.Txt_Rech8 = New System.Windows.Forms.TextBox
        Me.Chk_Etat1 = New System.Windows.Forms.CheckBox
        Me.Chk_Etat2 = New System.Windows.Forms.CheckBox
        Me.Chk_Etat3 = New System.Windows.Forms.CheckBox
        Me.Chk_Etat4 = New System.Windows.Forms.CheckBox
        Me.Chk_Etat5 = New System.Windows.Forms.CheckBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Lbl_RecCnt = New System.Windows.Forms.Label
        Me.btnAjouter = New System.Windows.Forms.Button
        Me.btnModifier = New System.Windows.Forms.Button
        Me.btnSupprimer = New System.Windows.Forms.Button
        Me.btnQuitter = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.tpPiecesProjets = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label
        Me.Lbl_Feuille0 = New System.Windows.Forms.Label
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label
        Me.Lbl_Feuille1 = New System.Windows.Forms.Label
        Me.LblAff_Feuille2 = New System.Windows.Forms.Label
        Me.Lbl_Feuille2 = New System.Windows.Forms.Label
        Me.LblAff_Feuille3 = New System.Windows.Forms.Label
        Me.Lbl_Feuille3 = New System.Windows.Forms.Label
        Me.LblAff_Feuille4 = New System.Windows.Forms.Label
        Me.Lbl_Feuille4 = New System.Windows.Forms.Label
        Me.LblAff_Feuille5 = New System.Windows.Forms.Label
        Me.Lbl_Feuille5 = New System.Windows.Forms.Label
        Me.LblAff_Feuille7 = New System.Windows.Forms.Label
        Me.Lbl_Feuille7 = New System.Windows.Forms.Label
        Me.LblAff_Feuille27 = New System.Windows.Forms.Label
        Me.Lbl_Feuille27 = New System.Windows.Forms.Label
        Me.LblAff_Feuille19 = New System.Windows.Forms.Label
        Me.Lbl_Feuille19 = New System.Windows.Forms.Label
        Me.LblAff_Feuille13 = New System.Windows.Forms.Label
        Me.Lbl_Feuille13 = New System.Windows.Forms.Label
        Me.LblAff_Feuille14 = New System.Windows.Forms.Label
        Me.Lbl_Feuille14 = New System.Windows.Forms.Label
        Me.LblAff_Feuille8 = New System.Windows.Forms.Label
        Me.Lbl_Feuille8 = New System.Windows.Forms.Label
        Me.LblAff_Feuille9 = New System.Windows.Forms.Label
        Me.Lbl_Feuille9 = New System.Windows.Forms.Label
        Me.LblAff_Feuille10 = New System.Windows.Forms.Label
        Me.Lbl_Feuille10 = New System.Windows.Forms.Label
        Me.LblAff_Feuille11 = New System.Windows.Forms.Label
        Me.Lbl_Feuille11 = New System.Windows.Forms.Label
        Me.LblAff_Feuille12 = New System.Windows.Forms.Label
        Me.Lbl_Feuille12 = New System.Windows.Forms.Label
        Me.LblAff_Feuille15 = New System.Windows.Forms.Label
        Me.Lbl_Feuille15 = New System.Windows.Forms.Label
        Me.LblAff_Feuille16 = New System.Windows.Forms.Label
        Me.Lbl_Feuille16 = New System.Windows.Forms.Label
        Me.LblAff_Feuille17 = New System.Windows.Forms.Label
        Me.Lbl_Feuille17 = New System.Windows.Forms.Label
        Me.LblAff_Feuille18 = New System.Windows.Forms.Label
        Me.Lbl_Feuille18 = New System.Windows.Forms.Label
        Me.LblAff_Feuille6 = New System.Windows.Forms.Label
        Me.Lbl_Feuille6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.IGridTEMPS = New TenTec.Windows.iGridLib.iGrid
        Me.IGridDEP = New TenTec.Windows.iGridLib.iGrid
        Me.IGridPIECES = New TenTec.Windows.iGridLib.iGrid
        Me.IGridAJ = New TenTec.Windows.iGridLib.iGrid
        Me.DataGridViewAjustements = New System.Windows.Forms.DataGridView
        Me.btnAjouterAJUS = New System.Windows.Forms.Button
        Me.btnModifierAJUS = New System.Windows.Forms.Button
        Me.btnSupprimerAJUS = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LblAff_Feuille20 = New System.Windows.Forms.Label
        Me.Lbl_Feuille20 = New System.Windows.Forms.Label
        Me.LblAff_Feuille21 = New System.Windows.Forms.Label
        Me.Lbl_Feuille21 = New System.Windows.Forms.Label
        Me.LblAff_Feuille22 = New System.Windows.Forms.Label
        Me.Lbl_Feuille22 = New System.Windows.Forms.Label
        Me.LblAff_Feuille25 = New System.Windows.Forms.Label
        Me.Lbl_Feuille25 = New System.Windows.Forms.Label
        Me.LblAff_Feuille26 = New System.Windows.Forms.Label
        Me.Lbl_Feuille26 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Lbl_Feuille23 = New System.Windows.Forms.Label
        Me.Lbl_Feuille24 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbGroupeMDO = New System.Windows.Forms.ComboBox
        Me.chkAffDetailMDO = New System.Windows.Forms.CheckBox
        Me.chkAffDetailDEP = New System.Windows.Forms.CheckBox
        Me.chkAffDetailPIECES = New System.Windows.Forms.CheckBox
        Me.chkAffDetailAJU = New System.Windows.Forms.CheckBox
        Me.btnShow = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.tpPiecesProjets.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.IGridTEMPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridDEP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridPIECES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridAJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewAjustements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech0)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech0)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech1)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech1)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech2)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech2)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech3)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech3)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech4)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech4)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech5)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech5)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech6)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech6)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech7)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech7)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech8)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech8)
        Me.GroupBox1.Controls.Add(Me.Chk_Etat1)
        Me.GroupBox1.Controls.Add(Me.Chk_Etat2)
        Me.GroupBox1.Controls.Add(Me.Chk_Etat3)
        Me.GroupBox1.Controls.Add(Me.Chk_Etat4)
        Me.GroupBox1.Controls.Add(Me.Chk_Etat5)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'LblAff_Rech0
        '
        resources.ApplyResources(Me.LblAff_Rech0, "LblAff_Rech0")
        Me.LblAff_Rech0.Name = "LblAff_Rech0"
        '
        'Txt_Rech0
        '
        resources.ApplyResources(Me.Txt_Rech0, "Txt_Rech0")
        Me.Txt_Rech0.Name = "Txt_Rech0"
        '
        'LblAff_Rech1
        '
        resources.ApplyResources(Me.LblAff_Rech1, "LblAff_Rech1")
        Me.LblAff_Rech1.Name = "LblAff_Rech1"
        '
        'Txt_Rech1
        '
        resources.ApplyResources(Me.Txt_Rech1, "Txt_Rech1")
        Me.Txt_Rech1.Name = "Txt_Rech1"
        '
        'LblAff_Rech2
        '
        resources.ApplyResources(Me.LblAff_Rech2, "LblAff_Rech2")
        Me.LblAff_Rech2.Name = "LblAff_Rech2"
        '
        'Txt_Rech2
        '
        resources.ApplyResources(Me.Txt_Rech2, "Txt_Rech2")
        Me.Txt_Rech2.Name = "Txt_Rech2"
        '
        'LblAff_Rech3
        '
        resources.ApplyResources(Me.LblAff_Rech3, "LblAff_Rech3")
        Me.LblAff_Rech3.Name = "LblAff_Rech3"
        '
        'Txt_Rech3
        '
        resources.ApplyResources(Me.Txt_Rech3, "Txt_Rech3")
        Me.Txt_Rech3.Name = "Txt_Rech3"
        '
        'LblAff_Rech4
        '
        resources.ApplyResources(Me.LblAff_Rech4, "LblAff_Rech4")
        Me.LblAff_Rech4.Name = "LblAff_Rech4"
        '
        'Txt_Rech4
        '
        resources.ApplyResources(Me.Txt_Rech4, "Txt_Rech4")
        Me.Txt_Rech4.Name = "Txt_Rech4"
        '
        'LblAff_Rech5
        '
        resources.ApplyResources(Me.LblAff_Rech5, "LblAff_Rech5")
        Me.LblAff_Rech5.Name = "LblAff_Rech5"
        '
        'Txt_Rech5
        '
        resources.ApplyResources(Me.Txt_Rech5, "Txt_Rech5")
        Me.Txt_Rech5.Name = "Txt_Rech5"
        '
        'LblAff_Rech6
        '
        resources.ApplyResources(Me.LblAff_Rech6, "LblAff_Rech6")
        Me.LblAff_Rech6.Name = "LblAff_Rech6"
        '
        'Txt_Rech6
        '
        resources.ApplyResources(Me.Txt_Rech6, "Txt_Rech6")
        Me.Txt_Rech6.Name = "Txt_Rech6"
        '
        'LblAff_Rech7
        '
        resources.ApplyResources(Me.LblAff_Rech7, "LblAff_Rech7")
        Me.LblAff_Rech7.Name = "LblAff_Rech7"
        '
        'Txt_Rech7
        '
        resources.ApplyResources(Me.Txt_Rech7, "Txt_Rech7")
        Me.Txt_Rech7.Name = "Txt_Rech7"
        '
        'LblAff_Rech8
        '
        resources.ApplyResources(Me.LblAff_Rech8, "LblAff_Rech8")
        Me.LblAff_Rech8.Name = "LblAff_Rech8"
        '
        'Txt_Rech8
        '
        resources.ApplyResources(Me.Txt_Rech8, "Txt_Rech8")
        Me.Txt_Rech8.Name = "Txt_Rech8"
        '
        'Chk_Etat1
        '
        resources.ApplyResources(Me.Chk_Etat1, "Chk_Etat1")
        Me.Chk_Etat1.BackColor = System.Drawing.Color.Yellow
        Me.Chk_Etat1.Name = "Chk_Etat1"
        '
        'Chk_Etat2
        '
        resources.ApplyResources(Me.Chk_Etat2, "Chk_Etat2")
        Me.Chk_Etat2.BackColor = System.Drawing.Color.LawnGreen
        Me.Chk_Etat2.Name = "Chk_Etat2"
        '
        'Chk_Etat3
        '
        resources.ApplyResources(Me.Chk_Etat3, "Chk_Etat3")
        Me.Chk_Etat3.BackColor = System.Drawing.Color.SkyBlue
        Me.Chk_Etat3.Name = "Chk_Etat3"
        '
        'Chk_Etat4
        '
        resources.ApplyResources(Me.Chk_Etat4, "Chk_Etat4")
        Me.Chk_Etat4.BackColor = System.Drawing.Color.Orange
        Me.Chk_Etat4.Name = "Chk_Etat4"
        '
        'Chk_Etat5
        '
        resources.ApplyResources(Me.Chk_Etat5, "Chk_Etat5")
        Me.Chk_Etat5.BackColor = System.Drawing.Color.White
        Me.Chk_Etat5.Name = "Chk_Etat5"
        '
        'DataGridView1
        '
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Name = "DataGridView1"
        '
        'Lbl_RecCnt
        '
        resources.ApplyResources(Me.Lbl_RecCnt, "Lbl_RecCnt")
        Me.Lbl_RecCnt.Name = "Lbl_RecCnt"
        '
        'btnAjouter
        '
        resources.ApplyResources(Me.btnAjouter, "btnAjouter")
        Me.btnAjouter.UseVisualStyleBackColor = True
        Me.btnAjouter.Name = "btnAjouter"
        '
        'btnModifier
        '
        resources.ApplyResources(Me.btnModifier, "btnModifier")
        Me.btnModifier.UseVisualStyleBackColor = True
        Me.btnModifier.Name = "btnModifier"
        '
        'btnSupprimer
        '
        resources.ApplyResources(Me.btnSupprimer, "btnSupprimer")
        Me.btnSupprimer.UseVisualStyleBackColor = True
        Me.btnSupprimer.Name = "btnSupprimer"
        '
        'btnQuitter
        '
        resources.ApplyResources(Me.btnQuitter, "btnQuitter")
        Me.btnQuitter.UseVisualStyleBackColor = True
        Me.btnQuitter.Name = "btnQuitter"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.tpPiecesProjets)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille0)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille0)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille1)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille1)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille2)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille2)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille3)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille3)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille4)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille4)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille5)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille5)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille7)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille7)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille27)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille27)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille19)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille19)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille13)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille13)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille14)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille14)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille8)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille8)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille9)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille9)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille10)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille10)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille11)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille11)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille12)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille12)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille15)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille15)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille16)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille16)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille17)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille17)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille18)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille18)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille6)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille6)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Name = "TabPage2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.ComboBox1)
        Me.TabPage3.Controls.Add(Me.IGridTEMPS)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Name = "TabPage3"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.IGridDEP)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabPage4.Name = "TabPage4"
        '
        'tpPiecesProjets
        '
        Me.tpPiecesProjets.Controls.Add(Me.IGridPIECES)
        resources.ApplyResources(Me.tpPiecesProjets, "tpPiecesProjets")
        Me.tpPiecesProjets.UseVisualStyleBackColor = True
        Me.tpPiecesProjets.Name = "tpPiecesProjets"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.IGridAJ)
        Me.TabPage5.Controls.Add(Me.DataGridViewAjustements)
        Me.TabPage5.Controls.Add(Me.btnAjouterAJUS)
        Me.TabPage5.Controls.Add(Me.btnModifierAJUS)
        Me.TabPage5.Controls.Add(Me.btnSupprimerAJUS)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TabPage5.Name = "TabPage5"
        '
        'LblAff_Feuille0
        '
        resources.ApplyResources(Me.LblAff_Feuille0, "LblAff_Feuille0")
        Me.LblAff_Feuille0.Name = "LblAff_Feuille0"
        '
        'Lbl_Feuille0
        '
        resources.ApplyResources(Me.Lbl_Feuille0, "Lbl_Feuille0")
        Me.Lbl_Feuille0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille0.Name = "Lbl_Feuille0"
        '
        'LblAff_Feuille1
        '
        resources.ApplyResources(Me.LblAff_Feuille1, "LblAff_Feuille1")
        Me.LblAff_Feuille1.Name = "LblAff_Feuille1"
        '
        'Lbl_Feuille1
        '
        resources.ApplyResources(Me.Lbl_Feuille1, "Lbl_Feuille1")
        Me.Lbl_Feuille1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille1.Name = "Lbl_Feuille1"
        '
        'LblAff_Feuille2
        '
        resources.ApplyResources(Me.LblAff_Feuille2, "LblAff_Feuille2")
        Me.LblAff_Feuille2.Name = "LblAff_Feuille2"
        '
        'Lbl_Feuille2
        '
        resources.ApplyResources(Me.Lbl_Feuille2, "Lbl_Feuille2")
        Me.Lbl_Feuille2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille2.Name = "Lbl_Feuille2"
        '
        'LblAff_Feuille3
        '
        resources.ApplyResources(Me.LblAff_Feuille3, "LblAff_Feuille3")
        Me.LblAff_Feuille3.Name = "LblAff_Feuille3"
        '
        'Lbl_Feuille3
        '
        resources.ApplyResources(Me.Lbl_Feuille3, "Lbl_Feuille3")
        Me.Lbl_Feuille3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille3.Name = "Lbl_Feuille3"
        '
        'LblAff_Feuille4
        '
        resources.ApplyResources(Me.LblAff_Feuille4, "LblAff_Feuille4")
        Me.LblAff_Feuille4.Name = "LblAff_Feuille4"
        '
        'Lbl_Feuille4
        '
        resources.ApplyResources(Me.Lbl_Feuille4, "Lbl_Feuille4")
        Me.Lbl_Feuille4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille4.Name = "Lbl_Feuille4"
        '
        'LblAff_Feuille5
        '
        resources.ApplyResources(Me.LblAff_Feuille5, "LblAff_Feuille5")
        Me.LblAff_Feuille5.Name = "LblAff_Feuille5"
        '
        'Lbl_Feuille5
        '
        resources.ApplyResources(Me.Lbl_Feuille5, "Lbl_Feuille5")
        Me.Lbl_Feuille5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille5.Name = "Lbl_Feuille5"
        '
        'LblAff_Feuille7
        '
        resources.ApplyResources(Me.LblAff_Feuille7, "LblAff_Feuille7")
        Me.LblAff_Feuille7.Name = "LblAff_Feuille7"
        '
        'Lbl_Feuille7
        '
        resources.ApplyResources(Me.Lbl_Feuille7, "Lbl_Feuille7")
        Me.Lbl_Feuille7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille7.Name = "Lbl_Feuille7"
        '
        'LblAff_Feuille27
        '
        resources.ApplyResources(Me.LblAff_Feuille27, "LblAff_Feuille27")
        Me.LblAff_Feuille27.Name = "LblAff_Feuille27"
        '
        'Lbl_Feuille27
        '
        resources.ApplyResources(Me.Lbl_Feuille27, "Lbl_Feuille27")
        Me.Lbl_Feuille27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille27.Name = "Lbl_Feuille27"
        '
        'LblAff_Feuille19
        '
        resources.ApplyResources(Me.LblAff_Feuille19, "LblAff_Feuille19")
        Me.LblAff_Feuille19.Name = "LblAff_Feuille19"
        '
        'Lbl_Feuille19
        '
        resources.ApplyResources(Me.Lbl_Feuille19, "Lbl_Feuille19")
        Me.Lbl_Feuille19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille19.Name = "Lbl_Feuille19"
        '
        'LblAff_Feuille13
        '
        resources.ApplyResources(Me.LblAff_Feuille13, "LblAff_Feuille13")
        Me.LblAff_Feuille13.Name = "LblAff_Feuille13"
        '
        'Lbl_Feuille13
        '
        resources.ApplyResources(Me.Lbl_Feuille13, "Lbl_Feuille13")
        Me.Lbl_Feuille13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille13.Name = "Lbl_Feuille13"
        '
        'LblAff_Feuille14
        '
        resources.ApplyResources(Me.LblAff_Feuille14, "LblAff_Feuille14")
        Me.LblAff_Feuille14.Name = "LblAff_Feuille14"
        '
        'Lbl_Feuille14
        '
        resources.ApplyResources(Me.Lbl_Feuille14, "Lbl_Feuille14")
        Me.Lbl_Feuille14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille14.Name = "Lbl_Feuille14"
        '
        'LblAff_Feuille8
        '
        resources.ApplyResources(Me.LblAff_Feuille8, "LblAff_Feuille8")
        Me.LblAff_Feuille8.Name = "LblAff_Feuille8"
        '
        'Lbl_Feuille8
        '
        resources.ApplyResources(Me.Lbl_Feuille8, "Lbl_Feuille8")
        Me.Lbl_Feuille8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille8.Name = "Lbl_Feuille8"
        '
        'LblAff_Feuille9
        '
        resources.ApplyResources(Me.LblAff_Feuille9, "LblAff_Feuille9")
        Me.LblAff_Feuille9.Name = "LblAff_Feuille9"
        '
        'Lbl_Feuille9
        '
        resources.ApplyResources(Me.Lbl_Feuille9, "Lbl_Feuille9")
        Me.Lbl_Feuille9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille9.Name = "Lbl_Feuille9"
        '
        'LblAff_Feuille10
        '
        resources.ApplyResources(Me.LblAff_Feuille10, "LblAff_Feuille10")
        Me.LblAff_Feuille10.Name = "LblAff_Feuille10"
        '
        'Lbl_Feuille10
        '
        resources.ApplyResources(Me.Lbl_Feuille10, "Lbl_Feuille10")
        Me.Lbl_Feuille10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille10.Name = "Lbl_Feuille10"
        '
        'LblAff_Feuille11
        '
        resources.ApplyResources(Me.LblAff_Feuille11, "LblAff_Feuille11")
        Me.LblAff_Feuille11.Name = "LblAff_Feuille11"
        '
        'Lbl_Feuille11
        '
        resources.ApplyResources(Me.Lbl_Feuille11, "Lbl_Feuille11")
        Me.Lbl_Feuille11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille11.Name = "Lbl_Feuille11"
        '
        'LblAff_Feuille12
        '
        resources.ApplyResources(Me.LblAff_Feuille12, "LblAff_Feuille12")
        Me.LblAff_Feuille12.Name = "LblAff_Feuille12"
        '
        'Lbl_Feuille12
        '
        resources.ApplyResources(Me.Lbl_Feuille12, "Lbl_Feuille12")
        Me.Lbl_Feuille12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille12.Name = "Lbl_Feuille12"
        '
        'LblAff_Feuille15
        '
        resources.ApplyResources(Me.LblAff_Feuille15, "LblAff_Feuille15")
        Me.LblAff_Feuille15.Name = "LblAff_Feuille15"
        '
        'Lbl_Feuille15
        '
        resources.ApplyResources(Me.Lbl_Feuille15, "Lbl_Feuille15")
        Me.Lbl_Feuille15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille15.Name = "Lbl_Feuille15"
        '
        'LblAff_Feuille16
        '
        resources.ApplyResources(Me.LblAff_Feuille16, "LblAff_Feuille16")
        Me.LblAff_Feuille16.Name = "LblAff_Feuille16"
        '
        'Lbl_Feuille16
        '
        resources.ApplyResources(Me.Lbl_Feuille16, "Lbl_Feuille16")
        Me.Lbl_Feuille16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille16.Name = "Lbl_Feuille16"
        '
        'LblAff_Feuille17
        '
        resources.ApplyResources(Me.LblAff_Feuille17, "LblAff_Feuille17")
        Me.LblAff_Feuille17.Name = "LblAff_Feuille17"
        '
        'Lbl_Feuille17
        '
        resources.ApplyResources(Me.Lbl_Feuille17, "Lbl_Feuille17")
        Me.Lbl_Feuille17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille17.Name = "Lbl_Feuille17"
        '
        'LblAff_Feuille18
        '
        resources.ApplyResources(Me.LblAff_Feuille18, "LblAff_Feuille18")
        Me.LblAff_Feuille18.Name = "LblAff_Feuille18"
        '
        'Lbl_Feuille18
        '
        resources.ApplyResources(Me.Lbl_Feuille18, "Lbl_Feuille18")
        Me.Lbl_Feuille18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille18.Name = "Lbl_Feuille18"
        '
        'LblAff_Feuille6
        '
        resources.ApplyResources(Me.LblAff_Feuille6, "LblAff_Feuille6")
        Me.LblAff_Feuille6.Name = "LblAff_Feuille6"
        '
        'Lbl_Feuille6
        '
        resources.ApplyResources(Me.Lbl_Feuille6, "Lbl_Feuille6")
        Me.Lbl_Feuille6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille6.Name = "Lbl_Feuille6"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {resources.GetString("ComboBox1.Items"), resources.GetString("ComboBox1.Items1"), resources.GetString("ComboBox1.Items2")})
        Me.ComboBox1.Name = "ComboBox1"
        '
        'IGridTEMPS
        '
        resources.ApplyResources(Me.IGridTEMPS, "IGridTEMPS")
        Me.IGridTEMPS.Name = "IGridTEMPS"
        '
        'IGridDEP
        '
        resources.ApplyResources(Me.IGridDEP, "IGridDEP")
        Me.IGridDEP.Name = "IGridDEP"
        '
        'IGridPIECES
        '
        resources.ApplyResources(Me.IGridPIECES, "IGridPIECES")
        Me.IGridPIECES.Name = "IGridPIECES"
        '
        'IGridAJ
        '
        resources.ApplyResources(Me.IGridAJ, "IGridAJ")
        Me.IGridAJ.Name = "IGridAJ"
        '
        'DataGridViewAjustements
        '
        resources.ApplyResources(Me.DataGridViewAjustements, "DataGridViewAjustements")
        Me.DataGridViewAjustements.Visible = False
        Me.DataGridViewAjustements.Name = "DataGridViewAjustements"
        '
        'btnAjouterAJUS
        '
        resources.ApplyResources(Me.btnAjouterAJUS, "btnAjouterAJUS")
        Me.btnAjouterAJUS.UseVisualStyleBackColor = True
        Me.btnAjouterAJUS.Name = "btnAjouterAJUS"
        '
        'btnModifierAJUS
        '
        resources.ApplyResources(Me.btnModifierAJUS, "btnModifierAJUS")
        Me.btnModifierAJUS.UseVisualStyleBackColor = True
        Me.btnModifierAJUS.Name = "btnModifierAJUS"
        '
        'btnSupprimerAJUS
        '
        resources.ApplyResources(Me.btnSupprimerAJUS, "btnSupprimerAJUS")
        Me.btnSupprimerAJUS.UseVisualStyleBackColor = True
        Me.btnSupprimerAJUS.Name = "btnSupprimerAJUS"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille20)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille20)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille21)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille21)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille22)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille22)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille25)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille25)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille26)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille26)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille23)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille24)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'LblAff_Feuille20
        '
        resources.ApplyResources(Me.LblAff_Feuille20, "LblAff_Feuille20")
        Me.LblAff_Feuille20.Name = "LblAff_Feuille20"
        '
        'Lbl_Feuille20
        '
        resources.ApplyResources(Me.Lbl_Feuille20, "Lbl_Feuille20")
        Me.Lbl_Feuille20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille20.Name = "Lbl_Feuille20"
        '
        'LblAff_Feuille21
        '
        resources.ApplyResources(Me.LblAff_Feuille21, "LblAff_Feuille21")
        Me.LblAff_Feuille21.Name = "LblAff_Feuille21"
        '
        'Lbl_Feuille21
        '
        resources.ApplyResources(Me.Lbl_Feuille21, "Lbl_Feuille21")
        Me.Lbl_Feuille21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille21.Name = "Lbl_Feuille21"
        '
        'LblAff_Feuille22
        '
        resources.ApplyResources(Me.LblAff_Feuille22, "LblAff_Feuille22")
        Me.LblAff_Feuille22.Name = "LblAff_Feuille22"
        '
        'Lbl_Feuille22
        '
        resources.ApplyResources(Me.Lbl_Feuille22, "Lbl_Feuille22")
        Me.Lbl_Feuille22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille22.Name = "Lbl_Feuille22"
        '
        'LblAff_Feuille25
        '
        resources.ApplyResources(Me.LblAff_Feuille25, "LblAff_Feuille25")
        Me.LblAff_Feuille25.Name = "LblAff_Feuille25"
        '
        'Lbl_Feuille25
        '
        resources.ApplyResources(Me.Lbl_Feuille25, "Lbl_Feuille25")
        Me.Lbl_Feuille25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille25.Name = "Lbl_Feuille25"
        '
        'LblAff_Feuille26
        '
        resources.ApplyResources(Me.LblAff_Feuille26, "LblAff_Feuille26")
        Me.LblAff_Feuille26.Name = "LblAff_Feuille26"
        '
        'Lbl_Feuille26
        '
        resources.ApplyResources(Me.Lbl_Feuille26, "Lbl_Feuille26")
        Me.Lbl_Feuille26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille26.Name = "Lbl_Feuille26"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Lbl_Feuille23
        '
        resources.ApplyResources(Me.Lbl_Feuille23, "Lbl_Feuille23")
        Me.Lbl_Feuille23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille23.Name = "Lbl_Feuille23"
        '
        'Lbl_Feuille24
        '
        resources.ApplyResources(Me.Lbl_Feuille24, "Lbl_Feuille24")
        Me.Lbl_Feuille24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille24.Name = "Lbl_Feuille24"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cmbGroupeMDO)
        Me.GroupBox3.Controls.Add(Me.chkAffDetailMDO)
        Me.GroupBox3.Controls.Add(Me.chkAffDetailDEP)
        Me.GroupBox3.Controls.Add(Me.chkAffDetailPIECES)
        Me.GroupBox3.Controls.Add(Me.chkAffDetailAJU)
        Me.GroupBox3.Controls.Add(Me.btnShow)
        Me.GroupBox3.Controls.Add(Me.btnPrint)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbGroupeMDO
        '
        resources.ApplyResources(Me.cmbGroupeMDO, "cmbGroupeMDO")
        Me.cmbGroupeMDO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroupeMDO.FormattingEnabled = True
        Me.cmbGroupeMDO.Items.AddRange(New Object() {resources.GetString("cmbGroupeMDO.Items"), resources.GetString("cmbGroupeMDO.Items1"), resources.GetString("cmbGroupeMDO.Items2"), resources.GetString("cmbGroupeMDO.Items3")})
        Me.cmbGroupeMDO.Name = "cmbGroupeMDO"
        '
        'chkAffDetailMDO
        '
        resources.ApplyResources(Me.chkAffDetailMDO, "chkAffDetailMDO")
        Me.chkAffDetailMDO.Name = "chkAffDetailMDO"
        '
        'chkAffDetailDEP
        '
        resources.ApplyResources(Me.chkAffDetailDEP, "chkAffDetailDEP")
        Me.chkAffDetailDEP.Name = "chkAffDetailDEP"
        '
        'chkAffDetailPIECES
        '
        resources.ApplyResources(Me.chkAffDetailPIECES, "chkAffDetailPIECES")
        Me.chkAffDetailPIECES.Name = "chkAffDetailPIECES"
        '
        'chkAffDetailAJU
        '
        resources.ApplyResources(Me.chkAffDetailAJU, "chkAffDetailAJU")
        Me.chkAffDetailAJU.Name = "chkAffDetailAJU"
        '
        'btnShow
        '
        resources.ApplyResources(Me.btnShow, "btnShow")
        Me.btnShow.UseVisualStyleBackColor = True
        Me.btnShow.Name = "btnShow"
        '
        'btnPrint
        '
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Name = "btnPrint"
        '
        'Frm_Facturation
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Lbl_RecCnt)
        Me.Controls.Add(Me.btnAjouter)
        Me.Controls.Add(Me.btnModifier)
        Me.Controls.Add(Me.btnSupprimer)
        Me.Controls.Add(Me.btnQuitter)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.KeyPreview = True
        Me.Name = "Frm_Facturation"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.tpPiecesProjets.ResumeLayout(False)
        Me.tpPiecesProjets.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.IGridTEMPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridDEP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridPIECES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridAJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewAjustements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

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
