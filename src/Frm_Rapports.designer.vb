Partial Class Frm_Rapports
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Vous pouvez la modifier à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Rapports))
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBoxClient = New System.Windows.Forms.GroupBox
        Me.GroupBoxRechClient = New System.Windows.Forms.GroupBox
        Me.Txt_RechClient2 = New System.Windows.Forms.TextBox
        Me.Txt_RechClient1 = New System.Windows.Forms.TextBox
        Me.Txt_RechClient0 = New System.Windows.Forms.TextBox
        Me.LblAff_RechClient2 = New System.Windows.Forms.Label
        Me.LblAff_RechClient1 = New System.Windows.Forms.Label
        Me.LblAff_RechClient0 = New System.Windows.Forms.Label
        Me.DataGridViewClient = New System.Windows.Forms.DataGridView
        Me.GroupBoxPrintClient = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.radbtnTempsSommaireClient = New System.Windows.Forms.RadioButton
        Me.radbtnTempsDetailClient = New System.Windows.Forms.RadioButton
        Me.radbtnPrintTousClient = New System.Windows.Forms.RadioButton
        Me.radbtnPrintClientSel = New System.Windows.Forms.RadioButton
        Me.btnPrintClient = New System.Windows.Forms.Button
        Me.btnShowClient = New System.Windows.Forms.Button
        Me.GroupBoxPeriodeClient = New System.Windows.Forms.GroupBox
        Me.CmbAnneeClient = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.DTPickPer2Client = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnSemAvClient = New System.Windows.Forms.Button
        Me.btnSemRecClient = New System.Windows.Forms.Button
        Me.txtSemClient = New System.Windows.Forms.TextBox
        Me.DTPickPer1Client = New System.Windows.Forms.DateTimePicker
        Me.radbtnPer4Client = New System.Windows.Forms.RadioButton
        Me.radbtnPer3Client = New System.Windows.Forms.RadioButton
        Me.radbtnPer2Client = New System.Windows.Forms.RadioButton
        Me.CmbMoisClient = New System.Windows.Forms.ComboBox
        Me.radbtnPer1Client = New System.Windows.Forms.RadioButton
        Me.DTPickJourClient = New System.Windows.Forms.DateTimePicker
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBoxEmpl = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DataGridViewQuart = New System.Windows.Forms.DataGridView
        Me.GroupBoxRechEmpl = New System.Windows.Forms.GroupBox
        Me.Txt_RechEmpl5 = New System.Windows.Forms.TextBox
        Me.Txt_RechEmpl4 = New System.Windows.Forms.TextBox
        Me.LblAff_RechEmpl5 = New System.Windows.Forms.Label
        Me.LblAff_RechEmpl4 = New System.Windows.Forms.Label
        Me.Txt_RechEmpl3 = New System.Windows.Forms.TextBox
        Me.Txt_RechEmpl2 = New System.Windows.Forms.TextBox
        Me.Txt_RechEmpl1 = New System.Windows.Forms.TextBox
        Me.Txt_RechEmpl0 = New System.Windows.Forms.TextBox
        Me.LblAff_RechEmpl3 = New System.Windows.Forms.Label
        Me.LblAff_RechEmpl2 = New System.Windows.Forms.Label
        Me.LblAff_RechEmpl1 = New System.Windows.Forms.Label
        Me.LblAff_RechEmpl0 = New System.Windows.Forms.Label
        Me.DataGridViewEmpl = New System.Windows.Forms.DataGridView
        Me.GroupBoxPrintEmpl = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radbtnTempsSommaireEmpl = New System.Windows.Forms.RadioButton
        Me.radbtnTempsDetailEmpl = New System.Windows.Forms.RadioButton
        Me.radbtnPrintTousEmpl = New System.Windows.Forms.RadioButton
        Me.radbtnPrintEmplSel = New System.Windows.Forms.RadioButton
        Me.btnPrintEmpl = New System.Windows.Forms.Button
        Me.btnShowEmpl = New System.Windows.Forms.Button
        Me.GroupBoxPeriodeEmpl = New System.Windows.Forms.GroupBox
        Me.CmbAnneeEmpl = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DTPickPer2Empl = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSemAvEmpl = New System.Windows.Forms.Button
        Me.btnSemRecEmpl = New System.Windows.Forms.Button
        Me.txtSemEmpl = New System.Windows.Forms.TextBox
        Me.DTPickPer1Empl = New System.Windows.Forms.DateTimePicker
        Me.radbtnPer4Empl = New System.Windows.Forms.RadioButton
        Me.radbtnPer3Empl = New System.Windows.Forms.RadioButton
        Me.radbtnPer2Empl = New System.Windows.Forms.RadioButton
        Me.CmbMoisEmpl = New System.Windows.Forms.ComboBox
        Me.radbtnPer1Empl = New System.Windows.Forms.RadioButton
        Me.DTPickJourEmpl = New System.Windows.Forms.DateTimePicker
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.GroupBoxTri = New System.Windows.Forms.GroupBox
        Me.RadioButtonTriParDate = New System.Windows.Forms.RadioButton
        Me.RadioButtonTriParProjet = New System.Windows.Forms.RadioButton
        Me.GroupBoxTriClient = New System.Windows.Forms.GroupBox
        Me.RadioButtonClientTrierParProjet = New System.Windows.Forms.RadioButton
        Me.RadioButtonClientTrierParDate = New System.Windows.Forms.RadioButton
        Me.TabPage2.SuspendLayout()
        Me.GroupBoxClient.SuspendLayout()
        Me.GroupBoxRechClient.SuspendLayout()
        CType(Me.DataGridViewClient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPrintClient.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxPeriodeClient.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBoxEmpl.SuspendLayout()
        CType(Me.DataGridViewQuart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxRechEmpl.SuspendLayout()
        CType(Me.DataGridViewEmpl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPrintEmpl.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxPeriodeEmpl.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.GroupBoxTri.SuspendLayout()
        Me.GroupBoxTriClient.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBoxClient)
        Me.TabPage2.Controls.Add(Me.GroupBoxPrintClient)
        Me.TabPage2.Controls.Add(Me.GroupBoxPeriodeClient)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBoxClient
        '
        resources.ApplyResources(Me.GroupBoxClient, "GroupBoxClient")
        Me.GroupBoxClient.Controls.Add(Me.GroupBoxRechClient)
        Me.GroupBoxClient.Controls.Add(Me.DataGridViewClient)
        Me.GroupBoxClient.Name = "GroupBoxClient"
        Me.GroupBoxClient.TabStop = False
        '
        'GroupBoxRechClient
        '
        resources.ApplyResources(Me.GroupBoxRechClient, "GroupBoxRechClient")
        Me.GroupBoxRechClient.Controls.Add(Me.Txt_RechClient2)
        Me.GroupBoxRechClient.Controls.Add(Me.Txt_RechClient1)
        Me.GroupBoxRechClient.Controls.Add(Me.Txt_RechClient0)
        Me.GroupBoxRechClient.Controls.Add(Me.LblAff_RechClient2)
        Me.GroupBoxRechClient.Controls.Add(Me.LblAff_RechClient1)
        Me.GroupBoxRechClient.Controls.Add(Me.LblAff_RechClient0)
        Me.GroupBoxRechClient.Name = "GroupBoxRechClient"
        Me.GroupBoxRechClient.TabStop = False
        '
        'Txt_RechClient2
        '
        resources.ApplyResources(Me.Txt_RechClient2, "Txt_RechClient2")
        Me.Txt_RechClient2.Name = "Txt_RechClient2"
        '
        'Txt_RechClient1
        '
        resources.ApplyResources(Me.Txt_RechClient1, "Txt_RechClient1")
        Me.Txt_RechClient1.Name = "Txt_RechClient1"
        '
        'Txt_RechClient0
        '
        resources.ApplyResources(Me.Txt_RechClient0, "Txt_RechClient0")
        Me.Txt_RechClient0.Name = "Txt_RechClient0"
        '
        'LblAff_RechClient2
        '
        resources.ApplyResources(Me.LblAff_RechClient2, "LblAff_RechClient2")
        Me.LblAff_RechClient2.Name = "LblAff_RechClient2"
        '
        'LblAff_RechClient1
        '
        resources.ApplyResources(Me.LblAff_RechClient1, "LblAff_RechClient1")
        Me.LblAff_RechClient1.Name = "LblAff_RechClient1"
        '
        'LblAff_RechClient0
        '
        resources.ApplyResources(Me.LblAff_RechClient0, "LblAff_RechClient0")
        Me.LblAff_RechClient0.Name = "LblAff_RechClient0"
        '
        'DataGridViewClient
        '
        Me.DataGridViewClient.AllowUserToAddRows = False
        Me.DataGridViewClient.AllowUserToDeleteRows = False
        Me.DataGridViewClient.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridViewClient, "DataGridViewClient")
        Me.DataGridViewClient.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewClient.Name = "DataGridViewClient"
        Me.DataGridViewClient.ReadOnly = True
        Me.DataGridViewClient.RowHeadersVisible = False
        Me.DataGridViewClient.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'GroupBoxPrintClient
        '
        resources.ApplyResources(Me.GroupBoxPrintClient, "GroupBoxPrintClient")
        Me.GroupBoxPrintClient.Controls.Add(Me.GroupBoxTriClient)
        Me.GroupBoxPrintClient.Controls.Add(Me.GroupBox2)
        Me.GroupBoxPrintClient.Controls.Add(Me.radbtnPrintTousClient)
        Me.GroupBoxPrintClient.Controls.Add(Me.radbtnPrintClientSel)
        Me.GroupBoxPrintClient.Controls.Add(Me.btnPrintClient)
        Me.GroupBoxPrintClient.Controls.Add(Me.btnShowClient)
        Me.GroupBoxPrintClient.Name = "GroupBoxPrintClient"
        Me.GroupBoxPrintClient.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radbtnTempsSommaireClient)
        Me.GroupBox2.Controls.Add(Me.radbtnTempsDetailClient)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'radbtnTempsSommaireClient
        '
        resources.ApplyResources(Me.radbtnTempsSommaireClient, "radbtnTempsSommaireClient")
        Me.radbtnTempsSommaireClient.Name = "radbtnTempsSommaireClient"
        Me.radbtnTempsSommaireClient.UseVisualStyleBackColor = True
        '
        'radbtnTempsDetailClient
        '
        resources.ApplyResources(Me.radbtnTempsDetailClient, "radbtnTempsDetailClient")
        Me.radbtnTempsDetailClient.Checked = True
        Me.radbtnTempsDetailClient.Name = "radbtnTempsDetailClient"
        Me.radbtnTempsDetailClient.TabStop = True
        Me.radbtnTempsDetailClient.UseVisualStyleBackColor = True
        '
        'radbtnPrintTousClient
        '
        resources.ApplyResources(Me.radbtnPrintTousClient, "radbtnPrintTousClient")
        Me.radbtnPrintTousClient.Name = "radbtnPrintTousClient"
        Me.radbtnPrintTousClient.UseVisualStyleBackColor = True
        '
        'radbtnPrintClientSel
        '
        resources.ApplyResources(Me.radbtnPrintClientSel, "radbtnPrintClientSel")
        Me.radbtnPrintClientSel.Checked = True
        Me.radbtnPrintClientSel.Name = "radbtnPrintClientSel"
        Me.radbtnPrintClientSel.TabStop = True
        Me.radbtnPrintClientSel.UseVisualStyleBackColor = True
        '
        'btnPrintClient
        '
        resources.ApplyResources(Me.btnPrintClient, "btnPrintClient")
        Me.btnPrintClient.Name = "btnPrintClient"
        Me.btnPrintClient.UseVisualStyleBackColor = True
        '
        'btnShowClient
        '
        resources.ApplyResources(Me.btnShowClient, "btnShowClient")
        Me.btnShowClient.Name = "btnShowClient"
        Me.btnShowClient.UseVisualStyleBackColor = True
        '
        'GroupBoxPeriodeClient
        '
        resources.ApplyResources(Me.GroupBoxPeriodeClient, "GroupBoxPeriodeClient")
        Me.GroupBoxPeriodeClient.Controls.Add(Me.CmbAnneeClient)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.Label3)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.DTPickPer2Client)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.Label4)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.btnSemAvClient)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.btnSemRecClient)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.txtSemClient)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.DTPickPer1Client)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.radbtnPer4Client)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.radbtnPer3Client)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.radbtnPer2Client)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.CmbMoisClient)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.radbtnPer1Client)
        Me.GroupBoxPeriodeClient.Controls.Add(Me.DTPickJourClient)
        Me.GroupBoxPeriodeClient.Name = "GroupBoxPeriodeClient"
        Me.GroupBoxPeriodeClient.TabStop = False
        '
        'CmbAnneeClient
        '
        Me.CmbAnneeClient.FormattingEnabled = True
        resources.ApplyResources(Me.CmbAnneeClient, "CmbAnneeClient")
        Me.CmbAnneeClient.Name = "CmbAnneeClient"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'DTPickPer2Client
        '
        Me.DTPickPer2Client.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTPickPer2Client, "DTPickPer2Client")
        Me.DTPickPer2Client.Name = "DTPickPer2Client"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'btnSemAvClient
        '
        resources.ApplyResources(Me.btnSemAvClient, "btnSemAvClient")
        Me.btnSemAvClient.Name = "btnSemAvClient"
        Me.btnSemAvClient.UseVisualStyleBackColor = True
        '
        'btnSemRecClient
        '
        resources.ApplyResources(Me.btnSemRecClient, "btnSemRecClient")
        Me.btnSemRecClient.Name = "btnSemRecClient"
        Me.btnSemRecClient.UseVisualStyleBackColor = True
        '
        'txtSemClient
        '
        resources.ApplyResources(Me.txtSemClient, "txtSemClient")
        Me.txtSemClient.Name = "txtSemClient"
        '
        'DTPickPer1Client
        '
        Me.DTPickPer1Client.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTPickPer1Client, "DTPickPer1Client")
        Me.DTPickPer1Client.Name = "DTPickPer1Client"
        '
        'radbtnPer4Client
        '
        resources.ApplyResources(Me.radbtnPer4Client, "radbtnPer4Client")
        Me.radbtnPer4Client.Checked = True
        Me.radbtnPer4Client.Name = "radbtnPer4Client"
        Me.radbtnPer4Client.TabStop = True
        Me.radbtnPer4Client.UseVisualStyleBackColor = True
        '
        'radbtnPer3Client
        '
        resources.ApplyResources(Me.radbtnPer3Client, "radbtnPer3Client")
        Me.radbtnPer3Client.Name = "radbtnPer3Client"
        Me.radbtnPer3Client.UseVisualStyleBackColor = True
        '
        'radbtnPer2Client
        '
        resources.ApplyResources(Me.radbtnPer2Client, "radbtnPer2Client")
        Me.radbtnPer2Client.Name = "radbtnPer2Client"
        Me.radbtnPer2Client.UseVisualStyleBackColor = True
        '
        'CmbMoisClient
        '
        Me.CmbMoisClient.FormattingEnabled = True
        resources.ApplyResources(Me.CmbMoisClient, "CmbMoisClient")
        Me.CmbMoisClient.Name = "CmbMoisClient"
        '
        'radbtnPer1Client
        '
        resources.ApplyResources(Me.radbtnPer1Client, "radbtnPer1Client")
        Me.radbtnPer1Client.Name = "radbtnPer1Client"
        Me.radbtnPer1Client.UseVisualStyleBackColor = True
        '
        'DTPickJourClient
        '
        Me.DTPickJourClient.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTPickJourClient, "DTPickJourClient")
        Me.DTPickJourClient.Name = "DTPickJourClient"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBoxEmpl)
        Me.TabPage1.Controls.Add(Me.GroupBoxPrintEmpl)
        Me.TabPage1.Controls.Add(Me.GroupBoxPeriodeEmpl)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBoxEmpl
        '
        resources.ApplyResources(Me.GroupBoxEmpl, "GroupBoxEmpl")
        Me.GroupBoxEmpl.Controls.Add(Me.Label6)
        Me.GroupBoxEmpl.Controls.Add(Me.Label5)
        Me.GroupBoxEmpl.Controls.Add(Me.DataGridViewQuart)
        Me.GroupBoxEmpl.Controls.Add(Me.GroupBoxRechEmpl)
        Me.GroupBoxEmpl.Controls.Add(Me.DataGridViewEmpl)
        Me.GroupBoxEmpl.Name = "GroupBoxEmpl"
        Me.GroupBoxEmpl.TabStop = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'DataGridViewQuart
        '
        Me.DataGridViewQuart.AllowUserToAddRows = False
        Me.DataGridViewQuart.AllowUserToDeleteRows = False
        Me.DataGridViewQuart.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridViewQuart, "DataGridViewQuart")
        Me.DataGridViewQuart.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewQuart.Name = "DataGridViewQuart"
        Me.DataGridViewQuart.ReadOnly = True
        Me.DataGridViewQuart.RowHeadersVisible = False
        Me.DataGridViewQuart.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'GroupBoxRechEmpl
        '
        resources.ApplyResources(Me.GroupBoxRechEmpl, "GroupBoxRechEmpl")
        Me.GroupBoxRechEmpl.Controls.Add(Me.Txt_RechEmpl5)
        Me.GroupBoxRechEmpl.Controls.Add(Me.Txt_RechEmpl4)
        Me.GroupBoxRechEmpl.Controls.Add(Me.LblAff_RechEmpl5)
        Me.GroupBoxRechEmpl.Controls.Add(Me.LblAff_RechEmpl4)
        Me.GroupBoxRechEmpl.Controls.Add(Me.Txt_RechEmpl3)
        Me.GroupBoxRechEmpl.Controls.Add(Me.Txt_RechEmpl2)
        Me.GroupBoxRechEmpl.Controls.Add(Me.Txt_RechEmpl1)
        Me.GroupBoxRechEmpl.Controls.Add(Me.Txt_RechEmpl0)
        Me.GroupBoxRechEmpl.Controls.Add(Me.LblAff_RechEmpl3)
        Me.GroupBoxRechEmpl.Controls.Add(Me.LblAff_RechEmpl2)
        Me.GroupBoxRechEmpl.Controls.Add(Me.LblAff_RechEmpl1)
        Me.GroupBoxRechEmpl.Controls.Add(Me.LblAff_RechEmpl0)
        Me.GroupBoxRechEmpl.Name = "GroupBoxRechEmpl"
        Me.GroupBoxRechEmpl.TabStop = False
        '
        'Txt_RechEmpl5
        '
        resources.ApplyResources(Me.Txt_RechEmpl5, "Txt_RechEmpl5")
        Me.Txt_RechEmpl5.Name = "Txt_RechEmpl5"
        '
        'Txt_RechEmpl4
        '
        resources.ApplyResources(Me.Txt_RechEmpl4, "Txt_RechEmpl4")
        Me.Txt_RechEmpl4.Name = "Txt_RechEmpl4"
        '
        'LblAff_RechEmpl5
        '
        resources.ApplyResources(Me.LblAff_RechEmpl5, "LblAff_RechEmpl5")
        Me.LblAff_RechEmpl5.Name = "LblAff_RechEmpl5"
        '
        'LblAff_RechEmpl4
        '
        resources.ApplyResources(Me.LblAff_RechEmpl4, "LblAff_RechEmpl4")
        Me.LblAff_RechEmpl4.Name = "LblAff_RechEmpl4"
        '
        'Txt_RechEmpl3
        '
        resources.ApplyResources(Me.Txt_RechEmpl3, "Txt_RechEmpl3")
        Me.Txt_RechEmpl3.Name = "Txt_RechEmpl3"
        '
        'Txt_RechEmpl2
        '
        resources.ApplyResources(Me.Txt_RechEmpl2, "Txt_RechEmpl2")
        Me.Txt_RechEmpl2.Name = "Txt_RechEmpl2"
        '
        'Txt_RechEmpl1
        '
        resources.ApplyResources(Me.Txt_RechEmpl1, "Txt_RechEmpl1")
        Me.Txt_RechEmpl1.Name = "Txt_RechEmpl1"
        '
        'Txt_RechEmpl0
        '
        resources.ApplyResources(Me.Txt_RechEmpl0, "Txt_RechEmpl0")
        Me.Txt_RechEmpl0.Name = "Txt_RechEmpl0"
        '
        'LblAff_RechEmpl3
        '
        resources.ApplyResources(Me.LblAff_RechEmpl3, "LblAff_RechEmpl3")
        Me.LblAff_RechEmpl3.Name = "LblAff_RechEmpl3"
        '
        'LblAff_RechEmpl2
        '
        resources.ApplyResources(Me.LblAff_RechEmpl2, "LblAff_RechEmpl2")
        Me.LblAff_RechEmpl2.Name = "LblAff_RechEmpl2"
        '
        'LblAff_RechEmpl1
        '
        resources.ApplyResources(Me.LblAff_RechEmpl1, "LblAff_RechEmpl1")
        Me.LblAff_RechEmpl1.Name = "LblAff_RechEmpl1"
        '
        'LblAff_RechEmpl0
        '
        resources.ApplyResources(Me.LblAff_RechEmpl0, "LblAff_RechEmpl0")
        Me.LblAff_RechEmpl0.Name = "LblAff_RechEmpl0"
        '
        'DataGridViewEmpl
        '
        Me.DataGridViewEmpl.AllowUserToAddRows = False
        Me.DataGridViewEmpl.AllowUserToDeleteRows = False
        Me.DataGridViewEmpl.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridViewEmpl, "DataGridViewEmpl")
        Me.DataGridViewEmpl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewEmpl.Name = "DataGridViewEmpl"
        Me.DataGridViewEmpl.ReadOnly = True
        Me.DataGridViewEmpl.RowHeadersVisible = False
        Me.DataGridViewEmpl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'GroupBoxPrintEmpl
        '
        resources.ApplyResources(Me.GroupBoxPrintEmpl, "GroupBoxPrintEmpl")
        Me.GroupBoxPrintEmpl.Controls.Add(Me.GroupBoxTri)
        Me.GroupBoxPrintEmpl.Controls.Add(Me.GroupBox1)
        Me.GroupBoxPrintEmpl.Controls.Add(Me.radbtnPrintTousEmpl)
        Me.GroupBoxPrintEmpl.Controls.Add(Me.radbtnPrintEmplSel)
        Me.GroupBoxPrintEmpl.Controls.Add(Me.btnPrintEmpl)
        Me.GroupBoxPrintEmpl.Controls.Add(Me.btnShowEmpl)
        Me.GroupBoxPrintEmpl.Name = "GroupBoxPrintEmpl"
        Me.GroupBoxPrintEmpl.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radbtnTempsSommaireEmpl)
        Me.GroupBox1.Controls.Add(Me.radbtnTempsDetailEmpl)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'radbtnTempsSommaireEmpl
        '
        resources.ApplyResources(Me.radbtnTempsSommaireEmpl, "radbtnTempsSommaireEmpl")
        Me.radbtnTempsSommaireEmpl.Name = "radbtnTempsSommaireEmpl"
        Me.radbtnTempsSommaireEmpl.UseVisualStyleBackColor = True
        '
        'radbtnTempsDetailEmpl
        '
        resources.ApplyResources(Me.radbtnTempsDetailEmpl, "radbtnTempsDetailEmpl")
        Me.radbtnTempsDetailEmpl.Checked = True
        Me.radbtnTempsDetailEmpl.Name = "radbtnTempsDetailEmpl"
        Me.radbtnTempsDetailEmpl.TabStop = True
        Me.radbtnTempsDetailEmpl.UseVisualStyleBackColor = True
        '
        'radbtnPrintTousEmpl
        '
        resources.ApplyResources(Me.radbtnPrintTousEmpl, "radbtnPrintTousEmpl")
        Me.radbtnPrintTousEmpl.Name = "radbtnPrintTousEmpl"
        Me.radbtnPrintTousEmpl.UseVisualStyleBackColor = True
        '
        'radbtnPrintEmplSel
        '
        resources.ApplyResources(Me.radbtnPrintEmplSel, "radbtnPrintEmplSel")
        Me.radbtnPrintEmplSel.Checked = True
        Me.radbtnPrintEmplSel.Name = "radbtnPrintEmplSel"
        Me.radbtnPrintEmplSel.TabStop = True
        Me.radbtnPrintEmplSel.UseVisualStyleBackColor = True
        '
        'btnPrintEmpl
        '
        Me.btnPrintEmpl.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnPrintEmpl, "btnPrintEmpl")
        Me.btnPrintEmpl.Name = "btnPrintEmpl"
        Me.btnPrintEmpl.UseVisualStyleBackColor = False
        '
        'btnShowEmpl
        '
        Me.btnShowEmpl.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnShowEmpl, "btnShowEmpl")
        Me.btnShowEmpl.Name = "btnShowEmpl"
        Me.btnShowEmpl.UseVisualStyleBackColor = False
        '
        'GroupBoxPeriodeEmpl
        '
        resources.ApplyResources(Me.GroupBoxPeriodeEmpl, "GroupBoxPeriodeEmpl")
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.CmbAnneeEmpl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.Label2)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.DTPickPer2Empl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.Label1)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.btnSemAvEmpl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.btnSemRecEmpl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.txtSemEmpl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.DTPickPer1Empl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.radbtnPer4Empl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.radbtnPer3Empl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.radbtnPer2Empl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.CmbMoisEmpl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.radbtnPer1Empl)
        Me.GroupBoxPeriodeEmpl.Controls.Add(Me.DTPickJourEmpl)
        Me.GroupBoxPeriodeEmpl.Name = "GroupBoxPeriodeEmpl"
        Me.GroupBoxPeriodeEmpl.TabStop = False
        '
        'CmbAnneeEmpl
        '
        Me.CmbAnneeEmpl.FormattingEnabled = True
        resources.ApplyResources(Me.CmbAnneeEmpl, "CmbAnneeEmpl")
        Me.CmbAnneeEmpl.Name = "CmbAnneeEmpl"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'DTPickPer2Empl
        '
        Me.DTPickPer2Empl.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTPickPer2Empl, "DTPickPer2Empl")
        Me.DTPickPer2Empl.Name = "DTPickPer2Empl"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnSemAvEmpl
        '
        resources.ApplyResources(Me.btnSemAvEmpl, "btnSemAvEmpl")
        Me.btnSemAvEmpl.Name = "btnSemAvEmpl"
        Me.btnSemAvEmpl.UseVisualStyleBackColor = True
        '
        'btnSemRecEmpl
        '
        resources.ApplyResources(Me.btnSemRecEmpl, "btnSemRecEmpl")
        Me.btnSemRecEmpl.Name = "btnSemRecEmpl"
        Me.btnSemRecEmpl.UseVisualStyleBackColor = True
        '
        'txtSemEmpl
        '
        resources.ApplyResources(Me.txtSemEmpl, "txtSemEmpl")
        Me.txtSemEmpl.Name = "txtSemEmpl"
        '
        'DTPickPer1Empl
        '
        Me.DTPickPer1Empl.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTPickPer1Empl, "DTPickPer1Empl")
        Me.DTPickPer1Empl.Name = "DTPickPer1Empl"
        '
        'radbtnPer4Empl
        '
        resources.ApplyResources(Me.radbtnPer4Empl, "radbtnPer4Empl")
        Me.radbtnPer4Empl.Checked = True
        Me.radbtnPer4Empl.Name = "radbtnPer4Empl"
        Me.radbtnPer4Empl.TabStop = True
        Me.radbtnPer4Empl.UseVisualStyleBackColor = True
        '
        'radbtnPer3Empl
        '
        resources.ApplyResources(Me.radbtnPer3Empl, "radbtnPer3Empl")
        Me.radbtnPer3Empl.Name = "radbtnPer3Empl"
        Me.radbtnPer3Empl.UseVisualStyleBackColor = True
        '
        'radbtnPer2Empl
        '
        resources.ApplyResources(Me.radbtnPer2Empl, "radbtnPer2Empl")
        Me.radbtnPer2Empl.Name = "radbtnPer2Empl"
        Me.radbtnPer2Empl.UseVisualStyleBackColor = True
        '
        'CmbMoisEmpl
        '
        Me.CmbMoisEmpl.FormattingEnabled = True
        resources.ApplyResources(Me.CmbMoisEmpl, "CmbMoisEmpl")
        Me.CmbMoisEmpl.Name = "CmbMoisEmpl"
        '
        'radbtnPer1Empl
        '
        resources.ApplyResources(Me.radbtnPer1Empl, "radbtnPer1Empl")
        Me.radbtnPer1Empl.Name = "radbtnPer1Empl"
        Me.radbtnPer1Empl.UseVisualStyleBackColor = True
        '
        'DTPickJourEmpl
        '
        Me.DTPickJourEmpl.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTPickJourEmpl, "DTPickJourEmpl")
        Me.DTPickJourEmpl.Name = "DTPickJourEmpl"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'GroupBoxTri
        '
        Me.GroupBoxTri.Controls.Add(Me.RadioButtonTriParProjet)
        Me.GroupBoxTri.Controls.Add(Me.RadioButtonTriParDate)
        resources.ApplyResources(Me.GroupBoxTri, "GroupBoxTri")
        Me.GroupBoxTri.Name = "GroupBoxTri"
        Me.GroupBoxTri.TabStop = False
        '
        'RadioButtonTriParDate
        '
        resources.ApplyResources(Me.RadioButtonTriParDate, "RadioButtonTriParDate")
        Me.RadioButtonTriParDate.Checked = True
        Me.RadioButtonTriParDate.Name = "RadioButtonTriParDate"
        Me.RadioButtonTriParDate.UseVisualStyleBackColor = True
        '
        'RadioButtonTriParProjet
        '
        resources.ApplyResources(Me.RadioButtonTriParProjet, "RadioButtonTriParProjet")
        Me.RadioButtonTriParProjet.Name = "RadioButtonTriParProjet"
        Me.RadioButtonTriParProjet.UseVisualStyleBackColor = True
        '
        'GroupBoxTriClient
        '
        Me.GroupBoxTriClient.Controls.Add(Me.RadioButtonClientTrierParProjet)
        Me.GroupBoxTriClient.Controls.Add(Me.RadioButtonClientTrierParDate)
        resources.ApplyResources(Me.GroupBoxTriClient, "GroupBoxTriClient")
        Me.GroupBoxTriClient.Name = "GroupBoxTriClient"
        Me.GroupBoxTriClient.TabStop = False
        '
        'RadioButtonClientTrierParProjet
        '
        resources.ApplyResources(Me.RadioButtonClientTrierParProjet, "RadioButtonClientTrierParProjet")
        Me.RadioButtonClientTrierParProjet.Name = "RadioButtonClientTrierParProjet"
        Me.RadioButtonClientTrierParProjet.UseVisualStyleBackColor = True
        '
        'RadioButtonClientTrierParDate
        '
        resources.ApplyResources(Me.RadioButtonClientTrierParDate, "RadioButtonClientTrierParDate")
        Me.RadioButtonClientTrierParDate.Checked = True
        Me.RadioButtonClientTrierParDate.Name = "RadioButtonClientTrierParDate"
        Me.RadioButtonClientTrierParDate.UseVisualStyleBackColor = True
        '
        'Frm_Rapports
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "Frm_Rapports"
        Me.ShowInTaskbar = False
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBoxClient.ResumeLayout(False)
        Me.GroupBoxRechClient.ResumeLayout(False)
        Me.GroupBoxRechClient.PerformLayout()
        CType(Me.DataGridViewClient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPrintClient.ResumeLayout(False)
        Me.GroupBoxPrintClient.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxPeriodeClient.ResumeLayout(False)
        Me.GroupBoxPeriodeClient.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBoxEmpl.ResumeLayout(False)
        Me.GroupBoxEmpl.PerformLayout()
        CType(Me.DataGridViewQuart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRechEmpl.ResumeLayout(False)
        Me.GroupBoxRechEmpl.PerformLayout()
        CType(Me.DataGridViewEmpl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPrintEmpl.ResumeLayout(False)
        Me.GroupBoxPrintEmpl.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxPeriodeEmpl.ResumeLayout(False)
        Me.GroupBoxPeriodeEmpl.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.GroupBoxTri.ResumeLayout(False)
        Me.GroupBoxTri.PerformLayout()
        Me.GroupBoxTriClient.ResumeLayout(False)
        Me.GroupBoxTriClient.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
