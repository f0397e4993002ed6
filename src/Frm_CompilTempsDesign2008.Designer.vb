<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CompilTemps
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form.
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CompilTemps))
        Me.GroupBoxEmpl = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Txt_Rech5 = New System.Windows.Forms.TextBox()
        Me.Txt_Rech4 = New System.Windows.Forms.TextBox()
        Me.LblAff_Rech5 = New System.Windows.Forms.Label()
        Me.LblAff_Rech4 = New System.Windows.Forms.Label()
        Me.Txt_Rech3 = New System.Windows.Forms.TextBox()
        Me.Txt_Rech2 = New System.Windows.Forms.TextBox()
        Me.Txt_Rech1 = New System.Windows.Forms.TextBox()
        Me.Txt_Rech0 = New System.Windows.Forms.TextBox()
        Me.LblAff_Rech3 = New System.Windows.Forms.Label()
        Me.LblAff_Rech2 = New System.Windows.Forms.Label()
        Me.LblAff_Rech1 = New System.Windows.Forms.Label()
        Me.LblAff_Rech0 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBoxActivite = New System.Windows.Forms.GroupBox()
        Me.btnDeselTout = New System.Windows.Forms.Button()
        Me.btnSelTout = New System.Windows.Forms.Button()
        Me.ChkBoxActivite30 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite29 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite28 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite27 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite26 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite25 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite24 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite23 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite22 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite21 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite20 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite19 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite18 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite17 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite16 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite15 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite14 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite13 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite12 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite11 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite10 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite9 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite8 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite7 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite6 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite5 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite4 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite3 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite2 = New System.Windows.Forms.CheckBox()
        Me.ChkBoxActivite1 = New System.Windows.Forms.CheckBox()
        Me.DTPickJour = New System.Windows.Forms.DateTimePicker()
        Me.radbtnPer1 = New System.Windows.Forms.RadioButton()
        Me.CmbMois = New System.Windows.Forms.ComboBox()
        Me.radbtnPer2 = New System.Windows.Forms.RadioButton()
        Me.radbtnPer3 = New System.Windows.Forms.RadioButton()
        Me.radbtnPer4 = New System.Windows.Forms.RadioButton()
        Me.DTPickPer1 = New System.Windows.Forms.DateTimePicker()
        Me.txtSem = New System.Windows.Forms.TextBox()
        Me.btnSemRec = New System.Windows.Forms.Button()
        Me.btnSemAv = New System.Windows.Forms.Button()
        Me.GroupBoxPeriode = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPickPer2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAnnuler = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.GroupBoxEmpl.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxActivite.SuspendLayout()
        Me.GroupBoxPeriode.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxEmpl
        '
        resources.ApplyResources(Me.GroupBoxEmpl, "GroupBoxEmpl")
        Me.GroupBoxEmpl.Controls.Add(Me.GroupBox1)
        Me.GroupBoxEmpl.Controls.Add(Me.DataGridView1)
        Me.GroupBoxEmpl.Name = "GroupBoxEmpl"
        Me.GroupBoxEmpl.TabStop = False
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.Txt_Rech5)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech4)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech5)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech4)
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
        '
        'Txt_Rech5
        '
        resources.ApplyResources(Me.Txt_Rech5, "Txt_Rech5")
        Me.Txt_Rech5.Name = "Txt_Rech5"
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
        'LblAff_Rech4
        '
        resources.ApplyResources(Me.LblAff_Rech4, "LblAff_Rech4")
        Me.LblAff_Rech4.Name = "LblAff_Rech4"
        '
        'Txt_Rech3
        '
        resources.ApplyResources(Me.Txt_Rech3, "Txt_Rech3")
        Me.Txt_Rech3.Name = "Txt_Rech3"
        '
        'Txt_Rech2
        '
        resources.ApplyResources(Me.Txt_Rech2, "Txt_Rech2")
        Me.Txt_Rech2.Name = "Txt_Rech2"
        '
        'Txt_Rech1
        '
        resources.ApplyResources(Me.Txt_Rech1, "Txt_Rech1")
        Me.Txt_Rech1.Name = "Txt_Rech1"
        '
        'Txt_Rech0
        '
        resources.ApplyResources(Me.Txt_Rech0, "Txt_Rech0")
        Me.Txt_Rech0.Name = "Txt_Rech0"
        '
        'LblAff_Rech3
        '
        resources.ApplyResources(Me.LblAff_Rech3, "LblAff_Rech3")
        Me.LblAff_Rech3.Name = "LblAff_Rech3"
        '
        'LblAff_Rech2
        '
        resources.ApplyResources(Me.LblAff_Rech2, "LblAff_Rech2")
        Me.LblAff_Rech2.Name = "LblAff_Rech2"
        '
        'LblAff_Rech1
        '
        resources.ApplyResources(Me.LblAff_Rech1, "LblAff_Rech1")
        Me.LblAff_Rech1.Name = "LblAff_Rech1"
        '
        'LblAff_Rech0
        '
        resources.ApplyResources(Me.LblAff_Rech0, "LblAff_Rech0")
        Me.LblAff_Rech0.Name = "LblAff_Rech0"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'GroupBoxActivite
        '
        resources.ApplyResources(Me.GroupBoxActivite, "GroupBoxActivite")
        Me.GroupBoxActivite.Controls.Add(Me.btnDeselTout)
        Me.GroupBoxActivite.Controls.Add(Me.btnSelTout)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite30)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite29)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite28)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite27)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite26)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite25)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite24)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite23)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite22)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite21)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite20)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite19)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite18)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite17)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite16)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite15)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite14)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite13)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite12)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite11)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite10)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite9)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite8)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite7)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite6)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite5)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite4)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite3)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite2)
        Me.GroupBoxActivite.Controls.Add(Me.ChkBoxActivite1)
        Me.GroupBoxActivite.Name = "GroupBoxActivite"
        Me.GroupBoxActivite.TabStop = False
        '
        'btnDeselTout
        '
        resources.ApplyResources(Me.btnDeselTout, "btnDeselTout")
        Me.btnDeselTout.Name = "btnDeselTout"
        Me.btnDeselTout.UseVisualStyleBackColor = True
        '
        'btnSelTout
        '
        resources.ApplyResources(Me.btnSelTout, "btnSelTout")
        Me.btnSelTout.Name = "btnSelTout"
        Me.btnSelTout.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite30
        '
        resources.ApplyResources(Me.ChkBoxActivite30, "ChkBoxActivite30")
        Me.ChkBoxActivite30.AutoEllipsis = True
        Me.ChkBoxActivite30.Checked = True
        Me.ChkBoxActivite30.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite30.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite30.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite30.Name = "ChkBoxActivite30"
        Me.ChkBoxActivite30.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite29
        '
        resources.ApplyResources(Me.ChkBoxActivite29, "ChkBoxActivite29")
        Me.ChkBoxActivite29.AutoEllipsis = True
        Me.ChkBoxActivite29.Checked = True
        Me.ChkBoxActivite29.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite29.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite29.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite29.Name = "ChkBoxActivite29"
        Me.ChkBoxActivite29.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite28
        '
        resources.ApplyResources(Me.ChkBoxActivite28, "ChkBoxActivite28")
        Me.ChkBoxActivite28.AutoEllipsis = True
        Me.ChkBoxActivite28.Checked = True
        Me.ChkBoxActivite28.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite28.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite28.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite28.Name = "ChkBoxActivite28"
        Me.ChkBoxActivite28.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite27
        '
        resources.ApplyResources(Me.ChkBoxActivite27, "ChkBoxActivite27")
        Me.ChkBoxActivite27.AutoEllipsis = True
        Me.ChkBoxActivite27.Checked = True
        Me.ChkBoxActivite27.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite27.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite27.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite27.Name = "ChkBoxActivite27"
        Me.ChkBoxActivite27.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite26
        '
        resources.ApplyResources(Me.ChkBoxActivite26, "ChkBoxActivite26")
        Me.ChkBoxActivite26.AutoEllipsis = True
        Me.ChkBoxActivite26.Checked = True
        Me.ChkBoxActivite26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite26.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite26.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite26.Name = "ChkBoxActivite26"
        Me.ChkBoxActivite26.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite25
        '
        resources.ApplyResources(Me.ChkBoxActivite25, "ChkBoxActivite25")
        Me.ChkBoxActivite25.AutoEllipsis = True
        Me.ChkBoxActivite25.Checked = True
        Me.ChkBoxActivite25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite25.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite25.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite25.Name = "ChkBoxActivite25"
        Me.ChkBoxActivite25.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite24
        '
        resources.ApplyResources(Me.ChkBoxActivite24, "ChkBoxActivite24")
        Me.ChkBoxActivite24.AutoEllipsis = True
        Me.ChkBoxActivite24.Checked = True
        Me.ChkBoxActivite24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite24.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite24.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite24.Name = "ChkBoxActivite24"
        Me.ChkBoxActivite24.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite23
        '
        resources.ApplyResources(Me.ChkBoxActivite23, "ChkBoxActivite23")
        Me.ChkBoxActivite23.AutoEllipsis = True
        Me.ChkBoxActivite23.Checked = True
        Me.ChkBoxActivite23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite23.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite23.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite23.Name = "ChkBoxActivite23"
        Me.ChkBoxActivite23.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite22
        '
        resources.ApplyResources(Me.ChkBoxActivite22, "ChkBoxActivite22")
        Me.ChkBoxActivite22.AutoEllipsis = True
        Me.ChkBoxActivite22.Checked = True
        Me.ChkBoxActivite22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite22.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite22.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite22.Name = "ChkBoxActivite22"
        Me.ChkBoxActivite22.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite21
        '
        resources.ApplyResources(Me.ChkBoxActivite21, "ChkBoxActivite21")
        Me.ChkBoxActivite21.AutoEllipsis = True
        Me.ChkBoxActivite21.Checked = True
        Me.ChkBoxActivite21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite21.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite21.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite21.Name = "ChkBoxActivite21"
        Me.ChkBoxActivite21.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite20
        '
        resources.ApplyResources(Me.ChkBoxActivite20, "ChkBoxActivite20")
        Me.ChkBoxActivite20.AutoEllipsis = True
        Me.ChkBoxActivite20.Checked = True
        Me.ChkBoxActivite20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite20.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite20.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite20.Name = "ChkBoxActivite20"
        Me.ChkBoxActivite20.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite19
        '
        resources.ApplyResources(Me.ChkBoxActivite19, "ChkBoxActivite19")
        Me.ChkBoxActivite19.AutoEllipsis = True
        Me.ChkBoxActivite19.Checked = True
        Me.ChkBoxActivite19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite19.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite19.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite19.Name = "ChkBoxActivite19"
        Me.ChkBoxActivite19.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite18
        '
        resources.ApplyResources(Me.ChkBoxActivite18, "ChkBoxActivite18")
        Me.ChkBoxActivite18.AutoEllipsis = True
        Me.ChkBoxActivite18.Checked = True
        Me.ChkBoxActivite18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite18.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite18.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite18.Name = "ChkBoxActivite18"
        Me.ChkBoxActivite18.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite17
        '
        resources.ApplyResources(Me.ChkBoxActivite17, "ChkBoxActivite17")
        Me.ChkBoxActivite17.AutoEllipsis = True
        Me.ChkBoxActivite17.Checked = True
        Me.ChkBoxActivite17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite17.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite17.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite17.Name = "ChkBoxActivite17"
        Me.ChkBoxActivite17.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite16
        '
        resources.ApplyResources(Me.ChkBoxActivite16, "ChkBoxActivite16")
        Me.ChkBoxActivite16.AutoEllipsis = True
        Me.ChkBoxActivite16.Checked = True
        Me.ChkBoxActivite16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite16.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite16.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite16.Name = "ChkBoxActivite16"
        Me.ChkBoxActivite16.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite15
        '
        resources.ApplyResources(Me.ChkBoxActivite15, "ChkBoxActivite15")
        Me.ChkBoxActivite15.AutoEllipsis = True
        Me.ChkBoxActivite15.Checked = True
        Me.ChkBoxActivite15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite15.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite15.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite15.Name = "ChkBoxActivite15"
        Me.ChkBoxActivite15.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite14
        '
        resources.ApplyResources(Me.ChkBoxActivite14, "ChkBoxActivite14")
        Me.ChkBoxActivite14.AutoEllipsis = True
        Me.ChkBoxActivite14.Checked = True
        Me.ChkBoxActivite14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite14.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite14.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite14.Name = "ChkBoxActivite14"
        Me.ChkBoxActivite14.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite13
        '
        resources.ApplyResources(Me.ChkBoxActivite13, "ChkBoxActivite13")
        Me.ChkBoxActivite13.AutoEllipsis = True
        Me.ChkBoxActivite13.Checked = True
        Me.ChkBoxActivite13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite13.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite13.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite13.Name = "ChkBoxActivite13"
        Me.ChkBoxActivite13.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite12
        '
        resources.ApplyResources(Me.ChkBoxActivite12, "ChkBoxActivite12")
        Me.ChkBoxActivite12.AutoEllipsis = True
        Me.ChkBoxActivite12.Checked = True
        Me.ChkBoxActivite12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite12.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite12.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite12.Name = "ChkBoxActivite12"
        Me.ChkBoxActivite12.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite11
        '
        resources.ApplyResources(Me.ChkBoxActivite11, "ChkBoxActivite11")
        Me.ChkBoxActivite11.AutoEllipsis = True
        Me.ChkBoxActivite11.Checked = True
        Me.ChkBoxActivite11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite11.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite11.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite11.Name = "ChkBoxActivite11"
        Me.ChkBoxActivite11.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite10
        '
        resources.ApplyResources(Me.ChkBoxActivite10, "ChkBoxActivite10")
        Me.ChkBoxActivite10.AutoEllipsis = True
        Me.ChkBoxActivite10.Checked = True
        Me.ChkBoxActivite10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite10.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite10.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite10.Name = "ChkBoxActivite10"
        Me.ChkBoxActivite10.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite9
        '
        resources.ApplyResources(Me.ChkBoxActivite9, "ChkBoxActivite9")
        Me.ChkBoxActivite9.AutoEllipsis = True
        Me.ChkBoxActivite9.Checked = True
        Me.ChkBoxActivite9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite9.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite9.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite9.Name = "ChkBoxActivite9"
        Me.ChkBoxActivite9.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite8
        '
        resources.ApplyResources(Me.ChkBoxActivite8, "ChkBoxActivite8")
        Me.ChkBoxActivite8.AutoEllipsis = True
        Me.ChkBoxActivite8.Checked = True
        Me.ChkBoxActivite8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite8.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite8.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite8.Name = "ChkBoxActivite8"
        Me.ChkBoxActivite8.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite7
        '
        resources.ApplyResources(Me.ChkBoxActivite7, "ChkBoxActivite7")
        Me.ChkBoxActivite7.AutoEllipsis = True
        Me.ChkBoxActivite7.Checked = True
        Me.ChkBoxActivite7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite7.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite7.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite7.Name = "ChkBoxActivite7"
        Me.ChkBoxActivite7.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite6
        '
        resources.ApplyResources(Me.ChkBoxActivite6, "ChkBoxActivite6")
        Me.ChkBoxActivite6.AutoEllipsis = True
        Me.ChkBoxActivite6.Checked = True
        Me.ChkBoxActivite6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite6.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite6.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite6.Name = "ChkBoxActivite6"
        Me.ChkBoxActivite6.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite5
        '
        resources.ApplyResources(Me.ChkBoxActivite5, "ChkBoxActivite5")
        Me.ChkBoxActivite5.AutoEllipsis = True
        Me.ChkBoxActivite5.Checked = True
        Me.ChkBoxActivite5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite5.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite5.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite5.Name = "ChkBoxActivite5"
        Me.ChkBoxActivite5.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite4
        '
        resources.ApplyResources(Me.ChkBoxActivite4, "ChkBoxActivite4")
        Me.ChkBoxActivite4.AutoEllipsis = True
        Me.ChkBoxActivite4.Checked = True
        Me.ChkBoxActivite4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite4.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite4.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite4.Name = "ChkBoxActivite4"
        Me.ChkBoxActivite4.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite3
        '
        resources.ApplyResources(Me.ChkBoxActivite3, "ChkBoxActivite3")
        Me.ChkBoxActivite3.AutoEllipsis = True
        Me.ChkBoxActivite3.Checked = True
        Me.ChkBoxActivite3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite3.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite3.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite3.Name = "ChkBoxActivite3"
        Me.ChkBoxActivite3.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite2
        '
        resources.ApplyResources(Me.ChkBoxActivite2, "ChkBoxActivite2")
        Me.ChkBoxActivite2.AutoEllipsis = True
        Me.ChkBoxActivite2.Checked = True
        Me.ChkBoxActivite2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite2.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite2.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite2.Name = "ChkBoxActivite2"
        Me.ChkBoxActivite2.UseVisualStyleBackColor = True
        '
        'ChkBoxActivite1
        '
        resources.ApplyResources(Me.ChkBoxActivite1, "ChkBoxActivite1")
        Me.ChkBoxActivite1.AutoEllipsis = True
        Me.ChkBoxActivite1.Checked = True
        Me.ChkBoxActivite1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxActivite1.MaximumSize = New System.Drawing.Size(160, 17)
        Me.ChkBoxActivite1.MinimumSize = New System.Drawing.Size(80, 17)
        Me.ChkBoxActivite1.Name = "ChkBoxActivite1"
        Me.ChkBoxActivite1.UseVisualStyleBackColor = True
        '
        'DTPickJour
        '
        resources.ApplyResources(Me.DTPickJour, "DTPickJour")
        Me.DTPickJour.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickJour.Name = "DTPickJour"
        '
        'radbtnPer1
        '
        resources.ApplyResources(Me.radbtnPer1, "radbtnPer1")
        Me.radbtnPer1.Name = "radbtnPer1"
        Me.radbtnPer1.UseVisualStyleBackColor = True
        '
        'CmbMois
        '
        resources.ApplyResources(Me.CmbMois, "CmbMois")
        Me.CmbMois.FormattingEnabled = True
        Me.CmbMois.Name = "CmbMois"
        '
        'radbtnPer2
        '
        resources.ApplyResources(Me.radbtnPer2, "radbtnPer2")
        Me.radbtnPer2.Name = "radbtnPer2"
        Me.radbtnPer2.UseVisualStyleBackColor = True
        '
        'radbtnPer3
        '
        resources.ApplyResources(Me.radbtnPer3, "radbtnPer3")
        Me.radbtnPer3.Name = "radbtnPer3"
        Me.radbtnPer3.UseVisualStyleBackColor = True
        '
        'radbtnPer4
        '
        resources.ApplyResources(Me.radbtnPer4, "radbtnPer4")
        Me.radbtnPer4.Checked = True
        Me.radbtnPer4.Name = "radbtnPer4"
        Me.radbtnPer4.TabStop = True
        Me.radbtnPer4.UseVisualStyleBackColor = True
        '
        'DTPickPer1
        '
        resources.ApplyResources(Me.DTPickPer1, "DTPickPer1")
        Me.DTPickPer1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickPer1.Name = "DTPickPer1"
        '
        'txtSem
        '
        resources.ApplyResources(Me.txtSem, "txtSem")
        Me.txtSem.Name = "txtSem"
        '
        'btnSemRec
        '
        resources.ApplyResources(Me.btnSemRec, "btnSemRec")
        Me.btnSemRec.Name = "btnSemRec"
        Me.btnSemRec.UseVisualStyleBackColor = True
        '
        'btnSemAv
        '
        resources.ApplyResources(Me.btnSemAv, "btnSemAv")
        Me.btnSemAv.Name = "btnSemAv"
        Me.btnSemAv.UseVisualStyleBackColor = True
        '
        'GroupBoxPeriode
        '
        resources.ApplyResources(Me.GroupBoxPeriode, "GroupBoxPeriode")
        Me.GroupBoxPeriode.Controls.Add(Me.Label2)
        Me.GroupBoxPeriode.Controls.Add(Me.DTPickPer2)
        Me.GroupBoxPeriode.Controls.Add(Me.Label1)
        Me.GroupBoxPeriode.Controls.Add(Me.btnSemAv)
        Me.GroupBoxPeriode.Controls.Add(Me.btnSemRec)
        Me.GroupBoxPeriode.Controls.Add(Me.txtSem)
        Me.GroupBoxPeriode.Controls.Add(Me.DTPickPer1)
        Me.GroupBoxPeriode.Controls.Add(Me.radbtnPer4)
        Me.GroupBoxPeriode.Controls.Add(Me.radbtnPer3)
        Me.GroupBoxPeriode.Controls.Add(Me.radbtnPer2)
        Me.GroupBoxPeriode.Controls.Add(Me.CmbMois)
        Me.GroupBoxPeriode.Controls.Add(Me.radbtnPer1)
        Me.GroupBoxPeriode.Controls.Add(Me.DTPickJour)
        Me.GroupBoxPeriode.Name = "GroupBoxPeriode"
        Me.GroupBoxPeriode.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'DTPickPer2
        '
        resources.ApplyResources(Me.DTPickPer2, "DTPickPer2")
        Me.DTPickPer2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickPer2.Name = "DTPickPer2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnAnnuler
        '
        resources.ApplyResources(Me.btnAnnuler, "btnAnnuler")
        Me.btnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Frm_CompilTemps
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnuler
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBoxActivite)
        Me.Controls.Add(Me.GroupBoxEmpl)
        Me.Controls.Add(Me.GroupBoxPeriode)
        Me.KeyPreview = True
        Me.Name = "Frm_CompilTemps"
        Me.ShowInTaskbar = False
        Me.GroupBoxEmpl.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxActivite.ResumeLayout(False)
        Me.GroupBoxPeriode.ResumeLayout(False)
        Me.GroupBoxPeriode.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxEmpl As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_Rech5 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech4 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech5 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech4 As System.Windows.Forms.Label
    Friend WithEvents Txt_Rech3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech0 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech3 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech1 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech0 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxActivite As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBoxActivite30 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite29 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite28 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite27 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite26 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite25 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite24 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite23 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite22 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite21 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite20 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite19 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite18 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite17 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite16 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite15 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite14 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite13 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite12 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite11 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite10 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite9 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite7 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite6 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxActivite1 As System.Windows.Forms.CheckBox
    Friend WithEvents DTPickJour As System.Windows.Forms.DateTimePicker
    Friend WithEvents radbtnPer1 As System.Windows.Forms.RadioButton
    Friend WithEvents CmbMois As System.Windows.Forms.ComboBox
    Friend WithEvents radbtnPer2 As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnPer3 As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnPer4 As System.Windows.Forms.RadioButton
    Friend WithEvents DTPickPer1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSem As System.Windows.Forms.TextBox
    Friend WithEvents btnSemRec As System.Windows.Forms.Button
    Friend WithEvents btnSemAv As System.Windows.Forms.Button
    Friend WithEvents GroupBoxPeriode As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeselTout As System.Windows.Forms.Button
    Friend WithEvents btnSelTout As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPickPer2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
