<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_EmployesAjoutModif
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_EmployesAjoutModif))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnEnregistrer = New System.Windows.Forms.Button
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label
        Me.Txt_Feuille0 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label
        Me.Txt_Feuille1 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille2 = New System.Windows.Forms.Label
        Me.Txt_Feuille2 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille3 = New System.Windows.Forms.Label
        Me.Txt_Feuille3 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille4 = New System.Windows.Forms.Label
        Me.Txt_Feuille4 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille5 = New System.Windows.Forms.Label
        Me.Txt_Feuille5 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille6 = New System.Windows.Forms.Label
        Me.Txt_Feuille6 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille7 = New System.Windows.Forms.Label
        Me.Txt_Feuille7 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille8 = New System.Windows.Forms.Label
        Me.Txt_Feuille8 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille10 = New System.Windows.Forms.Label
        Me.Txt_Feuille10 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille9 = New System.Windows.Forms.Label
        Me.Txt_Feuille9 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille11 = New System.Windows.Forms.Label
        Me.Txt_Feuille11 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille12 = New System.Windows.Forms.Label
        Me.Txt_Feuille12 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille18 = New System.Windows.Forms.Label
        Me.Txt_Feuille18 = New System.Windows.Forms.TextBox
        Me.btnPhoto = New System.Windows.Forms.Button
        Me.PicPhoto = New System.Windows.Forms.PictureBox
        Me.LblAff_Feuille13 = New System.Windows.Forms.Label
        Me.Txt_Feuille13 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille14 = New System.Windows.Forms.Label
        Me.DateTimePicker14 = New System.Windows.Forms.DateTimePicker
        Me.LblAff_Feuille15 = New System.Windows.Forms.Label
        Me.DateTimePicker15 = New System.Windows.Forms.DateTimePicker
        Me.LblAff_Feuille16 = New System.Windows.Forms.Label
        Me.DateTimePicker16 = New System.Windows.Forms.DateTimePicker
        Me.LblAff_Feuille17 = New System.Windows.Forms.Label
        Me.DateTimePicker17 = New System.Windows.Forms.DateTimePicker
        Me.LblAff_Feuille19 = New System.Windows.Forms.Label
        Me.Txt_Feuille19 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille20 = New System.Windows.Forms.Label
        Me.Txt_Feuille20 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille21 = New System.Windows.Forms.Label
        Me.Txt_Feuille21 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille22 = New System.Windows.Forms.Label
        Me.ComboBox22 = New System.Windows.Forms.ComboBox
        Me.btnAjoutPoste = New System.Windows.Forms.Button
        Me.LblAff_Feuille23 = New System.Windows.Forms.Label
        Me.ComboBox23 = New System.Windows.Forms.ComboBox
        Me.btnAjoutDepartement = New System.Windows.Forms.Button
        Me.LblAff_Feuille24 = New System.Windows.Forms.Label
        Me.ComboBox24 = New System.Windows.Forms.ComboBox
        Me.btnAjoutQuart = New System.Windows.Forms.Button
        Me.ChkBox27 = New System.Windows.Forms.CheckBox
        Me.GroupBoxSMS = New System.Windows.Forms.GroupBox
        Me.LblAff_Feuille25 = New System.Windows.Forms.Label
        Me.Txt_Feuille25 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille26 = New System.Windows.Forms.Label
        Me.Txt_Feuille26 = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBoxSMS.SuspendLayout()
        CType(Me.PicPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PicPhoto)
        Me.TabPage1.Controls.Add(Me.btnPhoto)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille18)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille18)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille12)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille12)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille11)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille11)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille9)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille9)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille10)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille10)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille8)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille8)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille7)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille7)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille6)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille6)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille5)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille5)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille4)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille4)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille3)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille3)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille2)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille2)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille1)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille1)
        Me.TabPage1.Controls.Add(Me.Txt_Feuille0)
        Me.TabPage1.Controls.Add(Me.LblAff_Feuille0)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBoxSMS)
        Me.TabPage2.Controls.Add(Me.ChkBox27)
        Me.TabPage2.Controls.Add(Me.btnAjoutQuart)
        Me.TabPage2.Controls.Add(Me.ComboBox24)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille24)
        Me.TabPage2.Controls.Add(Me.btnAjoutDepartement)
        Me.TabPage2.Controls.Add(Me.ComboBox23)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille23)
        Me.TabPage2.Controls.Add(Me.btnAjoutPoste)
        Me.TabPage2.Controls.Add(Me.ComboBox22)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille22)
        Me.TabPage2.Controls.Add(Me.Txt_Feuille21)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille21)
        Me.TabPage2.Controls.Add(Me.Txt_Feuille20)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille20)
        Me.TabPage2.Controls.Add(Me.Txt_Feuille19)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille19)
        Me.TabPage2.Controls.Add(Me.DateTimePicker17)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille17)
        Me.TabPage2.Controls.Add(Me.DateTimePicker16)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille16)
        Me.TabPage2.Controls.Add(Me.DateTimePicker15)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille15)
        Me.TabPage2.Controls.Add(Me.DateTimePicker14)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille14)
        Me.TabPage2.Controls.Add(Me.Txt_Feuille13)
        Me.TabPage2.Controls.Add(Me.LblAff_Feuille13)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnEnregistrer
        '
        resources.ApplyResources(Me.btnEnregistrer, "btnEnregistrer")
        Me.btnEnregistrer.Name = "btnEnregistrer"
        Me.btnEnregistrer.UseVisualStyleBackColor = True
        '
        'btnAnnuler
        '
        resources.ApplyResources(Me.btnAnnuler, "btnAnnuler")
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.UseVisualStyleBackColor = True
        '
        'LblAff_Feuille0
        '
        resources.ApplyResources(Me.LblAff_Feuille0, "LblAff_Feuille0")
        Me.LblAff_Feuille0.Name = "LblAff_Feuille0"
        '
        'Txt_Feuille0
        '
        resources.ApplyResources(Me.Txt_Feuille0, "Txt_Feuille0")
        Me.Txt_Feuille0.Name = "Txt_Feuille0"
        '
        'LblAff_Feuille1
        '
        resources.ApplyResources(Me.LblAff_Feuille1, "LblAff_Feuille1")
        Me.LblAff_Feuille1.Name = "LblAff_Feuille1"
        '
        'Txt_Feuille1
        '
        resources.ApplyResources(Me.Txt_Feuille1, "Txt_Feuille1")
        Me.Txt_Feuille1.Name = "Txt_Feuille1"
        '
        'LblAff_Feuille2
        '
        resources.ApplyResources(Me.LblAff_Feuille2, "LblAff_Feuille2")
        Me.LblAff_Feuille2.Name = "LblAff_Feuille2"
        '
        'Txt_Feuille2
        '
        resources.ApplyResources(Me.Txt_Feuille2, "Txt_Feuille2")
        Me.Txt_Feuille2.Name = "Txt_Feuille2"
        '
        'LblAff_Feuille3
        '
        resources.ApplyResources(Me.LblAff_Feuille3, "LblAff_Feuille3")
        Me.LblAff_Feuille3.Name = "LblAff_Feuille3"
        '
        'Txt_Feuille3
        '
        resources.ApplyResources(Me.Txt_Feuille3, "Txt_Feuille3")
        Me.Txt_Feuille3.Name = "Txt_Feuille3"
        '
        'LblAff_Feuille4
        '
        resources.ApplyResources(Me.LblAff_Feuille4, "LblAff_Feuille4")
        Me.LblAff_Feuille4.Name = "LblAff_Feuille4"
        '
        'Txt_Feuille4
        '
        resources.ApplyResources(Me.Txt_Feuille4, "Txt_Feuille4")
        Me.Txt_Feuille4.Name = "Txt_Feuille4"
        '
        'LblAff_Feuille5
        '
        resources.ApplyResources(Me.LblAff_Feuille5, "LblAff_Feuille5")
        Me.LblAff_Feuille5.Name = "LblAff_Feuille5"
        '
        'Txt_Feuille5
        '
        resources.ApplyResources(Me.Txt_Feuille5, "Txt_Feuille5")
        Me.Txt_Feuille5.Name = "Txt_Feuille5"
        '
        'LblAff_Feuille6
        '
        resources.ApplyResources(Me.LblAff_Feuille6, "LblAff_Feuille6")
        Me.LblAff_Feuille6.Name = "LblAff_Feuille6"
        '
        'Txt_Feuille6
        '
        resources.ApplyResources(Me.Txt_Feuille6, "Txt_Feuille6")
        Me.Txt_Feuille6.Name = "Txt_Feuille6"
        '
        'LblAff_Feuille7
        '
        resources.ApplyResources(Me.LblAff_Feuille7, "LblAff_Feuille7")
        Me.LblAff_Feuille7.Name = "LblAff_Feuille7"
        '
        'Txt_Feuille7
        '
        resources.ApplyResources(Me.Txt_Feuille7, "Txt_Feuille7")
        Me.Txt_Feuille7.Name = "Txt_Feuille7"
        '
        'LblAff_Feuille8
        '
        resources.ApplyResources(Me.LblAff_Feuille8, "LblAff_Feuille8")
        Me.LblAff_Feuille8.Name = "LblAff_Feuille8"
        '
        'Txt_Feuille8
        '
        resources.ApplyResources(Me.Txt_Feuille8, "Txt_Feuille8")
        Me.Txt_Feuille8.Name = "Txt_Feuille8"
        '
        'LblAff_Feuille10
        '
        resources.ApplyResources(Me.LblAff_Feuille10, "LblAff_Feuille10")
        Me.LblAff_Feuille10.Name = "LblAff_Feuille10"
        '
        'Txt_Feuille10
        '
        resources.ApplyResources(Me.Txt_Feuille10, "Txt_Feuille10")
        Me.Txt_Feuille10.Name = "Txt_Feuille10"
        '
        'LblAff_Feuille9
        '
        resources.ApplyResources(Me.LblAff_Feuille9, "LblAff_Feuille9")
        Me.LblAff_Feuille9.Name = "LblAff_Feuille9"
        '
        'Txt_Feuille9
        '
        resources.ApplyResources(Me.Txt_Feuille9, "Txt_Feuille9")
        Me.Txt_Feuille9.Name = "Txt_Feuille9"
        '
        'LblAff_Feuille11
        '
        resources.ApplyResources(Me.LblAff_Feuille11, "LblAff_Feuille11")
        Me.LblAff_Feuille11.Name = "LblAff_Feuille11"
        '
        'Txt_Feuille11
        '
        resources.ApplyResources(Me.Txt_Feuille11, "Txt_Feuille11")
        Me.Txt_Feuille11.Name = "Txt_Feuille11"
        '
        'LblAff_Feuille12
        '
        resources.ApplyResources(Me.LblAff_Feuille12, "LblAff_Feuille12")
        Me.LblAff_Feuille12.Name = "LblAff_Feuille12"
        '
        'Txt_Feuille12
        '
        resources.ApplyResources(Me.Txt_Feuille12, "Txt_Feuille12")
        Me.Txt_Feuille12.Name = "Txt_Feuille12"
        '
        'LblAff_Feuille18
        '
        resources.ApplyResources(Me.LblAff_Feuille18, "LblAff_Feuille18")
        Me.LblAff_Feuille18.Name = "LblAff_Feuille18"
        '
        'Txt_Feuille18
        '
        resources.ApplyResources(Me.Txt_Feuille18, "Txt_Feuille18")
        Me.Txt_Feuille18.Name = "Txt_Feuille18"
        '
        'btnPhoto
        '
        resources.ApplyResources(Me.btnPhoto, "btnPhoto")
        Me.btnPhoto.Name = "btnPhoto"
        Me.btnPhoto.UseVisualStyleBackColor = True
        '
        'PicPhoto
        '
        Me.PicPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        resources.ApplyResources(Me.PicPhoto, "PicPhoto")
        Me.PicPhoto.Name = "PicPhoto"
        '
        'LblAff_Feuille13
        '
        resources.ApplyResources(Me.LblAff_Feuille13, "LblAff_Feuille13")
        Me.LblAff_Feuille13.Name = "LblAff_Feuille13"
        '
        'Txt_Feuille13
        '
        resources.ApplyResources(Me.Txt_Feuille13, "Txt_Feuille13")
        Me.Txt_Feuille13.Name = "Txt_Feuille13"
        '
        'LblAff_Feuille14
        '
        resources.ApplyResources(Me.LblAff_Feuille14, "LblAff_Feuille14")
        Me.LblAff_Feuille14.Name = "LblAff_Feuille14"
        '
        'DateTimePicker14
        '
        Me.DateTimePicker14.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker14.ShowCheckBox = True
        resources.ApplyResources(Me.DateTimePicker14, "DateTimePicker14")
        Me.DateTimePicker14.Name = "DateTimePicker14"
        '
        'LblAff_Feuille15
        '
        resources.ApplyResources(Me.LblAff_Feuille15, "LblAff_Feuille15")
        Me.LblAff_Feuille15.Name = "LblAff_Feuille15"
        '
        'DateTimePicker15
        '
        Me.DateTimePicker15.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker15.ShowCheckBox = True
        resources.ApplyResources(Me.DateTimePicker15, "DateTimePicker15")
        Me.DateTimePicker15.Name = "DateTimePicker15"
        '
        'LblAff_Feuille16
        '
        resources.ApplyResources(Me.LblAff_Feuille16, "LblAff_Feuille16")
        Me.LblAff_Feuille16.Name = "LblAff_Feuille16"
        '
        'DateTimePicker16
        '
        Me.DateTimePicker16.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker16.ShowCheckBox = True
        resources.ApplyResources(Me.DateTimePicker16, "DateTimePicker16")
        Me.DateTimePicker16.Name = "DateTimePicker16"
        '
        'LblAff_Feuille17
        '
        resources.ApplyResources(Me.LblAff_Feuille17, "LblAff_Feuille17")
        Me.LblAff_Feuille17.Name = "LblAff_Feuille17"
        '
        'DateTimePicker17
        '
        Me.DateTimePicker17.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker17.ShowCheckBox = True
        resources.ApplyResources(Me.DateTimePicker17, "DateTimePicker17")
        Me.DateTimePicker17.Name = "DateTimePicker17"
        '
        'LblAff_Feuille19
        '
        resources.ApplyResources(Me.LblAff_Feuille19, "LblAff_Feuille19")
        Me.LblAff_Feuille19.Name = "LblAff_Feuille19"
        '
        'Txt_Feuille19
        '
        resources.ApplyResources(Me.Txt_Feuille19, "Txt_Feuille19")
        Me.Txt_Feuille19.Name = "Txt_Feuille19"
        '
        'LblAff_Feuille20
        '
        resources.ApplyResources(Me.LblAff_Feuille20, "LblAff_Feuille20")
        Me.LblAff_Feuille20.Name = "LblAff_Feuille20"
        '
        'Txt_Feuille20
        '
        resources.ApplyResources(Me.Txt_Feuille20, "Txt_Feuille20")
        Me.Txt_Feuille20.Name = "Txt_Feuille20"
        '
        'LblAff_Feuille21
        '
        resources.ApplyResources(Me.LblAff_Feuille21, "LblAff_Feuille21")
        Me.LblAff_Feuille21.Name = "LblAff_Feuille21"
        '
        'Txt_Feuille21
        '
        resources.ApplyResources(Me.Txt_Feuille21, "Txt_Feuille21")
        Me.Txt_Feuille21.Name = "Txt_Feuille21"
        '
        'LblAff_Feuille22
        '
        resources.ApplyResources(Me.LblAff_Feuille22, "LblAff_Feuille22")
        Me.LblAff_Feuille22.Name = "LblAff_Feuille22"
        '
        'ComboBox22
        '
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox22, "ComboBox22")
        Me.ComboBox22.Name = "ComboBox22"
        '
        'btnAjoutPoste
        '
        resources.ApplyResources(Me.btnAjoutPoste, "btnAjoutPoste")
        Me.btnAjoutPoste.Name = "btnAjoutPoste"
        Me.btnAjoutPoste.UseVisualStyleBackColor = True
        '
        'LblAff_Feuille23
        '
        resources.ApplyResources(Me.LblAff_Feuille23, "LblAff_Feuille23")
        Me.LblAff_Feuille23.Name = "LblAff_Feuille23"
        '
        'ComboBox23
        '
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox23, "ComboBox23")
        Me.ComboBox23.Name = "ComboBox23"
        '
        'btnAjoutDepartement
        '
        resources.ApplyResources(Me.btnAjoutDepartement, "btnAjoutDepartement")
        Me.btnAjoutDepartement.Name = "btnAjoutDepartement"
        Me.btnAjoutDepartement.UseVisualStyleBackColor = True
        '
        'LblAff_Feuille24
        '
        resources.ApplyResources(Me.LblAff_Feuille24, "LblAff_Feuille24")
        Me.LblAff_Feuille24.Name = "LblAff_Feuille24"
        '
        'ComboBox24
        '
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox24, "ComboBox24")
        Me.ComboBox24.Name = "ComboBox24"
        '
        'btnAjoutQuart
        '
        resources.ApplyResources(Me.btnAjoutQuart, "btnAjoutQuart")
        Me.btnAjoutQuart.Name = "btnAjoutQuart"
        Me.btnAjoutQuart.UseVisualStyleBackColor = True
        '
        'ChkBox27
        '
        resources.ApplyResources(Me.ChkBox27, "ChkBox27")
        Me.ChkBox27.Name = "ChkBox27"
        Me.ChkBox27.UseVisualStyleBackColor = True
        '
        'GroupBoxSMS
        '
        Me.GroupBoxSMS.Controls.Add(Me.Txt_Feuille26)
        Me.GroupBoxSMS.Controls.Add(Me.LblAff_Feuille26)
        Me.GroupBoxSMS.Controls.Add(Me.Txt_Feuille25)
        Me.GroupBoxSMS.Controls.Add(Me.LblAff_Feuille25)
        resources.ApplyResources(Me.GroupBoxSMS, "GroupBoxSMS")
        Me.GroupBoxSMS.Name = "GroupBoxSMS"
        '
        'LblAff_Feuille25
        '
        resources.ApplyResources(Me.LblAff_Feuille25, "LblAff_Feuille25")
        Me.LblAff_Feuille25.Name = "LblAff_Feuille25"
        '
        'Txt_Feuille25
        '
        resources.ApplyResources(Me.Txt_Feuille25, "Txt_Feuille25")
        Me.Txt_Feuille25.Name = "Txt_Feuille25"
        '
        'LblAff_Feuille26
        '
        resources.ApplyResources(Me.LblAff_Feuille26, "LblAff_Feuille26")
        Me.LblAff_Feuille26.Name = "LblAff_Feuille26"
        '
        'Txt_Feuille26
        '
        resources.ApplyResources(Me.Txt_Feuille26, "Txt_Feuille26")
        Me.Txt_Feuille26.Name = "Txt_Feuille26"
        '
        'Frm_EmployesAjoutModif
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnEnregistrer)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_EmployesAjoutModif"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBoxSMS.ResumeLayout(False)
        CType(Me.PicPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnEnregistrer As System.Windows.Forms.Button
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille0 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille1 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille2 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille3 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille4 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille5 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille6 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille6 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille7 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille7 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille8 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille8 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille10 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille10 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille9 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille9 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille11 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille11 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille12 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille12 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille18 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille18 As System.Windows.Forms.TextBox
    Friend WithEvents btnPhoto As System.Windows.Forms.Button
    Friend WithEvents PicPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents LblAff_Feuille13 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille13 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille14 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker14 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblAff_Feuille15 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker15 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblAff_Feuille16 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker16 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblAff_Feuille17 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker17 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblAff_Feuille19 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille19 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille20 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille20 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille21 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille21 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille22 As System.Windows.Forms.Label
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents btnAjoutPoste As System.Windows.Forms.Button
    Friend WithEvents LblAff_Feuille23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents btnAjoutDepartement As System.Windows.Forms.Button
    Friend WithEvents LblAff_Feuille24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents btnAjoutQuart As System.Windows.Forms.Button
    Friend WithEvents ChkBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxSMS As System.Windows.Forms.GroupBox
    Friend WithEvents LblAff_Feuille25 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille25 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille26 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille26 As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
