<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TypeProjets
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TypeProjets))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Txt_Rech1 = New System.Windows.Forms.TextBox
        Me.Txt_Rech0 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech1 = New System.Windows.Forms.Label
        Me.LblAff_Rech0 = New System.Windows.Forms.Label
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label
        Me.Lbl_Feuille0 = New System.Windows.Forms.Label
        Me.Lbl_Feuille1 = New System.Windows.Forms.Label
        Me.Lbl_RecCnt = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Lbl_Feuille62 = New System.Windows.Forms.Label
        Me.Lbl_Feuille61 = New System.Windows.Forms.Label
        Me.Lbl_Feuille60 = New System.Windows.Forms.Label
        Me.Lbl_Feuille59 = New System.Windows.Forms.Label
        Me.Lbl_Feuille58 = New System.Windows.Forms.Label
        Me.Lbl_Feuille57 = New System.Windows.Forms.Label
        Me.Lbl_Feuille56 = New System.Windows.Forms.Label
        Me.Lbl_Feuille55 = New System.Windows.Forms.Label
        Me.Lbl_Feuille54 = New System.Windows.Forms.Label
        Me.Lbl_Feuille53 = New System.Windows.Forms.Label
        Me.Lbl_Feuille52 = New System.Windows.Forms.Label
        Me.Lbl_Feuille51 = New System.Windows.Forms.Label
        Me.Lbl_Feuille50 = New System.Windows.Forms.Label
        Me.Lbl_Feuille49 = New System.Windows.Forms.Label
        Me.Lbl_Feuille48 = New System.Windows.Forms.Label
        Me.Lbl_Feuille47 = New System.Windows.Forms.Label
        Me.Lbl_Feuille46 = New System.Windows.Forms.Label
        Me.Lbl_Feuille45 = New System.Windows.Forms.Label
        Me.Lbl_Feuille44 = New System.Windows.Forms.Label
        Me.Lbl_Feuille43 = New System.Windows.Forms.Label
        Me.Lbl_Feuille42 = New System.Windows.Forms.Label
        Me.Lbl_Feuille41 = New System.Windows.Forms.Label
        Me.Lbl_Feuille40 = New System.Windows.Forms.Label
        Me.Lbl_Feuille39 = New System.Windows.Forms.Label
        Me.Lbl_Feuille38 = New System.Windows.Forms.Label
        Me.Lbl_Feuille37 = New System.Windows.Forms.Label
        Me.Lbl_Feuille36 = New System.Windows.Forms.Label
        Me.Lbl_Feuille35 = New System.Windows.Forms.Label
        Me.Lbl_Feuille34 = New System.Windows.Forms.Label
        Me.Lbl_Feuille33 = New System.Windows.Forms.Label
        Me.Lbl_Feuille32 = New System.Windows.Forms.Label
        Me.LblAff_Feuille32 = New System.Windows.Forms.Label
        Me.Lbl_Feuille31 = New System.Windows.Forms.Label
        Me.LblAff_Feuille31 = New System.Windows.Forms.Label
        Me.Lbl_Feuille30 = New System.Windows.Forms.Label
        Me.LblAff_Feuille30 = New System.Windows.Forms.Label
        Me.Lbl_Feuille29 = New System.Windows.Forms.Label
        Me.LblAff_Feuille29 = New System.Windows.Forms.Label
        Me.Lbl_Feuille28 = New System.Windows.Forms.Label
        Me.LblAff_Feuille28 = New System.Windows.Forms.Label
        Me.Lbl_Feuille27 = New System.Windows.Forms.Label
        Me.LblAff_Feuille27 = New System.Windows.Forms.Label
        Me.Lbl_Feuille26 = New System.Windows.Forms.Label
        Me.LblAff_Feuille26 = New System.Windows.Forms.Label
        Me.Lbl_Feuille25 = New System.Windows.Forms.Label
        Me.LblAff_Feuille25 = New System.Windows.Forms.Label
        Me.Lbl_Feuille24 = New System.Windows.Forms.Label
        Me.LblAff_Feuille24 = New System.Windows.Forms.Label
        Me.Lbl_Feuille23 = New System.Windows.Forms.Label
        Me.LblAff_Feuille23 = New System.Windows.Forms.Label
        Me.Lbl_Feuille22 = New System.Windows.Forms.Label
        Me.LblAff_Feuille22 = New System.Windows.Forms.Label
        Me.Lbl_Feuille21 = New System.Windows.Forms.Label
        Me.LblAff_Feuille21 = New System.Windows.Forms.Label
        Me.Lbl_Feuille20 = New System.Windows.Forms.Label
        Me.LblAff_Feuille20 = New System.Windows.Forms.Label
        Me.Lbl_Feuille19 = New System.Windows.Forms.Label
        Me.LblAff_Feuille19 = New System.Windows.Forms.Label
        Me.Lbl_Feuille18 = New System.Windows.Forms.Label
        Me.LblAff_Feuille18 = New System.Windows.Forms.Label
        Me.Lbl_Feuille17 = New System.Windows.Forms.Label
        Me.LblAff_Feuille17 = New System.Windows.Forms.Label
        Me.Lbl_Feuille16 = New System.Windows.Forms.Label
        Me.LblAff_Feuille16 = New System.Windows.Forms.Label
        Me.Lbl_Feuille15 = New System.Windows.Forms.Label
        Me.LblAff_Feuille15 = New System.Windows.Forms.Label
        Me.Lbl_Feuille14 = New System.Windows.Forms.Label
        Me.LblAff_Feuille14 = New System.Windows.Forms.Label
        Me.Lbl_Feuille13 = New System.Windows.Forms.Label
        Me.LblAff_Feuille13 = New System.Windows.Forms.Label
        Me.Lbl_Feuille12 = New System.Windows.Forms.Label
        Me.LblAff_Feuille12 = New System.Windows.Forms.Label
        Me.Lbl_Feuille11 = New System.Windows.Forms.Label
        Me.LblAff_Feuille11 = New System.Windows.Forms.Label
        Me.Lbl_Feuille10 = New System.Windows.Forms.Label
        Me.LblAff_Feuille10 = New System.Windows.Forms.Label
        Me.Lbl_Feuille9 = New System.Windows.Forms.Label
        Me.LblAff_Feuille9 = New System.Windows.Forms.Label
        Me.Lbl_Feuille8 = New System.Windows.Forms.Label
        Me.LblAff_Feuille8 = New System.Windows.Forms.Label
        Me.Lbl_Feuille7 = New System.Windows.Forms.Label
        Me.LblAff_Feuille7 = New System.Windows.Forms.Label
        Me.Lbl_Feuille6 = New System.Windows.Forms.Label
        Me.LblAff_Feuille6 = New System.Windows.Forms.Label
        Me.Lbl_Feuille5 = New System.Windows.Forms.Label
        Me.LblAff_Feuille5 = New System.Windows.Forms.Label
        Me.Lbl_Feuille4 = New System.Windows.Forms.Label
        Me.LblAff_Feuille4 = New System.Windows.Forms.Label
        Me.Lbl_Feuille3 = New System.Windows.Forms.Label
        Me.LblAff_Feuille3 = New System.Windows.Forms.Label
        Me.LblAff_Feuille2 = New System.Windows.Forms.Label
        Me.Lbl_Feuille2 = New System.Windows.Forms.Label
        Me.btnQuitter = New System.Windows.Forms.Button
        Me.btnAjouter = New System.Windows.Forms.Button
        Me.btnModifier = New System.Windows.Forms.Button
        Me.btnSupprimer = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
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
        Me.GroupBox1.Controls.Add(Me.Txt_Rech1)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech0)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech1)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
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
        'LblAff_Feuille1
        '
        resources.ApplyResources(Me.LblAff_Feuille1, "LblAff_Feuille1")
        Me.LblAff_Feuille1.Name = "LblAff_Feuille1"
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
        'Lbl_Feuille1
        '
        resources.ApplyResources(Me.Lbl_Feuille1, "Lbl_Feuille1")
        Me.Lbl_Feuille1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille1.Name = "Lbl_Feuille1"
        '
        'Lbl_RecCnt
        '
        resources.ApplyResources(Me.Lbl_RecCnt, "Lbl_RecCnt")
        Me.Lbl_RecCnt.Name = "Lbl_RecCnt"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille62)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille61)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille60)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille59)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille58)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille57)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille56)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille55)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille54)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille53)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille52)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille51)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille50)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille49)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille48)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille47)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille46)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille45)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille44)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille43)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille42)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille41)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille40)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille39)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille38)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille37)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille36)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille35)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille34)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille33)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille32)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille32)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille31)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille31)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille30)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille30)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille29)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille29)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille28)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille28)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille27)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille27)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille26)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille26)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille25)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille25)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille24)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille24)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille23)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille23)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille22)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille22)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille21)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille21)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille20)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille20)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille19)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille19)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille18)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille18)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille17)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille17)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille16)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille16)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille15)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille15)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille14)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille14)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille13)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille13)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille12)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille12)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille11)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille11)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille10)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille10)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille9)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille9)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille8)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille8)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille7)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille7)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille6)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille6)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille5)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille5)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille4)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille4)
        Me.GroupBox2.Controls.Add(Me.Lbl_Feuille3)
        Me.GroupBox2.Controls.Add(Me.LblAff_Feuille3)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Lbl_Feuille62
        '
        Me.Lbl_Feuille62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille62, "Lbl_Feuille62")
        Me.Lbl_Feuille62.Name = "Lbl_Feuille62"
        '
        'Lbl_Feuille61
        '
        Me.Lbl_Feuille61.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille61, "Lbl_Feuille61")
        Me.Lbl_Feuille61.Name = "Lbl_Feuille61"
        '
        'Lbl_Feuille60
        '
        Me.Lbl_Feuille60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille60, "Lbl_Feuille60")
        Me.Lbl_Feuille60.Name = "Lbl_Feuille60"
        '
        'Lbl_Feuille59
        '
        Me.Lbl_Feuille59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille59, "Lbl_Feuille59")
        Me.Lbl_Feuille59.Name = "Lbl_Feuille59"
        '
        'Lbl_Feuille58
        '
        Me.Lbl_Feuille58.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille58, "Lbl_Feuille58")
        Me.Lbl_Feuille58.Name = "Lbl_Feuille58"
        '
        'Lbl_Feuille57
        '
        Me.Lbl_Feuille57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille57, "Lbl_Feuille57")
        Me.Lbl_Feuille57.Name = "Lbl_Feuille57"
        '
        'Lbl_Feuille56
        '
        Me.Lbl_Feuille56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille56, "Lbl_Feuille56")
        Me.Lbl_Feuille56.Name = "Lbl_Feuille56"
        '
        'Lbl_Feuille55
        '
        Me.Lbl_Feuille55.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille55, "Lbl_Feuille55")
        Me.Lbl_Feuille55.Name = "Lbl_Feuille55"
        '
        'Lbl_Feuille54
        '
        Me.Lbl_Feuille54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille54, "Lbl_Feuille54")
        Me.Lbl_Feuille54.Name = "Lbl_Feuille54"
        '
        'Lbl_Feuille53
        '
        Me.Lbl_Feuille53.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille53, "Lbl_Feuille53")
        Me.Lbl_Feuille53.Name = "Lbl_Feuille53"
        '
        'Lbl_Feuille52
        '
        Me.Lbl_Feuille52.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille52, "Lbl_Feuille52")
        Me.Lbl_Feuille52.Name = "Lbl_Feuille52"
        '
        'Lbl_Feuille51
        '
        Me.Lbl_Feuille51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille51, "Lbl_Feuille51")
        Me.Lbl_Feuille51.Name = "Lbl_Feuille51"
        '
        'Lbl_Feuille50
        '
        Me.Lbl_Feuille50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille50, "Lbl_Feuille50")
        Me.Lbl_Feuille50.Name = "Lbl_Feuille50"
        '
        'Lbl_Feuille49
        '
        Me.Lbl_Feuille49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille49, "Lbl_Feuille49")
        Me.Lbl_Feuille49.Name = "Lbl_Feuille49"
        '
        'Lbl_Feuille48
        '
        Me.Lbl_Feuille48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille48, "Lbl_Feuille48")
        Me.Lbl_Feuille48.Name = "Lbl_Feuille48"
        '
        'Lbl_Feuille47
        '
        Me.Lbl_Feuille47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille47, "Lbl_Feuille47")
        Me.Lbl_Feuille47.Name = "Lbl_Feuille47"
        '
        'Lbl_Feuille46
        '
        Me.Lbl_Feuille46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille46, "Lbl_Feuille46")
        Me.Lbl_Feuille46.Name = "Lbl_Feuille46"
        '
        'Lbl_Feuille45
        '
        Me.Lbl_Feuille45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille45, "Lbl_Feuille45")
        Me.Lbl_Feuille45.Name = "Lbl_Feuille45"
        '
        'Lbl_Feuille44
        '
        Me.Lbl_Feuille44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille44, "Lbl_Feuille44")
        Me.Lbl_Feuille44.Name = "Lbl_Feuille44"
        '
        'Lbl_Feuille43
        '
        Me.Lbl_Feuille43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille43, "Lbl_Feuille43")
        Me.Lbl_Feuille43.Name = "Lbl_Feuille43"
        '
        'Lbl_Feuille42
        '
        Me.Lbl_Feuille42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille42, "Lbl_Feuille42")
        Me.Lbl_Feuille42.Name = "Lbl_Feuille42"
        '
        'Lbl_Feuille41
        '
        Me.Lbl_Feuille41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille41, "Lbl_Feuille41")
        Me.Lbl_Feuille41.Name = "Lbl_Feuille41"
        '
        'Lbl_Feuille40
        '
        Me.Lbl_Feuille40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille40, "Lbl_Feuille40")
        Me.Lbl_Feuille40.Name = "Lbl_Feuille40"
        '
        'Lbl_Feuille39
        '
        Me.Lbl_Feuille39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille39, "Lbl_Feuille39")
        Me.Lbl_Feuille39.Name = "Lbl_Feuille39"
        '
        'Lbl_Feuille38
        '
        Me.Lbl_Feuille38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille38, "Lbl_Feuille38")
        Me.Lbl_Feuille38.Name = "Lbl_Feuille38"
        '
        'Lbl_Feuille37
        '
        Me.Lbl_Feuille37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille37, "Lbl_Feuille37")
        Me.Lbl_Feuille37.Name = "Lbl_Feuille37"
        '
        'Lbl_Feuille36
        '
        Me.Lbl_Feuille36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille36, "Lbl_Feuille36")
        Me.Lbl_Feuille36.Name = "Lbl_Feuille36"
        '
        'Lbl_Feuille35
        '
        Me.Lbl_Feuille35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille35, "Lbl_Feuille35")
        Me.Lbl_Feuille35.Name = "Lbl_Feuille35"
        '
        'Lbl_Feuille34
        '
        Me.Lbl_Feuille34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille34, "Lbl_Feuille34")
        Me.Lbl_Feuille34.Name = "Lbl_Feuille34"
        '
        'Lbl_Feuille33
        '
        Me.Lbl_Feuille33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille33, "Lbl_Feuille33")
        Me.Lbl_Feuille33.Name = "Lbl_Feuille33"
        '
        'Lbl_Feuille32
        '
        Me.Lbl_Feuille32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille32, "Lbl_Feuille32")
        Me.Lbl_Feuille32.Name = "Lbl_Feuille32"
        '
        'LblAff_Feuille32
        '
        resources.ApplyResources(Me.LblAff_Feuille32, "LblAff_Feuille32")
        Me.LblAff_Feuille32.Name = "LblAff_Feuille32"
        '
        'Lbl_Feuille31
        '
        Me.Lbl_Feuille31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille31, "Lbl_Feuille31")
        Me.Lbl_Feuille31.Name = "Lbl_Feuille31"
        '
        'LblAff_Feuille31
        '
        resources.ApplyResources(Me.LblAff_Feuille31, "LblAff_Feuille31")
        Me.LblAff_Feuille31.Name = "LblAff_Feuille31"
        '
        'Lbl_Feuille30
        '
        Me.Lbl_Feuille30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille30, "Lbl_Feuille30")
        Me.Lbl_Feuille30.Name = "Lbl_Feuille30"
        '
        'LblAff_Feuille30
        '
        resources.ApplyResources(Me.LblAff_Feuille30, "LblAff_Feuille30")
        Me.LblAff_Feuille30.Name = "LblAff_Feuille30"
        '
        'Lbl_Feuille29
        '
        Me.Lbl_Feuille29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille29, "Lbl_Feuille29")
        Me.Lbl_Feuille29.Name = "Lbl_Feuille29"
        '
        'LblAff_Feuille29
        '
        resources.ApplyResources(Me.LblAff_Feuille29, "LblAff_Feuille29")
        Me.LblAff_Feuille29.Name = "LblAff_Feuille29"
        '
        'Lbl_Feuille28
        '
        Me.Lbl_Feuille28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille28, "Lbl_Feuille28")
        Me.Lbl_Feuille28.Name = "Lbl_Feuille28"
        '
        'LblAff_Feuille28
        '
        resources.ApplyResources(Me.LblAff_Feuille28, "LblAff_Feuille28")
        Me.LblAff_Feuille28.Name = "LblAff_Feuille28"
        '
        'Lbl_Feuille27
        '
        Me.Lbl_Feuille27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille27, "Lbl_Feuille27")
        Me.Lbl_Feuille27.Name = "Lbl_Feuille27"
        '
        'LblAff_Feuille27
        '
        resources.ApplyResources(Me.LblAff_Feuille27, "LblAff_Feuille27")
        Me.LblAff_Feuille27.Name = "LblAff_Feuille27"
        '
        'Lbl_Feuille26
        '
        Me.Lbl_Feuille26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille26, "Lbl_Feuille26")
        Me.Lbl_Feuille26.Name = "Lbl_Feuille26"
        '
        'LblAff_Feuille26
        '
        resources.ApplyResources(Me.LblAff_Feuille26, "LblAff_Feuille26")
        Me.LblAff_Feuille26.Name = "LblAff_Feuille26"
        '
        'Lbl_Feuille25
        '
        Me.Lbl_Feuille25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille25, "Lbl_Feuille25")
        Me.Lbl_Feuille25.Name = "Lbl_Feuille25"
        '
        'LblAff_Feuille25
        '
        resources.ApplyResources(Me.LblAff_Feuille25, "LblAff_Feuille25")
        Me.LblAff_Feuille25.Name = "LblAff_Feuille25"
        '
        'Lbl_Feuille24
        '
        Me.Lbl_Feuille24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille24, "Lbl_Feuille24")
        Me.Lbl_Feuille24.Name = "Lbl_Feuille24"
        '
        'LblAff_Feuille24
        '
        resources.ApplyResources(Me.LblAff_Feuille24, "LblAff_Feuille24")
        Me.LblAff_Feuille24.Name = "LblAff_Feuille24"
        '
        'Lbl_Feuille23
        '
        Me.Lbl_Feuille23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille23, "Lbl_Feuille23")
        Me.Lbl_Feuille23.Name = "Lbl_Feuille23"
        '
        'LblAff_Feuille23
        '
        resources.ApplyResources(Me.LblAff_Feuille23, "LblAff_Feuille23")
        Me.LblAff_Feuille23.Name = "LblAff_Feuille23"
        '
        'Lbl_Feuille22
        '
        Me.Lbl_Feuille22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille22, "Lbl_Feuille22")
        Me.Lbl_Feuille22.Name = "Lbl_Feuille22"
        '
        'LblAff_Feuille22
        '
        resources.ApplyResources(Me.LblAff_Feuille22, "LblAff_Feuille22")
        Me.LblAff_Feuille22.Name = "LblAff_Feuille22"
        '
        'Lbl_Feuille21
        '
        Me.Lbl_Feuille21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille21, "Lbl_Feuille21")
        Me.Lbl_Feuille21.Name = "Lbl_Feuille21"
        '
        'LblAff_Feuille21
        '
        resources.ApplyResources(Me.LblAff_Feuille21, "LblAff_Feuille21")
        Me.LblAff_Feuille21.Name = "LblAff_Feuille21"
        '
        'Lbl_Feuille20
        '
        Me.Lbl_Feuille20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille20, "Lbl_Feuille20")
        Me.Lbl_Feuille20.Name = "Lbl_Feuille20"
        '
        'LblAff_Feuille20
        '
        resources.ApplyResources(Me.LblAff_Feuille20, "LblAff_Feuille20")
        Me.LblAff_Feuille20.Name = "LblAff_Feuille20"
        '
        'Lbl_Feuille19
        '
        Me.Lbl_Feuille19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille19, "Lbl_Feuille19")
        Me.Lbl_Feuille19.Name = "Lbl_Feuille19"
        '
        'LblAff_Feuille19
        '
        resources.ApplyResources(Me.LblAff_Feuille19, "LblAff_Feuille19")
        Me.LblAff_Feuille19.Name = "LblAff_Feuille19"
        '
        'Lbl_Feuille18
        '
        Me.Lbl_Feuille18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille18, "Lbl_Feuille18")
        Me.Lbl_Feuille18.Name = "Lbl_Feuille18"
        '
        'LblAff_Feuille18
        '
        resources.ApplyResources(Me.LblAff_Feuille18, "LblAff_Feuille18")
        Me.LblAff_Feuille18.Name = "LblAff_Feuille18"
        '
        'Lbl_Feuille17
        '
        Me.Lbl_Feuille17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille17, "Lbl_Feuille17")
        Me.Lbl_Feuille17.Name = "Lbl_Feuille17"
        '
        'LblAff_Feuille17
        '
        resources.ApplyResources(Me.LblAff_Feuille17, "LblAff_Feuille17")
        Me.LblAff_Feuille17.Name = "LblAff_Feuille17"
        '
        'Lbl_Feuille16
        '
        Me.Lbl_Feuille16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille16, "Lbl_Feuille16")
        Me.Lbl_Feuille16.Name = "Lbl_Feuille16"
        '
        'LblAff_Feuille16
        '
        resources.ApplyResources(Me.LblAff_Feuille16, "LblAff_Feuille16")
        Me.LblAff_Feuille16.Name = "LblAff_Feuille16"
        '
        'Lbl_Feuille15
        '
        Me.Lbl_Feuille15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille15, "Lbl_Feuille15")
        Me.Lbl_Feuille15.Name = "Lbl_Feuille15"
        '
        'LblAff_Feuille15
        '
        resources.ApplyResources(Me.LblAff_Feuille15, "LblAff_Feuille15")
        Me.LblAff_Feuille15.Name = "LblAff_Feuille15"
        '
        'Lbl_Feuille14
        '
        Me.Lbl_Feuille14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille14, "Lbl_Feuille14")
        Me.Lbl_Feuille14.Name = "Lbl_Feuille14"
        '
        'LblAff_Feuille14
        '
        resources.ApplyResources(Me.LblAff_Feuille14, "LblAff_Feuille14")
        Me.LblAff_Feuille14.Name = "LblAff_Feuille14"
        '
        'Lbl_Feuille13
        '
        Me.Lbl_Feuille13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille13, "Lbl_Feuille13")
        Me.Lbl_Feuille13.Name = "Lbl_Feuille13"
        '
        'LblAff_Feuille13
        '
        resources.ApplyResources(Me.LblAff_Feuille13, "LblAff_Feuille13")
        Me.LblAff_Feuille13.Name = "LblAff_Feuille13"
        '
        'Lbl_Feuille12
        '
        Me.Lbl_Feuille12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille12, "Lbl_Feuille12")
        Me.Lbl_Feuille12.Name = "Lbl_Feuille12"
        '
        'LblAff_Feuille12
        '
        resources.ApplyResources(Me.LblAff_Feuille12, "LblAff_Feuille12")
        Me.LblAff_Feuille12.Name = "LblAff_Feuille12"
        '
        'Lbl_Feuille11
        '
        Me.Lbl_Feuille11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille11, "Lbl_Feuille11")
        Me.Lbl_Feuille11.Name = "Lbl_Feuille11"
        '
        'LblAff_Feuille11
        '
        resources.ApplyResources(Me.LblAff_Feuille11, "LblAff_Feuille11")
        Me.LblAff_Feuille11.Name = "LblAff_Feuille11"
        '
        'Lbl_Feuille10
        '
        Me.Lbl_Feuille10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille10, "Lbl_Feuille10")
        Me.Lbl_Feuille10.Name = "Lbl_Feuille10"
        '
        'LblAff_Feuille10
        '
        resources.ApplyResources(Me.LblAff_Feuille10, "LblAff_Feuille10")
        Me.LblAff_Feuille10.Name = "LblAff_Feuille10"
        '
        'Lbl_Feuille9
        '
        Me.Lbl_Feuille9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille9, "Lbl_Feuille9")
        Me.Lbl_Feuille9.Name = "Lbl_Feuille9"
        '
        'LblAff_Feuille9
        '
        resources.ApplyResources(Me.LblAff_Feuille9, "LblAff_Feuille9")
        Me.LblAff_Feuille9.Name = "LblAff_Feuille9"
        '
        'Lbl_Feuille8
        '
        Me.Lbl_Feuille8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille8, "Lbl_Feuille8")
        Me.Lbl_Feuille8.Name = "Lbl_Feuille8"
        '
        'LblAff_Feuille8
        '
        resources.ApplyResources(Me.LblAff_Feuille8, "LblAff_Feuille8")
        Me.LblAff_Feuille8.Name = "LblAff_Feuille8"
        '
        'Lbl_Feuille7
        '
        Me.Lbl_Feuille7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille7, "Lbl_Feuille7")
        Me.Lbl_Feuille7.Name = "Lbl_Feuille7"
        '
        'LblAff_Feuille7
        '
        resources.ApplyResources(Me.LblAff_Feuille7, "LblAff_Feuille7")
        Me.LblAff_Feuille7.Name = "LblAff_Feuille7"
        '
        'Lbl_Feuille6
        '
        Me.Lbl_Feuille6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille6, "Lbl_Feuille6")
        Me.Lbl_Feuille6.Name = "Lbl_Feuille6"
        '
        'LblAff_Feuille6
        '
        resources.ApplyResources(Me.LblAff_Feuille6, "LblAff_Feuille6")
        Me.LblAff_Feuille6.Name = "LblAff_Feuille6"
        '
        'Lbl_Feuille5
        '
        Me.Lbl_Feuille5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille5, "Lbl_Feuille5")
        Me.Lbl_Feuille5.Name = "Lbl_Feuille5"
        '
        'LblAff_Feuille5
        '
        resources.ApplyResources(Me.LblAff_Feuille5, "LblAff_Feuille5")
        Me.LblAff_Feuille5.Name = "LblAff_Feuille5"
        '
        'Lbl_Feuille4
        '
        Me.Lbl_Feuille4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille4, "Lbl_Feuille4")
        Me.Lbl_Feuille4.Name = "Lbl_Feuille4"
        '
        'LblAff_Feuille4
        '
        resources.ApplyResources(Me.LblAff_Feuille4, "LblAff_Feuille4")
        Me.LblAff_Feuille4.Name = "LblAff_Feuille4"
        '
        'Lbl_Feuille3
        '
        Me.Lbl_Feuille3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Lbl_Feuille3, "Lbl_Feuille3")
        Me.Lbl_Feuille3.Name = "Lbl_Feuille3"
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
        'Lbl_Feuille2
        '
        resources.ApplyResources(Me.Lbl_Feuille2, "Lbl_Feuille2")
        Me.Lbl_Feuille2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille2.Name = "Lbl_Feuille2"
        '
        'btnQuitter
        '
        resources.ApplyResources(Me.btnQuitter, "btnQuitter")
        Me.btnQuitter.BackColor = System.Drawing.Color.Transparent
        Me.btnQuitter.Name = "btnQuitter"
        Me.btnQuitter.UseVisualStyleBackColor = False
        '
        'btnAjouter
        '
        resources.ApplyResources(Me.btnAjouter, "btnAjouter")
        Me.btnAjouter.Name = "btnAjouter"
        Me.btnAjouter.UseVisualStyleBackColor = True
        '
        'btnModifier
        '
        resources.ApplyResources(Me.btnModifier, "btnModifier")
        Me.btnModifier.Name = "btnModifier"
        Me.btnModifier.UseVisualStyleBackColor = True
        '
        'btnSupprimer
        '
        resources.ApplyResources(Me.btnSupprimer, "btnSupprimer")
        Me.btnSupprimer.Name = "btnSupprimer"
        Me.btnSupprimer.UseVisualStyleBackColor = True
        '
        'Frm_TypeProjets
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnSupprimer)
        Me.Controls.Add(Me.btnModifier)
        Me.Controls.Add(Me.btnAjouter)
        Me.Controls.Add(Me.btnQuitter)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Lbl_RecCnt)
        Me.Controls.Add(Me.Lbl_Feuille0)
        Me.Controls.Add(Me.Lbl_Feuille2)
        Me.Controls.Add(Me.Lbl_Feuille1)
        Me.Controls.Add(Me.LblAff_Feuille0)
        Me.Controls.Add(Me.LblAff_Feuille2)
        Me.Controls.Add(Me.LblAff_Feuille1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.KeyPreview = True
        Me.Name = "Frm_TypeProjets"
        Me.ShowInTaskbar = False
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblAff_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents Txt_Rech1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech0 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech1 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech0 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_RecCnt As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_Feuille32 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille32 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille31 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille31 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille30 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille30 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille29 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille29 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille28 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille28 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille27 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille27 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille26 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille26 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille25 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille25 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille24 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille24 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille23 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille23 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille22 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille22 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille21 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille21 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille20 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille20 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille19 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille19 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille18 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille18 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille17 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille17 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille16 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille16 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille15 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille15 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille14 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille14 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille13 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille13 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille12 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille12 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille11 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille11 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille10 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille10 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille9 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille9 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille8 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille8 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille7 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille7 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille6 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille6 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents btnQuitter As System.Windows.Forms.Button
    Friend WithEvents Lbl_Feuille62 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille61 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille60 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille59 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille58 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille57 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille56 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille55 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille54 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille53 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille52 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille51 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille50 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille49 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille48 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille47 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille46 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille45 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille44 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille43 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille42 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille41 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille40 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille39 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille38 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille37 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille36 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille35 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille34 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnAjouter As System.Windows.Forms.Button
    Friend WithEvents btnModifier As System.Windows.Forms.Button
    Friend WithEvents btnSupprimer As System.Windows.Forms.Button
End Class
