Partial Class Frm_FeuilleTemps
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FeuilleTemps))
        Me.btnSemPrec = New System.Windows.Forms.Button()
        Me.btnJour0 = New System.Windows.Forms.Button()
        Me.btnJour1 = New System.Windows.Forms.Button()
        Me.btnJour2 = New System.Windows.Forms.Button()
        Me.btnJour3 = New System.Windows.Forms.Button()
        Me.btnJour4 = New System.Windows.Forms.Button()
        Me.btnJour5 = New System.Windows.Forms.Button()
        Me.btnSemSuiv = New System.Windows.Forms.Button()
        Me.Lbl_Empl = New System.Windows.Forms.Label()
        Me.Lbl_Date = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnJour6 = New System.Windows.Forms.Button()
        Me.lblDate0 = New System.Windows.Forms.Label()
        Me.lblDate1 = New System.Windows.Forms.Label()
        Me.lblDate3 = New System.Windows.Forms.Label()
        Me.lblDate2 = New System.Windows.Forms.Label()
        Me.lblDate5 = New System.Windows.Forms.Label()
        Me.lblDate4 = New System.Windows.Forms.Label()
        Me.lblDate6 = New System.Windows.Forms.Label()
        Me.btnQuitter = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnMonter = New System.Windows.Forms.Button()
        Me.btnDescendre = New System.Windows.Forms.Button()
        Me.btnSupprimer = New System.Windows.Forms.Button()
        Me.btnAjouter = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTemps = New System.Windows.Forms.TextBox()
        Me.btnFin = New System.Windows.Forms.Button()
        Me.btnDebut = New System.Windows.Forms.Button()
        Me.btnMoins1 = New System.Windows.Forms.Button()
        Me.btnPlus1 = New System.Windows.Forms.Button()
        Me.btnMoins15 = New System.Windows.Forms.Button()
        Me.btnPlus15 = New System.Windows.Forms.Button()
        Me.txtNoProjet = New System.Windows.Forms.TextBox()
        Me.txtClient = New System.Windows.Forms.TextBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtDebut = New System.Windows.Forms.TextBox()
        Me.txtFin = New System.Windows.Forms.TextBox()
        Me.txtFacteur = New System.Windows.Forms.TextBox()
        Me.txtRef = New System.Windows.Forms.TextBox()
        Me.txtDuree = New System.Windows.Forms.TextBox()
        Me.btnEnreg = New System.Windows.Forms.Button()
        Me.btnAnnuler = New System.Windows.Forms.Button()
        Me.txtActivite = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHresSem = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtHresJour = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnActivite = New System.Windows.Forms.Button()
        Me.btnNote = New System.Windows.Forms.Button()
        Me.btnRef = New System.Windows.Forms.Button()
        Me.btnFacteur = New System.Windows.Forms.Button()
        Me.TimUpDwn3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.TimUpDwn4 = New System.Windows.Forms.Timer(Me.components)
        Me.TimUpDwn5 = New System.Windows.Forms.Timer(Me.components)
        Me.TimUpDwn6 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerPourAvert = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtAjusDuree = New System.Windows.Forms.TextBox()
        Me.btnAjusDuree = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSemPrec
        '
        Me.btnSemPrec.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnSemPrec, "btnSemPrec")
        Me.btnSemPrec.Name = "btnSemPrec"
        Me.btnSemPrec.TabStop = False
        Me.btnSemPrec.UseVisualStyleBackColor = False
        '
        'btnJour0
        '
        Me.btnJour0.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnJour0, "btnJour0")
        Me.btnJour0.Name = "btnJour0"
        Me.btnJour0.TabStop = False
        Me.btnJour0.UseVisualStyleBackColor = False
        '
        'btnJour1
        '
        Me.btnJour1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnJour1, "btnJour1")
        Me.btnJour1.Name = "btnJour1"
        Me.btnJour1.TabStop = False
        Me.btnJour1.UseVisualStyleBackColor = False
        '
        'btnJour2
        '
        Me.btnJour2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnJour2, "btnJour2")
        Me.btnJour2.Name = "btnJour2"
        Me.btnJour2.TabStop = False
        Me.btnJour2.UseVisualStyleBackColor = False
        '
        'btnJour3
        '
        Me.btnJour3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnJour3, "btnJour3")
        Me.btnJour3.Name = "btnJour3"
        Me.btnJour3.TabStop = False
        Me.btnJour3.UseVisualStyleBackColor = False
        '
        'btnJour4
        '
        Me.btnJour4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnJour4, "btnJour4")
        Me.btnJour4.Name = "btnJour4"
        Me.btnJour4.TabStop = False
        Me.btnJour4.UseVisualStyleBackColor = False
        '
        'btnJour5
        '
        Me.btnJour5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnJour5, "btnJour5")
        Me.btnJour5.Name = "btnJour5"
        Me.btnJour5.TabStop = False
        Me.btnJour5.UseVisualStyleBackColor = False
        '
        'btnSemSuiv
        '
        Me.btnSemSuiv.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnSemSuiv, "btnSemSuiv")
        Me.btnSemSuiv.Name = "btnSemSuiv"
        Me.btnSemSuiv.TabStop = False
        Me.btnSemSuiv.UseVisualStyleBackColor = False
        '
        'Lbl_Empl
        '
        resources.ApplyResources(Me.Lbl_Empl, "Lbl_Empl")
        Me.Lbl_Empl.Name = "Lbl_Empl"
        '
        'Lbl_Date
        '
        resources.ApplyResources(Me.Lbl_Date, "Lbl_Date")
        Me.Lbl_Date.Name = "Lbl_Date"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'btnJour6
        '
        Me.btnJour6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnJour6, "btnJour6")
        Me.btnJour6.Name = "btnJour6"
        Me.btnJour6.TabStop = False
        Me.btnJour6.UseVisualStyleBackColor = False
        '
        'lblDate0
        '
        resources.ApplyResources(Me.lblDate0, "lblDate0")
        Me.lblDate0.Name = "lblDate0"
        '
        'lblDate1
        '
        resources.ApplyResources(Me.lblDate1, "lblDate1")
        Me.lblDate1.Name = "lblDate1"
        '
        'lblDate3
        '
        resources.ApplyResources(Me.lblDate3, "lblDate3")
        Me.lblDate3.Name = "lblDate3"
        '
        'lblDate2
        '
        resources.ApplyResources(Me.lblDate2, "lblDate2")
        Me.lblDate2.Name = "lblDate2"
        '
        'lblDate5
        '
        resources.ApplyResources(Me.lblDate5, "lblDate5")
        Me.lblDate5.Name = "lblDate5"
        '
        'lblDate4
        '
        resources.ApplyResources(Me.lblDate4, "lblDate4")
        Me.lblDate4.Name = "lblDate4"
        '
        'lblDate6
        '
        resources.ApplyResources(Me.lblDate6, "lblDate6")
        Me.lblDate6.Name = "lblDate6"
        '
        'btnQuitter
        '
        resources.ApplyResources(Me.btnQuitter, "btnQuitter")
        Me.btnQuitter.BackColor = System.Drawing.Color.Transparent
        Me.btnQuitter.Name = "btnQuitter"
        Me.btnQuitter.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'btnMonter
        '
        resources.ApplyResources(Me.btnMonter, "btnMonter")
        Me.btnMonter.BackColor = System.Drawing.Color.Transparent
        Me.btnMonter.Name = "btnMonter"
        Me.btnMonter.TabStop = False
        Me.btnMonter.UseVisualStyleBackColor = False
        '
        'btnDescendre
        '
        resources.ApplyResources(Me.btnDescendre, "btnDescendre")
        Me.btnDescendre.BackColor = System.Drawing.Color.Transparent
        Me.btnDescendre.Name = "btnDescendre"
        Me.btnDescendre.TabStop = False
        Me.btnDescendre.UseVisualStyleBackColor = False
        '
        'btnSupprimer
        '
        resources.ApplyResources(Me.btnSupprimer, "btnSupprimer")
        Me.btnSupprimer.BackColor = System.Drawing.Color.Transparent
        Me.btnSupprimer.Name = "btnSupprimer"
        Me.btnSupprimer.UseVisualStyleBackColor = False
        '
        'btnAjouter
        '
        resources.ApplyResources(Me.btnAjouter, "btnAjouter")
        Me.btnAjouter.BackColor = System.Drawing.Color.Transparent
        Me.btnAjouter.Name = "btnAjouter"
        Me.btnAjouter.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.txtTemps)
        Me.GroupBox1.Controls.Add(Me.btnFin)
        Me.GroupBox1.Controls.Add(Me.btnDebut)
        Me.GroupBox1.Controls.Add(Me.btnMoins1)
        Me.GroupBox1.Controls.Add(Me.btnPlus1)
        Me.GroupBox1.Controls.Add(Me.btnMoins15)
        Me.GroupBox1.Controls.Add(Me.btnPlus15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtTemps
        '
        resources.ApplyResources(Me.txtTemps, "txtTemps")
        Me.txtTemps.Name = "txtTemps"
        Me.txtTemps.ReadOnly = True
        Me.txtTemps.TabStop = False
        '
        'btnFin
        '
        Me.btnFin.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnFin, "btnFin")
        Me.btnFin.Name = "btnFin"
        Me.btnFin.UseVisualStyleBackColor = False
        '
        'btnDebut
        '
        Me.btnDebut.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnDebut, "btnDebut")
        Me.btnDebut.Name = "btnDebut"
        Me.btnDebut.UseVisualStyleBackColor = False
        '
        'btnMoins1
        '
        Me.btnMoins1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnMoins1, "btnMoins1")
        Me.btnMoins1.Name = "btnMoins1"
        Me.btnMoins1.TabStop = False
        Me.btnMoins1.UseVisualStyleBackColor = False
        '
        'btnPlus1
        '
        Me.btnPlus1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnPlus1, "btnPlus1")
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.TabStop = False
        Me.btnPlus1.UseVisualStyleBackColor = False
        '
        'btnMoins15
        '
        Me.btnMoins15.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnMoins15, "btnMoins15")
        Me.btnMoins15.Name = "btnMoins15"
        Me.btnMoins15.TabStop = False
        Me.btnMoins15.UseVisualStyleBackColor = False
        '
        'btnPlus15
        '
        Me.btnPlus15.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnPlus15, "btnPlus15")
        Me.btnPlus15.Name = "btnPlus15"
        Me.btnPlus15.UseVisualStyleBackColor = False
        '
        'txtNoProjet
        '
        resources.ApplyResources(Me.txtNoProjet, "txtNoProjet")
        Me.txtNoProjet.Name = "txtNoProjet"
        Me.txtNoProjet.ReadOnly = True
        Me.txtNoProjet.TabStop = False
        '
        'txtClient
        '
        resources.ApplyResources(Me.txtClient, "txtClient")
        Me.txtClient.Name = "txtClient"
        Me.txtClient.ReadOnly = True
        Me.txtClient.TabStop = False
        '
        'txtDescription
        '
        resources.ApplyResources(Me.txtDescription, "txtDescription")
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.TabStop = False
        '
        'txtDebut
        '
        resources.ApplyResources(Me.txtDebut, "txtDebut")
        Me.txtDebut.Name = "txtDebut"
        Me.txtDebut.ReadOnly = True
        Me.txtDebut.TabStop = False
        '
        'txtFin
        '
        resources.ApplyResources(Me.txtFin, "txtFin")
        Me.txtFin.Name = "txtFin"
        Me.txtFin.ReadOnly = True
        Me.txtFin.TabStop = False
        '
        'txtFacteur
        '
        resources.ApplyResources(Me.txtFacteur, "txtFacteur")
        Me.txtFacteur.Name = "txtFacteur"
        Me.txtFacteur.ReadOnly = True
        Me.txtFacteur.TabStop = False
        '
        'txtRef
        '
        resources.ApplyResources(Me.txtRef, "txtRef")
        Me.txtRef.Name = "txtRef"
        Me.txtRef.ReadOnly = True
        Me.txtRef.TabStop = False
        '
        'txtDuree
        '
        resources.ApplyResources(Me.txtDuree, "txtDuree")
        Me.txtDuree.Name = "txtDuree"
        Me.txtDuree.ReadOnly = True
        Me.txtDuree.TabStop = False
        '
        'btnEnreg
        '
        resources.ApplyResources(Me.btnEnreg, "btnEnreg")
        Me.btnEnreg.BackColor = System.Drawing.Color.Transparent
        Me.btnEnreg.Name = "btnEnreg"
        Me.btnEnreg.UseVisualStyleBackColor = False
        '
        'btnAnnuler
        '
        resources.ApplyResources(Me.btnAnnuler, "btnAnnuler")
        Me.btnAnnuler.BackColor = System.Drawing.Color.Transparent
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.UseVisualStyleBackColor = False
        '
        'txtActivite
        '
        resources.ApplyResources(Me.txtActivite, "txtActivite")
        Me.txtActivite.Name = "txtActivite"
        Me.txtActivite.ReadOnly = True
        Me.txtActivite.TabStop = False
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtHresSem)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtHresJour)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtHresSem
        '
        resources.ApplyResources(Me.txtHresSem, "txtHresSem")
        Me.txtHresSem.Name = "txtHresSem"
        Me.txtHresSem.ReadOnly = True
        Me.txtHresSem.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtHresJour
        '
        resources.ApplyResources(Me.txtHresJour, "txtHresJour")
        Me.txtHresJour.Name = "txtHresJour"
        Me.txtHresJour.ReadOnly = True
        Me.txtHresJour.TabStop = False
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.btnActivite)
        Me.GroupBox4.Controls.Add(Me.btnNote)
        Me.GroupBox4.Controls.Add(Me.btnRef)
        Me.GroupBox4.Controls.Add(Me.btnFacteur)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'btnActivite
        '
        Me.btnActivite.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnActivite, "btnActivite")
        Me.btnActivite.Name = "btnActivite"
        Me.btnActivite.UseVisualStyleBackColor = False
        '
        'btnNote
        '
        Me.btnNote.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnNote, "btnNote")
        Me.btnNote.Name = "btnNote"
        Me.btnNote.UseVisualStyleBackColor = False
        '
        'btnRef
        '
        Me.btnRef.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnRef, "btnRef")
        Me.btnRef.Name = "btnRef"
        Me.btnRef.UseVisualStyleBackColor = False
        '
        'btnFacteur
        '
        Me.btnFacteur.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnFacteur, "btnFacteur")
        Me.btnFacteur.Name = "btnFacteur"
        Me.btnFacteur.UseVisualStyleBackColor = False
        '
        'TimUpDwn3
        '
        Me.TimUpDwn3.Interval = 115
        '
        'Timer3
        '
        Me.Timer3.Interval = 115
        '
        'Timer4
        '
        Me.Timer4.Interval = 115
        '
        'Timer5
        '
        Me.Timer5.Interval = 500
        '
        'Timer6
        '
        Me.Timer6.Interval = 500
        '
        'TimUpDwn4
        '
        Me.TimUpDwn4.Interval = 115
        '
        'TimUpDwn5
        '
        Me.TimUpDwn5.Interval = 500
        '
        'TimUpDwn6
        '
        Me.TimUpDwn6.Interval = 500
        '
        'TimerPourAvert
        '
        Me.TimerPourAvert.Interval = 1000
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtAjusDuree)
        Me.GroupBox2.Controls.Add(Me.btnAjusDuree)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'txtAjusDuree
        '
        resources.ApplyResources(Me.txtAjusDuree, "txtAjusDuree")
        Me.txtAjusDuree.Name = "txtAjusDuree"
        Me.txtAjusDuree.ReadOnly = True
        Me.txtAjusDuree.TabStop = False
        '
        'btnAjusDuree
        '
        Me.btnAjusDuree.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnAjusDuree, "btnAjusDuree")
        Me.btnAjusDuree.Name = "btnAjusDuree"
        Me.btnAjusDuree.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'Frm_FeuilleTemps
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.txtActivite)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnEnreg)
        Me.Controls.Add(Me.txtDuree)
        Me.Controls.Add(Me.txtRef)
        Me.Controls.Add(Me.txtFacteur)
        Me.Controls.Add(Me.txtFin)
        Me.Controls.Add(Me.txtDebut)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtClient)
        Me.Controls.Add(Me.txtNoProjet)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSupprimer)
        Me.Controls.Add(Me.btnAjouter)
        Me.Controls.Add(Me.btnDescendre)
        Me.Controls.Add(Me.btnMonter)
        Me.Controls.Add(Me.btnQuitter)
        Me.Controls.Add(Me.lblDate6)
        Me.Controls.Add(Me.lblDate5)
        Me.Controls.Add(Me.lblDate4)
        Me.Controls.Add(Me.lblDate3)
        Me.Controls.Add(Me.lblDate2)
        Me.Controls.Add(Me.lblDate1)
        Me.Controls.Add(Me.lblDate0)
        Me.Controls.Add(Me.btnJour6)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Lbl_Date)
        Me.Controls.Add(Me.Lbl_Empl)
        Me.Controls.Add(Me.btnSemSuiv)
        Me.Controls.Add(Me.btnJour5)
        Me.Controls.Add(Me.btnJour4)
        Me.Controls.Add(Me.btnJour3)
        Me.Controls.Add(Me.btnJour2)
        Me.Controls.Add(Me.btnJour1)
        Me.Controls.Add(Me.btnJour0)
        Me.Controls.Add(Me.btnSemPrec)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_FeuilleTemps"
        Me.ShowInTaskbar = False
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
