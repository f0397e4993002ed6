<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Employes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Employes))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.btnAjouter = New System.Windows.Forms.Button
        Me.btnSupprimer = New System.Windows.Forms.Button
        Me.btnModifier = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Txt_Rech5 = New System.Windows.Forms.TextBox
        Me.Txt_Rech4 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech5 = New System.Windows.Forms.Label
        Me.LblAff_Rech4 = New System.Windows.Forms.Label
        Me.Txt_Rech3 = New System.Windows.Forms.TextBox
        Me.Txt_Rech2 = New System.Windows.Forms.TextBox
        Me.Txt_Rech1 = New System.Windows.Forms.TextBox
        Me.Txt_Rech0 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech3 = New System.Windows.Forms.Label
        Me.LblAff_Rech2 = New System.Windows.Forms.Label
        Me.LblAff_Rech1 = New System.Windows.Forms.Label
        Me.LblAff_Rech0 = New System.Windows.Forms.Label
        Me.Lbl_RecCnt = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Lbl_Feuille18 = New System.Windows.Forms.Label
        Me.LblAff_Feuille18 = New System.Windows.Forms.Label
        Me.PictureBox32 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblAff_Feuille6 = New System.Windows.Forms.Label
        Me.Lbl_Feuille6 = New System.Windows.Forms.Label
        Me.LblAff_Feuille7 = New System.Windows.Forms.Label
        Me.Lbl_Feuille7 = New System.Windows.Forms.Label
        Me.Lbl_Feuille5 = New System.Windows.Forms.Label
        Me.Lbl_Feuille4 = New System.Windows.Forms.Label
        Me.Lbl_Feuille3 = New System.Windows.Forms.Label
        Me.Lbl_Feuille2 = New System.Windows.Forms.Label
        Me.Lbl_Feuille1 = New System.Windows.Forms.Label
        Me.LblAff_Feuille5 = New System.Windows.Forms.Label
        Me.LblAff_Feuille4 = New System.Windows.Forms.Label
        Me.LblAff_Feuille3 = New System.Windows.Forms.Label
        Me.LblAff_Feuille2 = New System.Windows.Forms.Label
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label
        Me.Lbl_Feuille10 = New System.Windows.Forms.Label
        Me.Lbl_Feuille12 = New System.Windows.Forms.Label
        Me.Lbl_Feuille11 = New System.Windows.Forms.Label
        Me.LblAff_Feuille12 = New System.Windows.Forms.Label
        Me.Lbl_Feuille9 = New System.Windows.Forms.Label
        Me.Lbl_Feuille8 = New System.Windows.Forms.Label
        Me.LblAff_Feuille9 = New System.Windows.Forms.Label
        Me.LblAff_Feuille8 = New System.Windows.Forms.Label
        Me.Lbl_Feuille0 = New System.Windows.Forms.Label
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Lbl_Feuille35 = New System.Windows.Forms.Label
        Me.LblAff_Feuille35 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Lbl_Feuille34 = New System.Windows.Forms.Label
        Me.LblAff_Feuille34 = New System.Windows.Forms.Label
        Me.Lbl_Feuille33 = New System.Windows.Forms.Label
        Me.LblAff_Feuille33 = New System.Windows.Forms.Label
        Me.LblAFF_Age = New System.Windows.Forms.Label
        Me.Lbl_Age = New System.Windows.Forms.Label
        Me.LblAff_Feuille17 = New System.Windows.Forms.Label
        Me.Lbl_Feuille17 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.LblAff_Feuille16 = New System.Windows.Forms.Label
        Me.Lbl_Feuille16 = New System.Windows.Forms.Label
        Me.Lbl_Feuille15 = New System.Windows.Forms.Label
        Me.Lbl_Feuille14 = New System.Windows.Forms.Label
        Me.LblAff_Feuille15 = New System.Windows.Forms.Label
        Me.LblAff_Feuille14 = New System.Windows.Forms.Label
        Me.Lbl_Feuille13 = New System.Windows.Forms.Label
        Me.LblAff_Feuille13 = New System.Windows.Forms.Label
        Me.Lbl_Feuille26 = New System.Windows.Forms.Label
        Me.LblAff_Feuille26 = New System.Windows.Forms.Label
        Me.Lbl_Feuille31 = New System.Windows.Forms.Label
        Me.Lbl_Feuille30 = New System.Windows.Forms.Label
        Me.LblAff_Feuille31 = New System.Windows.Forms.Label
        Me.LblAff_Feuille30 = New System.Windows.Forms.Label
        Me.LblAff_Feuille29 = New System.Windows.Forms.Label
        Me.Lbl_Feuille29 = New System.Windows.Forms.Label
        Me.Lbl_Feuille25 = New System.Windows.Forms.Label
        Me.LblAff_Feuille25 = New System.Windows.Forms.Label
        Me.btnQuitter = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAjouter
        '
        resources.ApplyResources(Me.btnAjouter, "btnAjouter")
        Me.btnAjouter.Name = "btnAjouter"
        Me.btnAjouter.UseVisualStyleBackColor = True
        '
        'btnSupprimer
        '
        resources.ApplyResources(Me.btnSupprimer, "btnSupprimer")
        Me.btnSupprimer.Name = "btnSupprimer"
        Me.btnSupprimer.UseVisualStyleBackColor = True
        '
        'btnModifier
        '
        resources.ApplyResources(Me.btnModifier, "btnModifier")
        Me.btnModifier.BackColor = System.Drawing.SystemColors.Control
        Me.btnModifier.Name = "btnModifier"
        Me.btnModifier.UseVisualStyleBackColor = True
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
        'Lbl_RecCnt
        '
        resources.ApplyResources(Me.Lbl_RecCnt, "Lbl_RecCnt")
        Me.Lbl_RecCnt.Name = "Lbl_RecCnt"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille18)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille18)
        Me.TabPage1.Controls.Add(Me.PictureBox32)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille6)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille6)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille7)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille7)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille5)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille4)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille3)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille2)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille1)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille5)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille4)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille3)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille2)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille1)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille10)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille12)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille11)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille12)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille9)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille8)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille9)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille8)
        Me.TabPage1.Controls.Add(Me.Lbl_Feuille0)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille0)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Lbl_Feuille18
        '
        resources.ApplyResources(Me.Lbl_Feuille18, "Lbl_Feuille18")
        Me.Lbl_Feuille18.AutoEllipsis = True
        Me.Lbl_Feuille18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille18.Name = "Lbl_Feuille18"
        '
        'LblAff_Feuille18
        '
        resources.ApplyResources(Me.LblAff_Feuille18, "LblAff_Feuille18")
        Me.LblAff_Feuille18.Name = "LblAff_Feuille18"
        '
        'PictureBox32
        '
        resources.ApplyResources(Me.PictureBox32, "PictureBox32")
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Name = "Label1"
        '
        'LblAff_Feuille6
        '
        resources.ApplyResources(Me.LblAff_Feuille6, "LblAff_Feuille6")
        Me.LblAff_Feuille6.Name = "LblAff_Feuille6"
        '
        'Lbl_Feuille6
        '
        resources.ApplyResources(Me.Lbl_Feuille6, "Lbl_Feuille6")
        Me.Lbl_Feuille6.AutoEllipsis = True
        Me.Lbl_Feuille6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille6.Name = "Lbl_Feuille6"
        '
        'LblAff_Feuille7
        '
        resources.ApplyResources(Me.LblAff_Feuille7, "LblAff_Feuille7")
        Me.LblAff_Feuille7.Name = "LblAff_Feuille7"
        '
        'Lbl_Feuille7
        '
        resources.ApplyResources(Me.Lbl_Feuille7, "Lbl_Feuille7")
        Me.Lbl_Feuille7.AutoEllipsis = True
        Me.Lbl_Feuille7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille7.Name = "Lbl_Feuille7"
        '
        'Lbl_Feuille5
        '
        resources.ApplyResources(Me.Lbl_Feuille5, "Lbl_Feuille5")
        Me.Lbl_Feuille5.AutoEllipsis = True
        Me.Lbl_Feuille5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille5.Name = "Lbl_Feuille5"
        '
        'Lbl_Feuille4
        '
        resources.ApplyResources(Me.Lbl_Feuille4, "Lbl_Feuille4")
        Me.Lbl_Feuille4.AutoEllipsis = True
        Me.Lbl_Feuille4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille4.Name = "Lbl_Feuille4"
        '
        'Lbl_Feuille3
        '
        resources.ApplyResources(Me.Lbl_Feuille3, "Lbl_Feuille3")
        Me.Lbl_Feuille3.AutoEllipsis = True
        Me.Lbl_Feuille3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille3.Name = "Lbl_Feuille3"
        '
        'Lbl_Feuille2
        '
        resources.ApplyResources(Me.Lbl_Feuille2, "Lbl_Feuille2")
        Me.Lbl_Feuille2.AutoEllipsis = True
        Me.Lbl_Feuille2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille2.Name = "Lbl_Feuille2"
        '
        'Lbl_Feuille1
        '
        resources.ApplyResources(Me.Lbl_Feuille1, "Lbl_Feuille1")
        Me.Lbl_Feuille1.AutoEllipsis = True
        Me.Lbl_Feuille1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille1.Name = "Lbl_Feuille1"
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
        'Lbl_Feuille10
        '
        resources.ApplyResources(Me.Lbl_Feuille10, "Lbl_Feuille10")
        Me.Lbl_Feuille10.AutoEllipsis = True
        Me.Lbl_Feuille10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille10.Name = "Lbl_Feuille10"
        '
        'Lbl_Feuille12
        '
        resources.ApplyResources(Me.Lbl_Feuille12, "Lbl_Feuille12")
        Me.Lbl_Feuille12.AutoEllipsis = True
        Me.Lbl_Feuille12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille12.Name = "Lbl_Feuille12"
        '
        'Lbl_Feuille11
        '
        resources.ApplyResources(Me.Lbl_Feuille11, "Lbl_Feuille11")
        Me.Lbl_Feuille11.AutoEllipsis = True
        Me.Lbl_Feuille11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille11.Name = "Lbl_Feuille11"
        '
        'LblAff_Feuille12
        '
        resources.ApplyResources(Me.LblAff_Feuille12, "LblAff_Feuille12")
        Me.LblAff_Feuille12.Name = "LblAff_Feuille12"
        '
        'Lbl_Feuille9
        '
        resources.ApplyResources(Me.Lbl_Feuille9, "Lbl_Feuille9")
        Me.Lbl_Feuille9.AutoEllipsis = True
        Me.Lbl_Feuille9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille9.Name = "Lbl_Feuille9"
        '
        'Lbl_Feuille8
        '
        resources.ApplyResources(Me.Lbl_Feuille8, "Lbl_Feuille8")
        Me.Lbl_Feuille8.AutoEllipsis = True
        Me.Lbl_Feuille8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille8.Name = "Lbl_Feuille8"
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
        'Lbl_Feuille0
        '
        resources.ApplyResources(Me.Lbl_Feuille0, "Lbl_Feuille0")
        Me.Lbl_Feuille0.AutoEllipsis = True
        Me.Lbl_Feuille0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille0.Name = "Lbl_Feuille0"
        '
        'LblAff_Feuille0
        '
        resources.ApplyResources(Me.LblAff_Feuille0, "LblAff_Feuille0")
        Me.LblAff_Feuille0.Name = "LblAff_Feuille0"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille35)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille35)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.LblAFF_Age)
        Me.TabPage2.Controls.Add(Me.Lbl_Age)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille17)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille17)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille16)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille16)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille15)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille14)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille15)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille14)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille13)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille13)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille26)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille26)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille31)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille30)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille31)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille30)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille29)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille29)
        Me.TabPage2.Controls.Add(Me.Lbl_Feuille25)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille25)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Lbl_Feuille35
        '
        resources.ApplyResources(Me.Lbl_Feuille35, "Lbl_Feuille35")
        Me.Lbl_Feuille35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille35.Name = "Lbl_Feuille35"
        '
        'LblAff_Feuille35
        '
        resources.ApplyResources(Me.LblAff_Feuille35, "LblAff_Feuille35")
        Me.LblAff_Feuille35.Name = "LblAff_Feuille35"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille34)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille34)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille33)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille33)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Lbl_Feuille34
        '
        resources.ApplyResources(Me.Lbl_Feuille34, "Lbl_Feuille34")
        Me.Lbl_Feuille34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille34.Name = "Lbl_Feuille34"
        '
        'LblAff_Feuille34
        '
        resources.ApplyResources(Me.LblAff_Feuille34, "LblAff_Feuille34")
        Me.LblAff_Feuille34.Name = "LblAff_Feuille34"
        '
        'Lbl_Feuille33
        '
        resources.ApplyResources(Me.Lbl_Feuille33, "Lbl_Feuille33")
        Me.Lbl_Feuille33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille33.Name = "Lbl_Feuille33"
        '
        'LblAff_Feuille33
        '
        resources.ApplyResources(Me.LblAff_Feuille33, "LblAff_Feuille33")
        Me.LblAff_Feuille33.Name = "LblAff_Feuille33"
        '
        'LblAFF_Age
        '
        resources.ApplyResources(Me.LblAFF_Age, "LblAFF_Age")
        Me.LblAFF_Age.Name = "LblAFF_Age"
        '
        'Lbl_Age
        '
        resources.ApplyResources(Me.Lbl_Age, "Lbl_Age")
        Me.Lbl_Age.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Age.Name = "Lbl_Age"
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
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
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
        'Lbl_Feuille15
        '
        resources.ApplyResources(Me.Lbl_Feuille15, "Lbl_Feuille15")
        Me.Lbl_Feuille15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille15.Name = "Lbl_Feuille15"
        '
        'Lbl_Feuille14
        '
        resources.ApplyResources(Me.Lbl_Feuille14, "Lbl_Feuille14")
        Me.Lbl_Feuille14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille14.Name = "Lbl_Feuille14"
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
        'Lbl_Feuille13
        '
        resources.ApplyResources(Me.Lbl_Feuille13, "Lbl_Feuille13")
        Me.Lbl_Feuille13.AutoEllipsis = True
        Me.Lbl_Feuille13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille13.Name = "Lbl_Feuille13"
        '
        'LblAff_Feuille13
        '
        resources.ApplyResources(Me.LblAff_Feuille13, "LblAff_Feuille13")
        Me.LblAff_Feuille13.Name = "LblAff_Feuille13"
        '
        'Lbl_Feuille26
        '
        resources.ApplyResources(Me.Lbl_Feuille26, "Lbl_Feuille26")
        Me.Lbl_Feuille26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille26.Name = "Lbl_Feuille26"
        '
        'LblAff_Feuille26
        '
        resources.ApplyResources(Me.LblAff_Feuille26, "LblAff_Feuille26")
        Me.LblAff_Feuille26.Name = "LblAff_Feuille26"
        '
        'Lbl_Feuille31
        '
        resources.ApplyResources(Me.Lbl_Feuille31, "Lbl_Feuille31")
        Me.Lbl_Feuille31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille31.Name = "Lbl_Feuille31"
        '
        'Lbl_Feuille30
        '
        resources.ApplyResources(Me.Lbl_Feuille30, "Lbl_Feuille30")
        Me.Lbl_Feuille30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille30.Name = "Lbl_Feuille30"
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
        'Lbl_Feuille29
        '
        resources.ApplyResources(Me.Lbl_Feuille29, "Lbl_Feuille29")
        Me.Lbl_Feuille29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille29.Name = "Lbl_Feuille29"
        '
        'Lbl_Feuille25
        '
        resources.ApplyResources(Me.Lbl_Feuille25, "Lbl_Feuille25")
        Me.Lbl_Feuille25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille25.Name = "Lbl_Feuille25"
        '
        'LblAff_Feuille25
        '
        resources.ApplyResources(Me.LblAff_Feuille25, "LblAff_Feuille25")
        Me.LblAff_Feuille25.Name = "LblAff_Feuille25"
        '
        'btnQuitter
        '
        resources.ApplyResources(Me.btnQuitter, "btnQuitter")
        Me.btnQuitter.BackColor = System.Drawing.Color.Transparent
        Me.btnQuitter.Name = "btnQuitter"
        Me.btnQuitter.UseVisualStyleBackColor = False
        '
        'Frm_Employes
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnQuitter)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Lbl_RecCnt)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnModifier)
        Me.Controls.Add(Me.btnSupprimer)
        Me.Controls.Add(Me.btnAjouter)
        Me.KeyPreview = True
        Me.Name = "Frm_Employes"
        Me.ShowInTaskbar = False
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnAjouter As System.Windows.Forms.Button
    Friend WithEvents btnSupprimer As System.Windows.Forms.Button
    Friend WithEvents btnModifier As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_Rech3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech0 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech3 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech1 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech0 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_RecCnt As System.Windows.Forms.Label
    Friend WithEvents Txt_Rech5 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech4 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech5 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech4 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LblAff_Feuille6 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille6 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille7 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille7 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille10 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille12 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille11 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille12 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille9 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille8 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille9 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille8 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille26 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille26 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille31 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille30 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille31 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille30 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille29 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille29 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille25 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille25 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille13 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille13 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille16 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille16 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille15 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille14 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille15 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille14 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LblAFF_Age As System.Windows.Forms.Label
    Friend WithEvents Lbl_Age As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille17 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Feuille18 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille18 As System.Windows.Forms.Label
    Friend WithEvents btnQuitter As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblAff_Feuille33 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille34 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille34 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille33 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille35 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille35 As System.Windows.Forms.Label
End Class
