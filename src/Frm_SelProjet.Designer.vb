<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SelProjet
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

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SelProjet))
        Me.DataGridViewTP = New System.Windows.Forms.DataGridView
        Me.DataGridViewPJ = New System.Windows.Forms.DataGridView
        Me.btnDescendreTP = New System.Windows.Forms.Button
        Me.btnMonterTP = New System.Windows.Forms.Button
        Me.btnDescendrePJ = New System.Windows.Forms.Button
        Me.btnMonterPJ = New System.Windows.Forms.Button
        Me.GroupBoxClavier = New System.Windows.Forms.GroupBox
        Me.txtTypeProjet = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNoProjet = New System.Windows.Forms.TextBox
        Me.btnEfface = New System.Windows.Forms.Button
        Me.btnLettreZ = New System.Windows.Forms.Button
        Me.btnLettreU = New System.Windows.Forms.Button
        Me.btnLettreT = New System.Windows.Forms.Button
        Me.btnLettreS = New System.Windows.Forms.Button
        Me.btnLettreR = New System.Windows.Forms.Button
        Me.btnLettreQ = New System.Windows.Forms.Button
        Me.btnLettreP = New System.Windows.Forms.Button
        Me.btnLettreO = New System.Windows.Forms.Button
        Me.btnLettreY = New System.Windows.Forms.Button
        Me.btnLettreX = New System.Windows.Forms.Button
        Me.btnLettreN = New System.Windows.Forms.Button
        Me.btnLettreM = New System.Windows.Forms.Button
        Me.btnLettreL = New System.Windows.Forms.Button
        Me.btnLettreK = New System.Windows.Forms.Button
        Me.btnLettreJ = New System.Windows.Forms.Button
        Me.btnLettreI = New System.Windows.Forms.Button
        Me.btnLettreH = New System.Windows.Forms.Button
        Me.btnLettreW = New System.Windows.Forms.Button
        Me.btnLettreV = New System.Windows.Forms.Button
        Me.btnLettreG = New System.Windows.Forms.Button
        Me.btnLettreF = New System.Windows.Forms.Button
        Me.btnLettreE = New System.Windows.Forms.Button
        Me.btnLettreD = New System.Windows.Forms.Button
        Me.btnLettreC = New System.Windows.Forms.Button
        Me.btnLettreB = New System.Windows.Forms.Button
        Me.btnLettreA = New System.Windows.Forms.Button
        Me.btnChiffre9 = New System.Windows.Forms.Button
        Me.btnChiffre8 = New System.Windows.Forms.Button
        Me.btnChiffre7 = New System.Windows.Forms.Button
        Me.btnChiffre6 = New System.Windows.Forms.Button
        Me.btnChiffre5 = New System.Windows.Forms.Button
        Me.btnChiffre4 = New System.Windows.Forms.Button
        Me.btnChiffre3 = New System.Windows.Forms.Button
        Me.btnChiffre2 = New System.Windows.Forms.Button
        Me.btnChiffre1 = New System.Windows.Forms.Button
        Me.btnChiffre0 = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDescrSelectionne = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtClientSelectionne = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtProjetSelectionne = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.DataGridViewTP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewPJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxClavier.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTP
        '
        Me.DataGridViewTP.AllowUserToAddRows = False
        Me.DataGridViewTP.AllowUserToDeleteRows = False
        Me.DataGridViewTP.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridViewTP, "DataGridViewTP")
        Me.DataGridViewTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewTP.Name = "DataGridViewTP"
        Me.DataGridViewTP.ReadOnly = True
        Me.DataGridViewTP.RowHeadersVisible = False
        Me.DataGridViewTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewPJ
        '
        Me.DataGridViewPJ.AllowUserToAddRows = False
        Me.DataGridViewPJ.AllowUserToDeleteRows = False
        Me.DataGridViewPJ.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridViewPJ, "DataGridViewPJ")
        Me.DataGridViewPJ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPJ.Name = "DataGridViewPJ"
        Me.DataGridViewPJ.ReadOnly = True
        Me.DataGridViewPJ.RowHeadersVisible = False
        Me.DataGridViewPJ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'btnDescendreTP
        '
        resources.ApplyResources(Me.btnDescendreTP, "btnDescendreTP")
        Me.btnDescendreTP.Name = "btnDescendreTP"
        Me.btnDescendreTP.UseVisualStyleBackColor = True
        '
        'btnMonterTP
        '
        resources.ApplyResources(Me.btnMonterTP, "btnMonterTP")
        Me.btnMonterTP.Name = "btnMonterTP"
        Me.btnMonterTP.UseVisualStyleBackColor = True
        '
        'btnDescendrePJ
        '
        resources.ApplyResources(Me.btnDescendrePJ, "btnDescendrePJ")
        Me.btnDescendrePJ.Name = "btnDescendrePJ"
        Me.btnDescendrePJ.UseVisualStyleBackColor = True
        '
        'btnMonterPJ
        '
        resources.ApplyResources(Me.btnMonterPJ, "btnMonterPJ")
        Me.btnMonterPJ.Name = "btnMonterPJ"
        Me.btnMonterPJ.UseVisualStyleBackColor = True
        '
        'GroupBoxClavier
        '
        Me.GroupBoxClavier.Controls.Add(Me.txtTypeProjet)
        Me.GroupBoxClavier.Controls.Add(Me.Label1)
        Me.GroupBoxClavier.Controls.Add(Me.txtNoProjet)
        Me.GroupBoxClavier.Controls.Add(Me.btnEfface)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreZ)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreU)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreT)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreS)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreR)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreQ)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreP)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreO)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreY)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreX)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreN)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreM)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreL)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreK)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreJ)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreI)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreH)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreW)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreV)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreG)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreF)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreE)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreD)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreC)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreB)
        Me.GroupBoxClavier.Controls.Add(Me.btnLettreA)
        Me.GroupBoxClavier.Controls.Add(Me.btnChiffre9)
        Me.GroupBoxClavier.Controls.Add(Me.btnChiffre8)
        Me.GroupBoxClavier.Controls.Add(Me.btnChiffre7)
        Me.GroupBoxClavier.Controls.Add(Me.btnChiffre6)
        Me.GroupBoxClavier.Controls.Add(Me.btnChiffre5)
        Me.GroupBoxClavier.Controls.Add(Me.btnChiffre4)
        Me.GroupBoxClavier.Controls.Add(Me.btnChiffre3)
        Me.GroupBoxClavier.Controls.Add(Me.btnChiffre2)
        Me.GroupBoxClavier.Controls.Add(Me.btnChiffre1)
        Me.GroupBoxClavier.Controls.Add(Me.btnChiffre0)
        resources.ApplyResources(Me.GroupBoxClavier, "GroupBoxClavier")
        Me.GroupBoxClavier.Name = "GroupBoxClavier"
        Me.GroupBoxClavier.TabStop = False
        '
        'txtTypeProjet
        '
        resources.ApplyResources(Me.txtTypeProjet, "txtTypeProjet")
        Me.txtTypeProjet.Name = "txtTypeProjet"
        Me.txtTypeProjet.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtNoProjet
        '
        resources.ApplyResources(Me.txtNoProjet, "txtNoProjet")
        Me.txtNoProjet.Name = "txtNoProjet"
        Me.txtNoProjet.TabStop = False
        '
        'btnEfface
        '
        resources.ApplyResources(Me.btnEfface, "btnEfface")
        Me.btnEfface.Name = "btnEfface"
        Me.btnEfface.TabStop = False
        Me.btnEfface.UseVisualStyleBackColor = True
        '
        'btnLettreZ
        '
        resources.ApplyResources(Me.btnLettreZ, "btnLettreZ")
        Me.btnLettreZ.Name = "btnLettreZ"
        Me.btnLettreZ.TabStop = False
        Me.btnLettreZ.UseVisualStyleBackColor = True
        '
        'btnLettreU
        '
        resources.ApplyResources(Me.btnLettreU, "btnLettreU")
        Me.btnLettreU.Name = "btnLettreU"
        Me.btnLettreU.TabStop = False
        Me.btnLettreU.UseVisualStyleBackColor = True
        '
        'btnLettreT
        '
        resources.ApplyResources(Me.btnLettreT, "btnLettreT")
        Me.btnLettreT.Name = "btnLettreT"
        Me.btnLettreT.TabStop = False
        Me.btnLettreT.UseVisualStyleBackColor = True
        '
        'btnLettreS
        '
        resources.ApplyResources(Me.btnLettreS, "btnLettreS")
        Me.btnLettreS.Name = "btnLettreS"
        Me.btnLettreS.TabStop = False
        Me.btnLettreS.UseVisualStyleBackColor = True
        '
        'btnLettreR
        '
        resources.ApplyResources(Me.btnLettreR, "btnLettreR")
        Me.btnLettreR.Name = "btnLettreR"
        Me.btnLettreR.TabStop = False
        Me.btnLettreR.UseVisualStyleBackColor = True
        '
        'btnLettreQ
        '
        resources.ApplyResources(Me.btnLettreQ, "btnLettreQ")
        Me.btnLettreQ.Name = "btnLettreQ"
        Me.btnLettreQ.TabStop = False
        Me.btnLettreQ.UseVisualStyleBackColor = True
        '
        'btnLettreP
        '
        resources.ApplyResources(Me.btnLettreP, "btnLettreP")
        Me.btnLettreP.Name = "btnLettreP"
        Me.btnLettreP.TabStop = False
        Me.btnLettreP.UseVisualStyleBackColor = True
        '
        'btnLettreO
        '
        resources.ApplyResources(Me.btnLettreO, "btnLettreO")
        Me.btnLettreO.Name = "btnLettreO"
        Me.btnLettreO.TabStop = False
        Me.btnLettreO.UseVisualStyleBackColor = True
        '
        'btnLettreY
        '
        resources.ApplyResources(Me.btnLettreY, "btnLettreY")
        Me.btnLettreY.Name = "btnLettreY"
        Me.btnLettreY.TabStop = False
        Me.btnLettreY.UseVisualStyleBackColor = True
        '
        'btnLettreX
        '
        resources.ApplyResources(Me.btnLettreX, "btnLettreX")
        Me.btnLettreX.Name = "btnLettreX"
        Me.btnLettreX.TabStop = False
        Me.btnLettreX.UseVisualStyleBackColor = True
        '
        'btnLettreN
        '
        resources.ApplyResources(Me.btnLettreN, "btnLettreN")
        Me.btnLettreN.Name = "btnLettreN"
        Me.btnLettreN.TabStop = False
        Me.btnLettreN.UseVisualStyleBackColor = True
        '
        'btnLettreM
        '
        resources.ApplyResources(Me.btnLettreM, "btnLettreM")
        Me.btnLettreM.Name = "btnLettreM"
        Me.btnLettreM.TabStop = False
        Me.btnLettreM.UseVisualStyleBackColor = True
        '
        'btnLettreL
        '
        resources.ApplyResources(Me.btnLettreL, "btnLettreL")
        Me.btnLettreL.Name = "btnLettreL"
        Me.btnLettreL.TabStop = False
        Me.btnLettreL.UseVisualStyleBackColor = True
        '
        'btnLettreK
        '
        resources.ApplyResources(Me.btnLettreK, "btnLettreK")
        Me.btnLettreK.Name = "btnLettreK"
        Me.btnLettreK.TabStop = False
        Me.btnLettreK.UseVisualStyleBackColor = True
        '
        'btnLettreJ
        '
        resources.ApplyResources(Me.btnLettreJ, "btnLettreJ")
        Me.btnLettreJ.Name = "btnLettreJ"
        Me.btnLettreJ.TabStop = False
        Me.btnLettreJ.UseVisualStyleBackColor = True
        '
        'btnLettreI
        '
        resources.ApplyResources(Me.btnLettreI, "btnLettreI")
        Me.btnLettreI.Name = "btnLettreI"
        Me.btnLettreI.TabStop = False
        Me.btnLettreI.UseVisualStyleBackColor = True
        '
        'btnLettreH
        '
        resources.ApplyResources(Me.btnLettreH, "btnLettreH")
        Me.btnLettreH.Name = "btnLettreH"
        Me.btnLettreH.TabStop = False
        Me.btnLettreH.UseVisualStyleBackColor = True
        '
        'btnLettreW
        '
        resources.ApplyResources(Me.btnLettreW, "btnLettreW")
        Me.btnLettreW.Name = "btnLettreW"
        Me.btnLettreW.TabStop = False
        Me.btnLettreW.UseVisualStyleBackColor = True
        '
        'btnLettreV
        '
        resources.ApplyResources(Me.btnLettreV, "btnLettreV")
        Me.btnLettreV.Name = "btnLettreV"
        Me.btnLettreV.TabStop = False
        Me.btnLettreV.UseVisualStyleBackColor = True
        '
        'btnLettreG
        '
        resources.ApplyResources(Me.btnLettreG, "btnLettreG")
        Me.btnLettreG.Name = "btnLettreG"
        Me.btnLettreG.TabStop = False
        Me.btnLettreG.UseVisualStyleBackColor = True
        '
        'btnLettreF
        '
        resources.ApplyResources(Me.btnLettreF, "btnLettreF")
        Me.btnLettreF.Name = "btnLettreF"
        Me.btnLettreF.TabStop = False
        Me.btnLettreF.UseVisualStyleBackColor = True
        '
        'btnLettreE
        '
        resources.ApplyResources(Me.btnLettreE, "btnLettreE")
        Me.btnLettreE.Name = "btnLettreE"
        Me.btnLettreE.TabStop = False
        Me.btnLettreE.UseVisualStyleBackColor = True
        '
        'btnLettreD
        '
        resources.ApplyResources(Me.btnLettreD, "btnLettreD")
        Me.btnLettreD.Name = "btnLettreD"
        Me.btnLettreD.TabStop = False
        Me.btnLettreD.UseVisualStyleBackColor = True
        '
        'btnLettreC
        '
        resources.ApplyResources(Me.btnLettreC, "btnLettreC")
        Me.btnLettreC.Name = "btnLettreC"
        Me.btnLettreC.TabStop = False
        Me.btnLettreC.UseVisualStyleBackColor = True
        '
        'btnLettreB
        '
        resources.ApplyResources(Me.btnLettreB, "btnLettreB")
        Me.btnLettreB.Name = "btnLettreB"
        Me.btnLettreB.TabStop = False
        Me.btnLettreB.UseVisualStyleBackColor = True
        '
        'btnLettreA
        '
        resources.ApplyResources(Me.btnLettreA, "btnLettreA")
        Me.btnLettreA.Name = "btnLettreA"
        Me.btnLettreA.TabStop = False
        Me.btnLettreA.UseVisualStyleBackColor = True
        '
        'btnChiffre9
        '
        resources.ApplyResources(Me.btnChiffre9, "btnChiffre9")
        Me.btnChiffre9.Name = "btnChiffre9"
        Me.btnChiffre9.TabStop = False
        Me.btnChiffre9.UseVisualStyleBackColor = True
        '
        'btnChiffre8
        '
        resources.ApplyResources(Me.btnChiffre8, "btnChiffre8")
        Me.btnChiffre8.Name = "btnChiffre8"
        Me.btnChiffre8.TabStop = False
        Me.btnChiffre8.UseVisualStyleBackColor = True
        '
        'btnChiffre7
        '
        resources.ApplyResources(Me.btnChiffre7, "btnChiffre7")
        Me.btnChiffre7.Name = "btnChiffre7"
        Me.btnChiffre7.TabStop = False
        Me.btnChiffre7.UseVisualStyleBackColor = True
        '
        'btnChiffre6
        '
        resources.ApplyResources(Me.btnChiffre6, "btnChiffre6")
        Me.btnChiffre6.Name = "btnChiffre6"
        Me.btnChiffre6.TabStop = False
        Me.btnChiffre6.UseVisualStyleBackColor = True
        '
        'btnChiffre5
        '
        resources.ApplyResources(Me.btnChiffre5, "btnChiffre5")
        Me.btnChiffre5.Name = "btnChiffre5"
        Me.btnChiffre5.TabStop = False
        Me.btnChiffre5.UseVisualStyleBackColor = True
        '
        'btnChiffre4
        '
        resources.ApplyResources(Me.btnChiffre4, "btnChiffre4")
        Me.btnChiffre4.Name = "btnChiffre4"
        Me.btnChiffre4.TabStop = False
        Me.btnChiffre4.UseVisualStyleBackColor = True
        '
        'btnChiffre3
        '
        resources.ApplyResources(Me.btnChiffre3, "btnChiffre3")
        Me.btnChiffre3.Name = "btnChiffre3"
        Me.btnChiffre3.TabStop = False
        Me.btnChiffre3.UseVisualStyleBackColor = True
        '
        'btnChiffre2
        '
        resources.ApplyResources(Me.btnChiffre2, "btnChiffre2")
        Me.btnChiffre2.Name = "btnChiffre2"
        Me.btnChiffre2.TabStop = False
        Me.btnChiffre2.UseVisualStyleBackColor = True
        '
        'btnChiffre1
        '
        resources.ApplyResources(Me.btnChiffre1, "btnChiffre1")
        Me.btnChiffre1.Name = "btnChiffre1"
        Me.btnChiffre1.TabStop = False
        Me.btnChiffre1.UseVisualStyleBackColor = True
        '
        'btnChiffre0
        '
        resources.ApplyResources(Me.btnChiffre0, "btnChiffre0")
        Me.btnChiffre0.Name = "btnChiffre0"
        Me.btnChiffre0.TabStop = False
        Me.btnChiffre0.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAnnuler
        '
        Me.btnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnAnnuler, "btnAnnuler")
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDescrSelectionne)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtClientSelectionne)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtProjetSelectionne)
        Me.GroupBox2.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'txtDescrSelectionne
        '
        resources.ApplyResources(Me.txtDescrSelectionne, "txtDescrSelectionne")
        Me.txtDescrSelectionne.Name = "txtDescrSelectionne"
        Me.txtDescrSelectionne.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtClientSelectionne
        '
        resources.ApplyResources(Me.txtClientSelectionne, "txtClientSelectionne")
        Me.txtClientSelectionne.Name = "txtClientSelectionne"
        Me.txtClientSelectionne.ReadOnly = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtProjetSelectionne
        '
        resources.ApplyResources(Me.txtProjetSelectionne, "txtProjetSelectionne")
        Me.txtProjetSelectionne.Name = "txtProjetSelectionne"
        Me.txtProjetSelectionne.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Frm_SelProjet
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnuler
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBoxClavier)
        Me.Controls.Add(Me.btnDescendrePJ)
        Me.Controls.Add(Me.btnMonterPJ)
        Me.Controls.Add(Me.btnDescendreTP)
        Me.Controls.Add(Me.btnMonterTP)
        Me.Controls.Add(Me.DataGridViewPJ)
        Me.Controls.Add(Me.DataGridViewTP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Frm_SelProjet"
        Me.ShowInTaskbar = False
        CType(Me.DataGridViewTP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewPJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxClavier.ResumeLayout(False)
        Me.GroupBoxClavier.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViewTP As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewPJ As System.Windows.Forms.DataGridView
    Friend WithEvents btnDescendreTP As System.Windows.Forms.Button
    Friend WithEvents btnMonterTP As System.Windows.Forms.Button
    Friend WithEvents btnDescendrePJ As System.Windows.Forms.Button
    Friend WithEvents btnMonterPJ As System.Windows.Forms.Button
    Friend WithEvents GroupBoxClavier As System.Windows.Forms.GroupBox
    Friend WithEvents btnEfface As System.Windows.Forms.Button
    Friend WithEvents btnLettreZ As System.Windows.Forms.Button
    Friend WithEvents btnLettreU As System.Windows.Forms.Button
    Friend WithEvents btnLettreT As System.Windows.Forms.Button
    Friend WithEvents btnLettreS As System.Windows.Forms.Button
    Friend WithEvents btnLettreR As System.Windows.Forms.Button
    Friend WithEvents btnLettreQ As System.Windows.Forms.Button
    Friend WithEvents btnLettreP As System.Windows.Forms.Button
    Friend WithEvents btnLettreO As System.Windows.Forms.Button
    Friend WithEvents btnLettreY As System.Windows.Forms.Button
    Friend WithEvents btnLettreX As System.Windows.Forms.Button
    Friend WithEvents btnLettreN As System.Windows.Forms.Button
    Friend WithEvents btnLettreM As System.Windows.Forms.Button
    Friend WithEvents btnLettreL As System.Windows.Forms.Button
    Friend WithEvents btnLettreK As System.Windows.Forms.Button
    Friend WithEvents btnLettreJ As System.Windows.Forms.Button
    Friend WithEvents btnLettreI As System.Windows.Forms.Button
    Friend WithEvents btnLettreH As System.Windows.Forms.Button
    Friend WithEvents btnLettreW As System.Windows.Forms.Button
    Friend WithEvents btnLettreV As System.Windows.Forms.Button
    Friend WithEvents btnLettreG As System.Windows.Forms.Button
    Friend WithEvents btnLettreF As System.Windows.Forms.Button
    Friend WithEvents btnLettreE As System.Windows.Forms.Button
    Friend WithEvents btnLettreD As System.Windows.Forms.Button
    Friend WithEvents btnLettreC As System.Windows.Forms.Button
    Friend WithEvents btnLettreB As System.Windows.Forms.Button
    Friend WithEvents btnLettreA As System.Windows.Forms.Button
    Friend WithEvents btnChiffre9 As System.Windows.Forms.Button
    Friend WithEvents btnChiffre8 As System.Windows.Forms.Button
    Friend WithEvents btnChiffre7 As System.Windows.Forms.Button
    Friend WithEvents btnChiffre6 As System.Windows.Forms.Button
    Friend WithEvents btnChiffre5 As System.Windows.Forms.Button
    Friend WithEvents btnChiffre4 As System.Windows.Forms.Button
    Friend WithEvents btnChiffre3 As System.Windows.Forms.Button
    Friend WithEvents btnChiffre2 As System.Windows.Forms.Button
    Friend WithEvents btnChiffre1 As System.Windows.Forms.Button
    Friend WithEvents btnChiffre0 As System.Windows.Forms.Button
    Friend WithEvents txtNoProjet As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescrSelectionne As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtClientSelectionne As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProjetSelectionne As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTypeProjet As System.Windows.Forms.TextBox
End Class
