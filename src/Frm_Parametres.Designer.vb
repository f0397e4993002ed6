<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Parametres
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Parametres))
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.btnEnregistrer = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.RadBtn_ModeInsertionTemps3 = New System.Windows.Forms.RadioButton
        Me.RadBtn_ModeInsertionTemps2 = New System.Windows.Forms.RadioButton
        Me.RadBtn_ModeInsertionTemps1 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtMailServer = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSender = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadBtn_NoProjet2 = New System.Windows.Forms.RadioButton
        Me.RadBtn_NoProjet1 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkAvertChevauche = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.radbtnTauxActivite = New System.Windows.Forms.RadioButton
        Me.radbtnTauxEmpl = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtLabelEtatFacture5 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtLabelEtatFacture4 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtLabelEtatFacture3 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtLabelEtatFacture2 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtLabelEtatFacture1 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtProchainNoFacture = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTaxe2 = New System.Windows.Forms.TextBox
        Me.txtTaxe1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBoxCalculTaxe = New System.Windows.Forms.GroupBox
        Me.radbtnModeCalculTaxe2 = New System.Windows.Forms.RadioButton
        Me.radbtnModeCalculTaxe1 = New System.Windows.Forms.RadioButton
        Me.txtLabelTaxe2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLabelTaxe1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.txtCIEWebsite = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtCIEEmail = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtCIEFax = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtCIEPhone = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtCIEZipCode = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtCIECountry = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtCIEState = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtCIECity = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCIEAddress = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCIEName = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.txtNbreDecimalePrixPieces = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.chkVersionExploreStudio = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBoxCalculTaxe.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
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
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadBtn_ModeInsertionTemps3)
        Me.GroupBox5.Controls.Add(Me.RadBtn_ModeInsertionTemps2)
        Me.GroupBox5.Controls.Add(Me.RadBtn_ModeInsertionTemps1)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'RadBtn_ModeInsertionTemps3
        '
        resources.ApplyResources(Me.RadBtn_ModeInsertionTemps3, "RadBtn_ModeInsertionTemps3")
        Me.RadBtn_ModeInsertionTemps3.Name = "RadBtn_ModeInsertionTemps3"
        Me.RadBtn_ModeInsertionTemps3.UseVisualStyleBackColor = True
        '
        'RadBtn_ModeInsertionTemps2
        '
        resources.ApplyResources(Me.RadBtn_ModeInsertionTemps2, "RadBtn_ModeInsertionTemps2")
        Me.RadBtn_ModeInsertionTemps2.Checked = True
        Me.RadBtn_ModeInsertionTemps2.Name = "RadBtn_ModeInsertionTemps2"
        Me.RadBtn_ModeInsertionTemps2.TabStop = True
        Me.RadBtn_ModeInsertionTemps2.UseVisualStyleBackColor = True
        '
        'RadBtn_ModeInsertionTemps1
        '
        resources.ApplyResources(Me.RadBtn_ModeInsertionTemps1, "RadBtn_ModeInsertionTemps1")
        Me.RadBtn_ModeInsertionTemps1.Name = "RadBtn_ModeInsertionTemps1"
        Me.RadBtn_ModeInsertionTemps1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtMailServer)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtSender)
        Me.GroupBox3.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'txtMailServer
        '
        resources.ApplyResources(Me.txtMailServer, "txtMailServer")
        Me.txtMailServer.Name = "txtMailServer"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtSender
        '
        resources.ApplyResources(Me.txtSender, "txtSender")
        Me.txtSender.Name = "txtSender"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadBtn_NoProjet2)
        Me.GroupBox2.Controls.Add(Me.RadBtn_NoProjet1)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'RadBtn_NoProjet2
        '
        resources.ApplyResources(Me.RadBtn_NoProjet2, "RadBtn_NoProjet2")
        Me.RadBtn_NoProjet2.Name = "RadBtn_NoProjet2"
        Me.RadBtn_NoProjet2.TabStop = True
        Me.RadBtn_NoProjet2.UseVisualStyleBackColor = True
        '
        'RadBtn_NoProjet1
        '
        resources.ApplyResources(Me.RadBtn_NoProjet1, "RadBtn_NoProjet1")
        Me.RadBtn_NoProjet1.Checked = True
        Me.RadBtn_NoProjet1.Name = "RadBtn_NoProjet1"
        Me.RadBtn_NoProjet1.TabStop = True
        Me.RadBtn_NoProjet1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.chkAvertChevauche)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'chkAvertChevauche
        '
        resources.ApplyResources(Me.chkAvertChevauche, "chkAvertChevauche")
        Me.chkAvertChevauche.Name = "chkAvertChevauche"
        Me.chkAvertChevauche.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Button1)
        Me.GroupBox8.Controls.Add(Me.radbtnTauxActivite)
        Me.GroupBox8.Controls.Add(Me.radbtnTauxEmpl)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'radbtnTauxActivite
        '
        resources.ApplyResources(Me.radbtnTauxActivite, "radbtnTauxActivite")
        Me.radbtnTauxActivite.Name = "radbtnTauxActivite"
        Me.radbtnTauxActivite.UseVisualStyleBackColor = True
        '
        'radbtnTauxEmpl
        '
        resources.ApplyResources(Me.radbtnTauxEmpl, "radbtnTauxEmpl")
        Me.radbtnTauxEmpl.Checked = True
        Me.radbtnTauxEmpl.Name = "radbtnTauxEmpl"
        Me.radbtnTauxEmpl.TabStop = True
        Me.radbtnTauxEmpl.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtLabelEtatFacture5)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.txtLabelEtatFacture4)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.txtLabelEtatFacture3)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.txtLabelEtatFacture2)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.txtLabelEtatFacture1)
        Me.GroupBox7.Controls.Add(Me.Label15)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'txtLabelEtatFacture5
        '
        resources.ApplyResources(Me.txtLabelEtatFacture5, "txtLabelEtatFacture5")
        Me.txtLabelEtatFacture5.Name = "txtLabelEtatFacture5"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'txtLabelEtatFacture4
        '
        resources.ApplyResources(Me.txtLabelEtatFacture4, "txtLabelEtatFacture4")
        Me.txtLabelEtatFacture4.Name = "txtLabelEtatFacture4"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'txtLabelEtatFacture3
        '
        resources.ApplyResources(Me.txtLabelEtatFacture3, "txtLabelEtatFacture3")
        Me.txtLabelEtatFacture3.Name = "txtLabelEtatFacture3"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'txtLabelEtatFacture2
        '
        resources.ApplyResources(Me.txtLabelEtatFacture2, "txtLabelEtatFacture2")
        Me.txtLabelEtatFacture2.Name = "txtLabelEtatFacture2"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'txtLabelEtatFacture1
        '
        resources.ApplyResources(Me.txtLabelEtatFacture1, "txtLabelEtatFacture1")
        Me.txtLabelEtatFacture1.Name = "txtLabelEtatFacture1"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtProchainNoFacture)
        Me.GroupBox6.Controls.Add(Me.Label14)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'txtProchainNoFacture
        '
        resources.ApplyResources(Me.txtProchainNoFacture, "txtProchainNoFacture")
        Me.txtProchainNoFacture.Name = "txtProchainNoFacture"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.txtTaxe2)
        Me.GroupBox4.Controls.Add(Me.txtTaxe1)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.GroupBoxCalculTaxe)
        Me.GroupBox4.Controls.Add(Me.txtLabelTaxe2)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.txtLabelTaxe1)
        Me.GroupBox4.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'txtTaxe2
        '
        resources.ApplyResources(Me.txtTaxe2, "txtTaxe2")
        Me.txtTaxe2.Name = "txtTaxe2"
        '
        'txtTaxe1
        '
        resources.ApplyResources(Me.txtTaxe1, "txtTaxe1")
        Me.txtTaxe1.Name = "txtTaxe1"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'GroupBoxCalculTaxe
        '
        Me.GroupBoxCalculTaxe.Controls.Add(Me.radbtnModeCalculTaxe2)
        Me.GroupBoxCalculTaxe.Controls.Add(Me.radbtnModeCalculTaxe1)
        resources.ApplyResources(Me.GroupBoxCalculTaxe, "GroupBoxCalculTaxe")
        Me.GroupBoxCalculTaxe.Name = "GroupBoxCalculTaxe"
        Me.GroupBoxCalculTaxe.TabStop = False
        '
        'radbtnModeCalculTaxe2
        '
        resources.ApplyResources(Me.radbtnModeCalculTaxe2, "radbtnModeCalculTaxe2")
        Me.radbtnModeCalculTaxe2.Name = "radbtnModeCalculTaxe2"
        Me.radbtnModeCalculTaxe2.TabStop = True
        Me.radbtnModeCalculTaxe2.UseVisualStyleBackColor = True
        '
        'radbtnModeCalculTaxe1
        '
        resources.ApplyResources(Me.radbtnModeCalculTaxe1, "radbtnModeCalculTaxe1")
        Me.radbtnModeCalculTaxe1.Name = "radbtnModeCalculTaxe1"
        Me.radbtnModeCalculTaxe1.TabStop = True
        Me.radbtnModeCalculTaxe1.UseVisualStyleBackColor = True
        '
        'txtLabelTaxe2
        '
        resources.ApplyResources(Me.txtLabelTaxe2, "txtLabelTaxe2")
        Me.txtLabelTaxe2.Name = "txtLabelTaxe2"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'txtLabelTaxe1
        '
        resources.ApplyResources(Me.txtLabelTaxe1, "txtLabelTaxe1")
        Me.txtLabelTaxe1.Name = "txtLabelTaxe1"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtCIEWebsite)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.txtCIEEmail)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.txtCIEFax)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.txtCIEPhone)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.txtCIEZipCode)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.txtCIECountry)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.txtCIEState)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.txtCIECity)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.txtCIEAddress)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.txtCIEName)
        Me.TabPage3.Controls.Add(Me.Label20)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtCIEWebsite
        '
        resources.ApplyResources(Me.txtCIEWebsite, "txtCIEWebsite")
        Me.txtCIEWebsite.Name = "txtCIEWebsite"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'txtCIEEmail
        '
        resources.ApplyResources(Me.txtCIEEmail, "txtCIEEmail")
        Me.txtCIEEmail.Name = "txtCIEEmail"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'txtCIEFax
        '
        resources.ApplyResources(Me.txtCIEFax, "txtCIEFax")
        Me.txtCIEFax.Name = "txtCIEFax"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'txtCIEPhone
        '
        resources.ApplyResources(Me.txtCIEPhone, "txtCIEPhone")
        Me.txtCIEPhone.Name = "txtCIEPhone"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'txtCIEZipCode
        '
        resources.ApplyResources(Me.txtCIEZipCode, "txtCIEZipCode")
        Me.txtCIEZipCode.Name = "txtCIEZipCode"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'txtCIECountry
        '
        resources.ApplyResources(Me.txtCIECountry, "txtCIECountry")
        Me.txtCIECountry.Name = "txtCIECountry"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'txtCIEState
        '
        resources.ApplyResources(Me.txtCIEState, "txtCIEState")
        Me.txtCIEState.Name = "txtCIEState"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'txtCIECity
        '
        resources.ApplyResources(Me.txtCIECity, "txtCIECity")
        Me.txtCIECity.Name = "txtCIECity"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'txtCIEAddress
        '
        resources.ApplyResources(Me.txtCIEAddress, "txtCIEAddress")
        Me.txtCIEAddress.Name = "txtCIEAddress"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'txtCIEName
        '
        resources.ApplyResources(Me.txtCIEName, "txtCIEName")
        Me.txtCIEName.Name = "txtCIEName"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtNbreDecimalePrixPieces)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.chkVersionExploreStudio)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtNbreDecimalePrixPieces
        '
        resources.ApplyResources(Me.txtNbreDecimalePrixPieces, "txtNbreDecimalePrixPieces")
        Me.txtNbreDecimalePrixPieces.Name = "txtNbreDecimalePrixPieces"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'chkVersionExploreStudio
        '
        resources.ApplyResources(Me.chkVersionExploreStudio, "chkVersionExploreStudio")
        Me.chkVersionExploreStudio.Name = "chkVersionExploreStudio"
        Me.chkVersionExploreStudio.UseVisualStyleBackColor = True
        '
        'Frm_Parametres
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnEnregistrer)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Parametres"
        Me.ShowInTaskbar = False
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBoxCalculTaxe.ResumeLayout(False)
        Me.GroupBoxCalculTaxe.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnEnregistrer As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMailServer As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSender As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadBtn_NoProjet2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtn_NoProjet1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkAvertChevauche As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLabelTaxe2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLabelTaxe1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCalculTaxe As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTaxe2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxe1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents radbtnModeCalculTaxe2 As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnModeCalculTaxe1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProchainNoFacture As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLabelEtatFacture1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtLabelEtatFacture5 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtLabelEtatFacture4 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtLabelEtatFacture3 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtLabelEtatFacture2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCIEName As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtCIEWebsite As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtCIEEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtCIEFax As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtCIEPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCIEZipCode As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtCIECountry As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtCIEState As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtCIECity As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCIEAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents chkVersionExploreStudio As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadBtn_ModeInsertionTemps2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtn_ModeInsertionTemps1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtn_ModeInsertionTemps3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents radbtnTauxActivite As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnTauxEmpl As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtNbreDecimalePrixPieces As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
End Class
