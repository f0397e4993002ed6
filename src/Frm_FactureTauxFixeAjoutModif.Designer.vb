<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FactureTauxFixeAjoutModif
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FactureTauxFixeAjoutModif))
        Me.LblAff_Feuille5 = New System.Windows.Forms.Label
        Me.Txt_Feuille5 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille4 = New System.Windows.Forms.Label
        Me.Txt_Feuille4 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille3 = New System.Windows.Forms.Label
        Me.Txt_Feuille3 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille2 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.DateTimePicker0 = New System.Windows.Forms.DateTimePicker
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.btnEnregistrer = New System.Windows.Forms.Button
        Me.Txt_Feuille1 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Txt_SoumisDEP = New System.Windows.Forms.TextBox
        Me.Txt_SoumisPIECES = New System.Windows.Forms.TextBox
        Me.Txt_SoumisMDO = New System.Windows.Forms.TextBox
        Me.Txt_FactureDEP = New System.Windows.Forms.TextBox
        Me.Txt_FacturePIECES = New System.Windows.Forms.TextBox
        Me.Txt_FactureMDO = New System.Windows.Forms.TextBox
        Me.Txt_Feuille8 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Txt_Feuille7 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Txt_Feuille6 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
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
        'LblAff_Feuille2
        '
        resources.ApplyResources(Me.LblAff_Feuille2, "LblAff_Feuille2")
        Me.LblAff_Feuille2.Name = "LblAff_Feuille2"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.Name = "ComboBox2"
        '
        'DateTimePicker0
        '
        resources.ApplyResources(Me.DateTimePicker0, "DateTimePicker0")
        Me.DateTimePicker0.Name = "DateTimePicker0"
        '
        'LblAff_Feuille0
        '
        resources.ApplyResources(Me.LblAff_Feuille0, "LblAff_Feuille0")
        Me.LblAff_Feuille0.Name = "LblAff_Feuille0"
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
        'Txt_Feuille1
        '
        resources.ApplyResources(Me.Txt_Feuille1, "Txt_Feuille1")
        Me.Txt_Feuille1.Name = "Txt_Feuille1"
        '
        'LblAff_Feuille1
        '
        resources.ApplyResources(Me.LblAff_Feuille1, "LblAff_Feuille1")
        Me.LblAff_Feuille1.Name = "LblAff_Feuille1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Txt_SoumisDEP)
        Me.GroupBox1.Controls.Add(Me.Txt_SoumisPIECES)
        Me.GroupBox1.Controls.Add(Me.Txt_SoumisMDO)
        Me.GroupBox1.Controls.Add(Me.Txt_FactureDEP)
        Me.GroupBox1.Controls.Add(Me.Txt_FacturePIECES)
        Me.GroupBox1.Controls.Add(Me.Txt_FactureMDO)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille8)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille7)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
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
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Txt_SoumisDEP
        '
        Me.Txt_SoumisDEP.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.Txt_SoumisDEP, "Txt_SoumisDEP")
        Me.Txt_SoumisDEP.Name = "Txt_SoumisDEP"
        Me.Txt_SoumisDEP.TabStop = False
        '
        'Txt_SoumisPIECES
        '
        Me.Txt_SoumisPIECES.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.Txt_SoumisPIECES, "Txt_SoumisPIECES")
        Me.Txt_SoumisPIECES.Name = "Txt_SoumisPIECES"
        Me.Txt_SoumisPIECES.TabStop = False
        '
        'Txt_SoumisMDO
        '
        Me.Txt_SoumisMDO.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.Txt_SoumisMDO, "Txt_SoumisMDO")
        Me.Txt_SoumisMDO.Name = "Txt_SoumisMDO"
        Me.Txt_SoumisMDO.TabStop = False
        '
        'Txt_FactureDEP
        '
        Me.Txt_FactureDEP.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.Txt_FactureDEP, "Txt_FactureDEP")
        Me.Txt_FactureDEP.Name = "Txt_FactureDEP"
        Me.Txt_FactureDEP.TabStop = False
        '
        'Txt_FacturePIECES
        '
        Me.Txt_FacturePIECES.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.Txt_FacturePIECES, "Txt_FacturePIECES")
        Me.Txt_FacturePIECES.Name = "Txt_FacturePIECES"
        Me.Txt_FacturePIECES.TabStop = False
        '
        'Txt_FactureMDO
        '
        Me.Txt_FactureMDO.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.Txt_FactureMDO, "Txt_FactureMDO")
        Me.Txt_FactureMDO.Name = "Txt_FactureMDO"
        Me.Txt_FactureMDO.TabStop = False
        '
        'Txt_Feuille8
        '
        resources.ApplyResources(Me.Txt_Feuille8, "Txt_Feuille8")
        Me.Txt_Feuille8.Name = "Txt_Feuille8"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Txt_Feuille7
        '
        resources.ApplyResources(Me.Txt_Feuille7, "Txt_Feuille7")
        Me.Txt_Feuille7.Name = "Txt_Feuille7"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Txt_Feuille6
        '
        resources.ApplyResources(Me.Txt_Feuille6, "Txt_Feuille6")
        Me.Txt_Feuille6.Name = "Txt_Feuille6"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Frm_FactureTauxFixeAjoutModif
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LblAff_Feuille5)
        Me.Controls.Add(Me.Txt_Feuille5)
        Me.Controls.Add(Me.LblAff_Feuille4)
        Me.Controls.Add(Me.Txt_Feuille4)
        Me.Controls.Add(Me.LblAff_Feuille3)
        Me.Controls.Add(Me.Txt_Feuille3)
        Me.Controls.Add(Me.LblAff_Feuille2)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.DateTimePicker0)
        Me.Controls.Add(Me.LblAff_Feuille0)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnEnregistrer)
        Me.Controls.Add(Me.Txt_Feuille1)
        Me.Controls.Add(Me.LblAff_Feuille1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_FactureTauxFixeAjoutModif"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblAff_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille5 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille4 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille3 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnEnregistrer As System.Windows.Forms.Button
    Friend WithEvents Txt_Feuille1 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_SoumisDEP As System.Windows.Forms.TextBox
    Friend WithEvents Txt_SoumisPIECES As System.Windows.Forms.TextBox
    Friend WithEvents Txt_SoumisMDO As System.Windows.Forms.TextBox
    Friend WithEvents Txt_FactureDEP As System.Windows.Forms.TextBox
    Friend WithEvents Txt_FacturePIECES As System.Windows.Forms.TextBox
    Friend WithEvents Txt_FactureMDO As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille8 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille7 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille6 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
