Partial Class Frm_TypeProjetsAjoutModif
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TypeProjetsAjoutModif))
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label
        Me.LblAff_Feuille2 = New System.Windows.Forms.Label
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label
        Me.Txt_Feuille0 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille1 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille2 = New System.Windows.Forms.TextBox
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.btnEnregistrer = New System.Windows.Forms.Button
        Me.ChkBox33 = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Txt_Feuille32 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille31 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille30 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille29 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille28 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille27 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille26 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille25 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille24 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille23 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille22 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille21 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille20 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille19 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille18 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille17 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille16 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille15 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille14 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille13 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille12 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille11 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille10 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille9 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille8 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille7 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille6 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille5 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille4 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Txt_Feuille93 = New System.Windows.Forms.TextBox
        Me.ChkBox63 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille92 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille91 = New System.Windows.Forms.TextBox
        Me.ChkBox62 = New System.Windows.Forms.CheckBox
        Me.ChkBox61 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille90 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille89 = New System.Windows.Forms.TextBox
        Me.ChkBox60 = New System.Windows.Forms.CheckBox
        Me.ChkBox59 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille88 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille87 = New System.Windows.Forms.TextBox
        Me.ChkBox58 = New System.Windows.Forms.CheckBox
        Me.ChkBox57 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille86 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille85 = New System.Windows.Forms.TextBox
        Me.ChkBox56 = New System.Windows.Forms.CheckBox
        Me.ChkBox55 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille84 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille83 = New System.Windows.Forms.TextBox
        Me.ChkBox54 = New System.Windows.Forms.CheckBox
        Me.ChkBox53 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille82 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille81 = New System.Windows.Forms.TextBox
        Me.ChkBox52 = New System.Windows.Forms.CheckBox
        Me.ChkBox51 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille80 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Txt_Feuille79 = New System.Windows.Forms.TextBox
        Me.ChkBox50 = New System.Windows.Forms.CheckBox
        Me.ChkBox49 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille78 = New System.Windows.Forms.TextBox
        Me.ChkBox48 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille77 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille76 = New System.Windows.Forms.TextBox
        Me.ChkBox47 = New System.Windows.Forms.CheckBox
        Me.ChkBox46 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille75 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille74 = New System.Windows.Forms.TextBox
        Me.ChkBox45 = New System.Windows.Forms.CheckBox
        Me.ChkBox44 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille73 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille72 = New System.Windows.Forms.TextBox
        Me.ChkBox43 = New System.Windows.Forms.CheckBox
        Me.ChkBox42 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille71 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille70 = New System.Windows.Forms.TextBox
        Me.ChkBox41 = New System.Windows.Forms.CheckBox
        Me.ChkBox40 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille69 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille68 = New System.Windows.Forms.TextBox
        Me.ChkBox39 = New System.Windows.Forms.CheckBox
        Me.ChkBox38 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille67 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille66 = New System.Windows.Forms.TextBox
        Me.ChkBox37 = New System.Windows.Forms.CheckBox
        Me.ChkBox36 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille65 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Txt_Feuille64 = New System.Windows.Forms.TextBox
        Me.ChkBox35 = New System.Windows.Forms.CheckBox
        Me.ChkBox34 = New System.Windows.Forms.CheckBox
        Me.LblAff_Feuille32 = New System.Windows.Forms.Label
        Me.LblAff_Feuille31 = New System.Windows.Forms.Label
        Me.LblAff_Feuille30 = New System.Windows.Forms.Label
        Me.LblAff_Feuille29 = New System.Windows.Forms.Label
        Me.LblAff_Feuille28 = New System.Windows.Forms.Label
        Me.LblAff_Feuille27 = New System.Windows.Forms.Label
        Me.LblAff_Feuille26 = New System.Windows.Forms.Label
        Me.LblAff_Feuille25 = New System.Windows.Forms.Label
        Me.LblAff_Feuille24 = New System.Windows.Forms.Label
        Me.LblAff_Feuille23 = New System.Windows.Forms.Label
        Me.LblAff_Feuille22 = New System.Windows.Forms.Label
        Me.LblAff_Feuille21 = New System.Windows.Forms.Label
        Me.LblAff_Feuille20 = New System.Windows.Forms.Label
        Me.LblAff_Feuille19 = New System.Windows.Forms.Label
        Me.LblAff_Feuille18 = New System.Windows.Forms.Label
        Me.LblAff_Feuille17 = New System.Windows.Forms.Label
        Me.LblAff_Feuille16 = New System.Windows.Forms.Label
        Me.LblAff_Feuille15 = New System.Windows.Forms.Label
        Me.LblAff_Feuille14 = New System.Windows.Forms.Label
        Me.LblAff_Feuille13 = New System.Windows.Forms.Label
        Me.LblAff_Feuille12 = New System.Windows.Forms.Label
        Me.LblAff_Feuille11 = New System.Windows.Forms.Label
        Me.LblAff_Feuille10 = New System.Windows.Forms.Label
        Me.LblAff_Feuille9 = New System.Windows.Forms.Label
        Me.LblAff_Feuille8 = New System.Windows.Forms.Label
        Me.LblAff_Feuille7 = New System.Windows.Forms.Label
        Me.LblAff_Feuille6 = New System.Windows.Forms.Label
        Me.LblAff_Feuille5 = New System.Windows.Forms.Label
        Me.LblAff_Feuille4 = New System.Windows.Forms.Label
        Me.LblAff_Feuille3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblAff_Feuille0
        '
        resources.ApplyResources(Me.LblAff_Feuille0, "LblAff_Feuille0")
        Me.LblAff_Feuille0.Name = "LblAff_Feuille0"
        '
        'LblAff_Feuille2
        '
        resources.ApplyResources(Me.LblAff_Feuille2, "LblAff_Feuille2")
        Me.LblAff_Feuille2.Name = "LblAff_Feuille2"
        '
        'LblAff_Feuille1
        '
        resources.ApplyResources(Me.LblAff_Feuille1, "LblAff_Feuille1")
        Me.LblAff_Feuille1.Name = "LblAff_Feuille1"
        '
        'Txt_Feuille0
        '
        resources.ApplyResources(Me.Txt_Feuille0, "Txt_Feuille0")
        Me.Txt_Feuille0.Name = "Txt_Feuille0"
        '
        'Txt_Feuille1
        '
        resources.ApplyResources(Me.Txt_Feuille1, "Txt_Feuille1")
        Me.Txt_Feuille1.Name = "Txt_Feuille1"
        '
        'Txt_Feuille2
        '
        resources.ApplyResources(Me.Txt_Feuille2, "Txt_Feuille2")
        Me.Txt_Feuille2.Name = "Txt_Feuille2"
        '
        'btnAnnuler
        '
        resources.ApplyResources(Me.btnAnnuler, "btnAnnuler")
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.UseVisualStyleBackColor = True
        '
        'btnEnregistrer
        '
        resources.ApplyResources(Me.btnEnregistrer, "btnEnregistrer")
        Me.btnEnregistrer.Name = "btnEnregistrer"
        Me.btnEnregistrer.UseVisualStyleBackColor = True
        '
        'ChkBox33
        '
        resources.ApplyResources(Me.ChkBox33, "ChkBox33")
        Me.ChkBox33.Name = "ChkBox33"
        Me.ChkBox33.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille32)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille31)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille30)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille29)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille28)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille27)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille26)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille25)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille24)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille23)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille22)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille21)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille20)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille19)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille18)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille17)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille16)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille15)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille14)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille13)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille12)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille11)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille10)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille9)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille8)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille7)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille6)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille5)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille4)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille3)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille93)
        Me.GroupBox1.Controls.Add(Me.ChkBox63)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille92)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille91)
        Me.GroupBox1.Controls.Add(Me.ChkBox62)
        Me.GroupBox1.Controls.Add(Me.ChkBox61)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille90)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille89)
        Me.GroupBox1.Controls.Add(Me.ChkBox60)
        Me.GroupBox1.Controls.Add(Me.ChkBox59)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille88)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille87)
        Me.GroupBox1.Controls.Add(Me.ChkBox58)
        Me.GroupBox1.Controls.Add(Me.ChkBox57)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille86)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille85)
        Me.GroupBox1.Controls.Add(Me.ChkBox56)
        Me.GroupBox1.Controls.Add(Me.ChkBox55)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille84)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille83)
        Me.GroupBox1.Controls.Add(Me.ChkBox54)
        Me.GroupBox1.Controls.Add(Me.ChkBox53)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille82)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille81)
        Me.GroupBox1.Controls.Add(Me.ChkBox52)
        Me.GroupBox1.Controls.Add(Me.ChkBox51)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille80)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille79)
        Me.GroupBox1.Controls.Add(Me.ChkBox50)
        Me.GroupBox1.Controls.Add(Me.ChkBox49)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille78)
        Me.GroupBox1.Controls.Add(Me.ChkBox48)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille77)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille76)
        Me.GroupBox1.Controls.Add(Me.ChkBox47)
        Me.GroupBox1.Controls.Add(Me.ChkBox46)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille75)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille74)
        Me.GroupBox1.Controls.Add(Me.ChkBox45)
        Me.GroupBox1.Controls.Add(Me.ChkBox44)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille73)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille72)
        Me.GroupBox1.Controls.Add(Me.ChkBox43)
        Me.GroupBox1.Controls.Add(Me.ChkBox42)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille71)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille70)
        Me.GroupBox1.Controls.Add(Me.ChkBox41)
        Me.GroupBox1.Controls.Add(Me.ChkBox40)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille69)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille68)
        Me.GroupBox1.Controls.Add(Me.ChkBox39)
        Me.GroupBox1.Controls.Add(Me.ChkBox38)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille67)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille66)
        Me.GroupBox1.Controls.Add(Me.ChkBox37)
        Me.GroupBox1.Controls.Add(Me.ChkBox36)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille65)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille64)
        Me.GroupBox1.Controls.Add(Me.ChkBox35)
        Me.GroupBox1.Controls.Add(Me.ChkBox34)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille32)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille31)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille30)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille29)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille28)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille27)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille26)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille25)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille24)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille23)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille22)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille21)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille20)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille19)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille18)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille17)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille16)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille15)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille14)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille13)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille12)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille11)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille10)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille9)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille8)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille7)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille6)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille5)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille4)
        Me.GroupBox1.Controls.Add(Me.LblAff_Feuille3)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Txt_Feuille32
        '
        resources.ApplyResources(Me.Txt_Feuille32, "Txt_Feuille32")
        Me.Txt_Feuille32.Name = "Txt_Feuille32"
        '
        'Txt_Feuille31
        '
        resources.ApplyResources(Me.Txt_Feuille31, "Txt_Feuille31")
        Me.Txt_Feuille31.Name = "Txt_Feuille31"
        '
        'Txt_Feuille30
        '
        resources.ApplyResources(Me.Txt_Feuille30, "Txt_Feuille30")
        Me.Txt_Feuille30.Name = "Txt_Feuille30"
        '
        'Txt_Feuille29
        '
        resources.ApplyResources(Me.Txt_Feuille29, "Txt_Feuille29")
        Me.Txt_Feuille29.Name = "Txt_Feuille29"
        '
        'Txt_Feuille28
        '
        resources.ApplyResources(Me.Txt_Feuille28, "Txt_Feuille28")
        Me.Txt_Feuille28.Name = "Txt_Feuille28"
        '
        'Txt_Feuille27
        '
        resources.ApplyResources(Me.Txt_Feuille27, "Txt_Feuille27")
        Me.Txt_Feuille27.Name = "Txt_Feuille27"
        '
        'Txt_Feuille26
        '
        resources.ApplyResources(Me.Txt_Feuille26, "Txt_Feuille26")
        Me.Txt_Feuille26.Name = "Txt_Feuille26"
        '
        'Txt_Feuille25
        '
        resources.ApplyResources(Me.Txt_Feuille25, "Txt_Feuille25")
        Me.Txt_Feuille25.Name = "Txt_Feuille25"
        '
        'Txt_Feuille24
        '
        resources.ApplyResources(Me.Txt_Feuille24, "Txt_Feuille24")
        Me.Txt_Feuille24.Name = "Txt_Feuille24"
        '
        'Txt_Feuille23
        '
        resources.ApplyResources(Me.Txt_Feuille23, "Txt_Feuille23")
        Me.Txt_Feuille23.Name = "Txt_Feuille23"
        '
        'Txt_Feuille22
        '
        resources.ApplyResources(Me.Txt_Feuille22, "Txt_Feuille22")
        Me.Txt_Feuille22.Name = "Txt_Feuille22"
        '
        'Txt_Feuille21
        '
        resources.ApplyResources(Me.Txt_Feuille21, "Txt_Feuille21")
        Me.Txt_Feuille21.Name = "Txt_Feuille21"
        '
        'Txt_Feuille20
        '
        resources.ApplyResources(Me.Txt_Feuille20, "Txt_Feuille20")
        Me.Txt_Feuille20.Name = "Txt_Feuille20"
        '
        'Txt_Feuille19
        '
        resources.ApplyResources(Me.Txt_Feuille19, "Txt_Feuille19")
        Me.Txt_Feuille19.Name = "Txt_Feuille19"
        '
        'Txt_Feuille18
        '
        resources.ApplyResources(Me.Txt_Feuille18, "Txt_Feuille18")
        Me.Txt_Feuille18.Name = "Txt_Feuille18"
        '
        'Txt_Feuille17
        '
        resources.ApplyResources(Me.Txt_Feuille17, "Txt_Feuille17")
        Me.Txt_Feuille17.Name = "Txt_Feuille17"
        '
        'Txt_Feuille16
        '
        resources.ApplyResources(Me.Txt_Feuille16, "Txt_Feuille16")
        Me.Txt_Feuille16.Name = "Txt_Feuille16"
        '
        'Txt_Feuille15
        '
        resources.ApplyResources(Me.Txt_Feuille15, "Txt_Feuille15")
        Me.Txt_Feuille15.Name = "Txt_Feuille15"
        '
        'Txt_Feuille14
        '
        resources.ApplyResources(Me.Txt_Feuille14, "Txt_Feuille14")
        Me.Txt_Feuille14.Name = "Txt_Feuille14"
        '
        'Txt_Feuille13
        '
        resources.ApplyResources(Me.Txt_Feuille13, "Txt_Feuille13")
        Me.Txt_Feuille13.Name = "Txt_Feuille13"
        '
        'Txt_Feuille12
        '
        resources.ApplyResources(Me.Txt_Feuille12, "Txt_Feuille12")
        Me.Txt_Feuille12.Name = "Txt_Feuille12"
        '
        'Txt_Feuille11
        '
        resources.ApplyResources(Me.Txt_Feuille11, "Txt_Feuille11")
        Me.Txt_Feuille11.Name = "Txt_Feuille11"
        '
        'Txt_Feuille10
        '
        resources.ApplyResources(Me.Txt_Feuille10, "Txt_Feuille10")
        Me.Txt_Feuille10.Name = "Txt_Feuille10"
        '
        'Txt_Feuille9
        '
        resources.ApplyResources(Me.Txt_Feuille9, "Txt_Feuille9")
        Me.Txt_Feuille9.Name = "Txt_Feuille9"
        '
        'Txt_Feuille8
        '
        resources.ApplyResources(Me.Txt_Feuille8, "Txt_Feuille8")
        Me.Txt_Feuille8.Name = "Txt_Feuille8"
        '
        'Txt_Feuille7
        '
        resources.ApplyResources(Me.Txt_Feuille7, "Txt_Feuille7")
        Me.Txt_Feuille7.Name = "Txt_Feuille7"
        '
        'Txt_Feuille6
        '
        resources.ApplyResources(Me.Txt_Feuille6, "Txt_Feuille6")
        Me.Txt_Feuille6.Name = "Txt_Feuille6"
        '
        'Txt_Feuille5
        '
        resources.ApplyResources(Me.Txt_Feuille5, "Txt_Feuille5")
        Me.Txt_Feuille5.Name = "Txt_Feuille5"
        '
        'Txt_Feuille4
        '
        resources.ApplyResources(Me.Txt_Feuille4, "Txt_Feuille4")
        Me.Txt_Feuille4.Name = "Txt_Feuille4"
        '
        'Txt_Feuille3
        '
        resources.ApplyResources(Me.Txt_Feuille3, "Txt_Feuille3")
        Me.Txt_Feuille3.Name = "Txt_Feuille3"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Txt_Feuille93
        '
        resources.ApplyResources(Me.Txt_Feuille93, "Txt_Feuille93")
        Me.Txt_Feuille93.Name = "Txt_Feuille93"
        '
        'ChkBox63
        '
        resources.ApplyResources(Me.ChkBox63, "ChkBox63")
        Me.ChkBox63.Name = "ChkBox63"
        Me.ChkBox63.UseVisualStyleBackColor = True
        '
        'Txt_Feuille92
        '
        resources.ApplyResources(Me.Txt_Feuille92, "Txt_Feuille92")
        Me.Txt_Feuille92.Name = "Txt_Feuille92"
        '
        'Txt_Feuille91
        '
        resources.ApplyResources(Me.Txt_Feuille91, "Txt_Feuille91")
        Me.Txt_Feuille91.Name = "Txt_Feuille91"
        '
        'ChkBox62
        '
        resources.ApplyResources(Me.ChkBox62, "ChkBox62")
        Me.ChkBox62.Name = "ChkBox62"
        Me.ChkBox62.UseVisualStyleBackColor = True
        '
        'ChkBox61
        '
        resources.ApplyResources(Me.ChkBox61, "ChkBox61")
        Me.ChkBox61.Name = "ChkBox61"
        Me.ChkBox61.UseVisualStyleBackColor = True
        '
        'Txt_Feuille90
        '
        resources.ApplyResources(Me.Txt_Feuille90, "Txt_Feuille90")
        Me.Txt_Feuille90.Name = "Txt_Feuille90"
        '
        'Txt_Feuille89
        '
        resources.ApplyResources(Me.Txt_Feuille89, "Txt_Feuille89")
        Me.Txt_Feuille89.Name = "Txt_Feuille89"
        '
        'ChkBox60
        '
        resources.ApplyResources(Me.ChkBox60, "ChkBox60")
        Me.ChkBox60.Name = "ChkBox60"
        Me.ChkBox60.UseVisualStyleBackColor = True
        '
        'ChkBox59
        '
        resources.ApplyResources(Me.ChkBox59, "ChkBox59")
        Me.ChkBox59.Name = "ChkBox59"
        Me.ChkBox59.UseVisualStyleBackColor = True
        '
        'Txt_Feuille88
        '
        resources.ApplyResources(Me.Txt_Feuille88, "Txt_Feuille88")
        Me.Txt_Feuille88.Name = "Txt_Feuille88"
        '
        'Txt_Feuille87
        '
        resources.ApplyResources(Me.Txt_Feuille87, "Txt_Feuille87")
        Me.Txt_Feuille87.Name = "Txt_Feuille87"
        '
        'ChkBox58
        '
        resources.ApplyResources(Me.ChkBox58, "ChkBox58")
        Me.ChkBox58.Name = "ChkBox58"
        Me.ChkBox58.UseVisualStyleBackColor = True
        '
        'ChkBox57
        '
        resources.ApplyResources(Me.ChkBox57, "ChkBox57")
        Me.ChkBox57.Name = "ChkBox57"
        Me.ChkBox57.UseVisualStyleBackColor = True
        '
        'Txt_Feuille86
        '
        resources.ApplyResources(Me.Txt_Feuille86, "Txt_Feuille86")
        Me.Txt_Feuille86.Name = "Txt_Feuille86"
        '
        'Txt_Feuille85
        '
        resources.ApplyResources(Me.Txt_Feuille85, "Txt_Feuille85")
        Me.Txt_Feuille85.Name = "Txt_Feuille85"
        '
        'ChkBox56
        '
        resources.ApplyResources(Me.ChkBox56, "ChkBox56")
        Me.ChkBox56.Name = "ChkBox56"
        Me.ChkBox56.UseVisualStyleBackColor = True
        '
        'ChkBox55
        '
        resources.ApplyResources(Me.ChkBox55, "ChkBox55")
        Me.ChkBox55.Name = "ChkBox55"
        Me.ChkBox55.UseVisualStyleBackColor = True
        '
        'Txt_Feuille84
        '
        resources.ApplyResources(Me.Txt_Feuille84, "Txt_Feuille84")
        Me.Txt_Feuille84.Name = "Txt_Feuille84"
        '
        'Txt_Feuille83
        '
        resources.ApplyResources(Me.Txt_Feuille83, "Txt_Feuille83")
        Me.Txt_Feuille83.Name = "Txt_Feuille83"
        '
        'ChkBox54
        '
        resources.ApplyResources(Me.ChkBox54, "ChkBox54")
        Me.ChkBox54.Name = "ChkBox54"
        Me.ChkBox54.UseVisualStyleBackColor = True
        '
        'ChkBox53
        '
        resources.ApplyResources(Me.ChkBox53, "ChkBox53")
        Me.ChkBox53.Name = "ChkBox53"
        Me.ChkBox53.UseVisualStyleBackColor = True
        '
        'Txt_Feuille82
        '
        resources.ApplyResources(Me.Txt_Feuille82, "Txt_Feuille82")
        Me.Txt_Feuille82.Name = "Txt_Feuille82"
        '
        'Txt_Feuille81
        '
        resources.ApplyResources(Me.Txt_Feuille81, "Txt_Feuille81")
        Me.Txt_Feuille81.Name = "Txt_Feuille81"
        '
        'ChkBox52
        '
        resources.ApplyResources(Me.ChkBox52, "ChkBox52")
        Me.ChkBox52.Name = "ChkBox52"
        Me.ChkBox52.UseVisualStyleBackColor = True
        '
        'ChkBox51
        '
        resources.ApplyResources(Me.ChkBox51, "ChkBox51")
        Me.ChkBox51.Name = "ChkBox51"
        Me.ChkBox51.UseVisualStyleBackColor = True
        '
        'Txt_Feuille80
        '
        resources.ApplyResources(Me.Txt_Feuille80, "Txt_Feuille80")
        Me.Txt_Feuille80.Name = "Txt_Feuille80"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Txt_Feuille79
        '
        resources.ApplyResources(Me.Txt_Feuille79, "Txt_Feuille79")
        Me.Txt_Feuille79.Name = "Txt_Feuille79"
        '
        'ChkBox50
        '
        resources.ApplyResources(Me.ChkBox50, "ChkBox50")
        Me.ChkBox50.Name = "ChkBox50"
        Me.ChkBox50.UseVisualStyleBackColor = True
        '
        'ChkBox49
        '
        resources.ApplyResources(Me.ChkBox49, "ChkBox49")
        Me.ChkBox49.Name = "ChkBox49"
        Me.ChkBox49.UseVisualStyleBackColor = True
        '
        'Txt_Feuille78
        '
        resources.ApplyResources(Me.Txt_Feuille78, "Txt_Feuille78")
        Me.Txt_Feuille78.Name = "Txt_Feuille78"
        '
        'ChkBox48
        '
        resources.ApplyResources(Me.ChkBox48, "ChkBox48")
        Me.ChkBox48.Name = "ChkBox48"
        Me.ChkBox48.UseVisualStyleBackColor = True
        '
        'Txt_Feuille77
        '
        resources.ApplyResources(Me.Txt_Feuille77, "Txt_Feuille77")
        Me.Txt_Feuille77.Name = "Txt_Feuille77"
        '
        'Txt_Feuille76
        '
        resources.ApplyResources(Me.Txt_Feuille76, "Txt_Feuille76")
        Me.Txt_Feuille76.Name = "Txt_Feuille76"
        '
        'ChkBox47
        '
        resources.ApplyResources(Me.ChkBox47, "ChkBox47")
        Me.ChkBox47.Name = "ChkBox47"
        Me.ChkBox47.UseVisualStyleBackColor = True
        '
        'ChkBox46
        '
        resources.ApplyResources(Me.ChkBox46, "ChkBox46")
        Me.ChkBox46.Name = "ChkBox46"
        Me.ChkBox46.UseVisualStyleBackColor = True
        '
        'Txt_Feuille75
        '
        resources.ApplyResources(Me.Txt_Feuille75, "Txt_Feuille75")
        Me.Txt_Feuille75.Name = "Txt_Feuille75"
        '
        'Txt_Feuille74
        '
        resources.ApplyResources(Me.Txt_Feuille74, "Txt_Feuille74")
        Me.Txt_Feuille74.Name = "Txt_Feuille74"
        '
        'ChkBox45
        '
        resources.ApplyResources(Me.ChkBox45, "ChkBox45")
        Me.ChkBox45.Name = "ChkBox45"
        Me.ChkBox45.UseVisualStyleBackColor = True
        '
        'ChkBox44
        '
        resources.ApplyResources(Me.ChkBox44, "ChkBox44")
        Me.ChkBox44.Name = "ChkBox44"
        Me.ChkBox44.UseVisualStyleBackColor = True
        '
        'Txt_Feuille73
        '
        resources.ApplyResources(Me.Txt_Feuille73, "Txt_Feuille73")
        Me.Txt_Feuille73.Name = "Txt_Feuille73"
        '
        'Txt_Feuille72
        '
        resources.ApplyResources(Me.Txt_Feuille72, "Txt_Feuille72")
        Me.Txt_Feuille72.Name = "Txt_Feuille72"
        '
        'ChkBox43
        '
        resources.ApplyResources(Me.ChkBox43, "ChkBox43")
        Me.ChkBox43.Name = "ChkBox43"
        Me.ChkBox43.UseVisualStyleBackColor = True
        '
        'ChkBox42
        '
        resources.ApplyResources(Me.ChkBox42, "ChkBox42")
        Me.ChkBox42.Name = "ChkBox42"
        Me.ChkBox42.UseVisualStyleBackColor = True
        '
        'Txt_Feuille71
        '
        resources.ApplyResources(Me.Txt_Feuille71, "Txt_Feuille71")
        Me.Txt_Feuille71.Name = "Txt_Feuille71"
        '
        'Txt_Feuille70
        '
        resources.ApplyResources(Me.Txt_Feuille70, "Txt_Feuille70")
        Me.Txt_Feuille70.Name = "Txt_Feuille70"
        '
        'ChkBox41
        '
        resources.ApplyResources(Me.ChkBox41, "ChkBox41")
        Me.ChkBox41.Name = "ChkBox41"
        Me.ChkBox41.UseVisualStyleBackColor = True
        '
        'ChkBox40
        '
        resources.ApplyResources(Me.ChkBox40, "ChkBox40")
        Me.ChkBox40.Name = "ChkBox40"
        Me.ChkBox40.UseVisualStyleBackColor = True
        '
        'Txt_Feuille69
        '
        resources.ApplyResources(Me.Txt_Feuille69, "Txt_Feuille69")
        Me.Txt_Feuille69.Name = "Txt_Feuille69"
        '
        'Txt_Feuille68
        '
        resources.ApplyResources(Me.Txt_Feuille68, "Txt_Feuille68")
        Me.Txt_Feuille68.Name = "Txt_Feuille68"
        '
        'ChkBox39
        '
        resources.ApplyResources(Me.ChkBox39, "ChkBox39")
        Me.ChkBox39.Name = "ChkBox39"
        Me.ChkBox39.UseVisualStyleBackColor = True
        '
        'ChkBox38
        '
        resources.ApplyResources(Me.ChkBox38, "ChkBox38")
        Me.ChkBox38.Name = "ChkBox38"
        Me.ChkBox38.UseVisualStyleBackColor = True
        '
        'Txt_Feuille67
        '
        resources.ApplyResources(Me.Txt_Feuille67, "Txt_Feuille67")
        Me.Txt_Feuille67.Name = "Txt_Feuille67"
        '
        'Txt_Feuille66
        '
        resources.ApplyResources(Me.Txt_Feuille66, "Txt_Feuille66")
        Me.Txt_Feuille66.Name = "Txt_Feuille66"
        '
        'ChkBox37
        '
        resources.ApplyResources(Me.ChkBox37, "ChkBox37")
        Me.ChkBox37.Name = "ChkBox37"
        Me.ChkBox37.UseVisualStyleBackColor = True
        '
        'ChkBox36
        '
        resources.ApplyResources(Me.ChkBox36, "ChkBox36")
        Me.ChkBox36.Name = "ChkBox36"
        Me.ChkBox36.UseVisualStyleBackColor = True
        '
        'Txt_Feuille65
        '
        resources.ApplyResources(Me.Txt_Feuille65, "Txt_Feuille65")
        Me.Txt_Feuille65.Name = "Txt_Feuille65"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Txt_Feuille64
        '
        resources.ApplyResources(Me.Txt_Feuille64, "Txt_Feuille64")
        Me.Txt_Feuille64.Name = "Txt_Feuille64"
        '
        'ChkBox35
        '
        resources.ApplyResources(Me.ChkBox35, "ChkBox35")
        Me.ChkBox35.Name = "ChkBox35"
        Me.ChkBox35.UseVisualStyleBackColor = True
        '
        'ChkBox34
        '
        resources.ApplyResources(Me.ChkBox34, "ChkBox34")
        Me.ChkBox34.Name = "ChkBox34"
        Me.ChkBox34.UseVisualStyleBackColor = True
        '
        'LblAff_Feuille32
        '
        resources.ApplyResources(Me.LblAff_Feuille32, "LblAff_Feuille32")
        Me.LblAff_Feuille32.Name = "LblAff_Feuille32"
        '
        'LblAff_Feuille31
        '
        resources.ApplyResources(Me.LblAff_Feuille31, "LblAff_Feuille31")
        Me.LblAff_Feuille31.Name = "LblAff_Feuille31"
        '
        'LblAff_Feuille30
        '
        resources.ApplyResources(Me.LblAff_Feuille30, "LblAff_Feuille30")
        Me.LblAff_Feuille30.Name = "LblAff_Feuille30"
        '
        'LblAff_Feuille29
        '
        resources.ApplyResources(Me.LblAff_Feuille29, "LblAff_Feuille29")
        Me.LblAff_Feuille29.Name = "LblAff_Feuille29"
        '
        'LblAff_Feuille28
        '
        resources.ApplyResources(Me.LblAff_Feuille28, "LblAff_Feuille28")
        Me.LblAff_Feuille28.Name = "LblAff_Feuille28"
        '
        'LblAff_Feuille27
        '
        resources.ApplyResources(Me.LblAff_Feuille27, "LblAff_Feuille27")
        Me.LblAff_Feuille27.Name = "LblAff_Feuille27"
        '
        'LblAff_Feuille26
        '
        resources.ApplyResources(Me.LblAff_Feuille26, "LblAff_Feuille26")
        Me.LblAff_Feuille26.Name = "LblAff_Feuille26"
        '
        'LblAff_Feuille25
        '
        resources.ApplyResources(Me.LblAff_Feuille25, "LblAff_Feuille25")
        Me.LblAff_Feuille25.Name = "LblAff_Feuille25"
        '
        'LblAff_Feuille24
        '
        resources.ApplyResources(Me.LblAff_Feuille24, "LblAff_Feuille24")
        Me.LblAff_Feuille24.Name = "LblAff_Feuille24"
        '
        'LblAff_Feuille23
        '
        resources.ApplyResources(Me.LblAff_Feuille23, "LblAff_Feuille23")
        Me.LblAff_Feuille23.Name = "LblAff_Feuille23"
        '
        'LblAff_Feuille22
        '
        resources.ApplyResources(Me.LblAff_Feuille22, "LblAff_Feuille22")
        Me.LblAff_Feuille22.Name = "LblAff_Feuille22"
        '
        'LblAff_Feuille21
        '
        resources.ApplyResources(Me.LblAff_Feuille21, "LblAff_Feuille21")
        Me.LblAff_Feuille21.Name = "LblAff_Feuille21"
        '
        'LblAff_Feuille20
        '
        resources.ApplyResources(Me.LblAff_Feuille20, "LblAff_Feuille20")
        Me.LblAff_Feuille20.Name = "LblAff_Feuille20"
        '
        'LblAff_Feuille19
        '
        resources.ApplyResources(Me.LblAff_Feuille19, "LblAff_Feuille19")
        Me.LblAff_Feuille19.Name = "LblAff_Feuille19"
        '
        'LblAff_Feuille18
        '
        resources.ApplyResources(Me.LblAff_Feuille18, "LblAff_Feuille18")
        Me.LblAff_Feuille18.Name = "LblAff_Feuille18"
        '
        'LblAff_Feuille17
        '
        resources.ApplyResources(Me.LblAff_Feuille17, "LblAff_Feuille17")
        Me.LblAff_Feuille17.Name = "LblAff_Feuille17"
        '
        'LblAff_Feuille16
        '
        resources.ApplyResources(Me.LblAff_Feuille16, "LblAff_Feuille16")
        Me.LblAff_Feuille16.Name = "LblAff_Feuille16"
        '
        'LblAff_Feuille15
        '
        resources.ApplyResources(Me.LblAff_Feuille15, "LblAff_Feuille15")
        Me.LblAff_Feuille15.Name = "LblAff_Feuille15"
        '
        'LblAff_Feuille14
        '
        resources.ApplyResources(Me.LblAff_Feuille14, "LblAff_Feuille14")
        Me.LblAff_Feuille14.Name = "LblAff_Feuille14"
        '
        'LblAff_Feuille13
        '
        resources.ApplyResources(Me.LblAff_Feuille13, "LblAff_Feuille13")
        Me.LblAff_Feuille13.Name = "LblAff_Feuille13"
        '
        'LblAff_Feuille12
        '
        resources.ApplyResources(Me.LblAff_Feuille12, "LblAff_Feuille12")
        Me.LblAff_Feuille12.Name = "LblAff_Feuille12"
        '
        'LblAff_Feuille11
        '
        resources.ApplyResources(Me.LblAff_Feuille11, "LblAff_Feuille11")
        Me.LblAff_Feuille11.Name = "LblAff_Feuille11"
        '
        'LblAff_Feuille10
        '
        resources.ApplyResources(Me.LblAff_Feuille10, "LblAff_Feuille10")
        Me.LblAff_Feuille10.Name = "LblAff_Feuille10"
        '
        'LblAff_Feuille9
        '
        resources.ApplyResources(Me.LblAff_Feuille9, "LblAff_Feuille9")
        Me.LblAff_Feuille9.Name = "LblAff_Feuille9"
        '
        'LblAff_Feuille8
        '
        resources.ApplyResources(Me.LblAff_Feuille8, "LblAff_Feuille8")
        Me.LblAff_Feuille8.Name = "LblAff_Feuille8"
        '
        'LblAff_Feuille7
        '
        resources.ApplyResources(Me.LblAff_Feuille7, "LblAff_Feuille7")
        Me.LblAff_Feuille7.Name = "LblAff_Feuille7"
        '
        'LblAff_Feuille6
        '
        resources.ApplyResources(Me.LblAff_Feuille6, "LblAff_Feuille6")
        Me.LblAff_Feuille6.Name = "LblAff_Feuille6"
        '
        'LblAff_Feuille5
        '
        resources.ApplyResources(Me.LblAff_Feuille5, "LblAff_Feuille5")
        Me.LblAff_Feuille5.Name = "LblAff_Feuille5"
        '
        'LblAff_Feuille4
        '
        resources.ApplyResources(Me.LblAff_Feuille4, "LblAff_Feuille4")
        Me.LblAff_Feuille4.Name = "LblAff_Feuille4"
        '
        'LblAff_Feuille3
        '
        resources.ApplyResources(Me.LblAff_Feuille3, "LblAff_Feuille3")
        Me.LblAff_Feuille3.Name = "LblAff_Feuille3"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Frm_TypeProjetsAjoutModif
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ChkBox33)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnEnregistrer)
        Me.Controls.Add(Me.Txt_Feuille2)
        Me.Controls.Add(Me.Txt_Feuille1)
        Me.Controls.Add(Me.Txt_Feuille0)
        Me.Controls.Add(Me.LblAff_Feuille0)
        Me.Controls.Add(Me.LblAff_Feuille2)
        Me.Controls.Add(Me.LblAff_Feuille1)
        Me.Name = "Frm_TypeProjetsAjoutModif"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
