<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FacturationAjoutModif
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FacturationAjoutModif))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbClient = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbProjet = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButtonClient = New System.Windows.Forms.RadioButton
        Me.RadioButtonProjet = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbEtat = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtProchainNoFacture = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtReferenceInterne = New System.Windows.Forms.TextBox
        Me.btnSuivant = New System.Windows.Forms.Button
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbClient
        '
        resources.ApplyResources(Me.cmbClient, "cmbClient")
        Me.cmbClient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClient.FormattingEnabled = True
        Me.cmbClient.Name = "cmbClient"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbProjet
        '
        resources.ApplyResources(Me.cmbProjet, "cmbProjet")
        Me.cmbProjet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProjet.FormattingEnabled = True
        Me.cmbProjet.Name = "cmbProjet"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'DateTimePicker1
        '
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Name = "DateTimePicker1"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'DateTimePicker2
        '
        resources.ApplyResources(Me.DateTimePicker2, "DateTimePicker2")
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Name = "DateTimePicker2"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonClient)
        Me.GroupBox1.Controls.Add(Me.RadioButtonProjet)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RadioButtonClient
        '
        resources.ApplyResources(Me.RadioButtonClient, "RadioButtonClient")
        Me.RadioButtonClient.Checked = True
        Me.RadioButtonClient.TabStop = True
        Me.RadioButtonClient.UseVisualStyleBackColor = True
        Me.RadioButtonClient.Name = "RadioButtonClient"
        '
        'RadioButtonProjet
        '
        resources.ApplyResources(Me.RadioButtonProjet, "RadioButtonProjet")
        Me.RadioButtonProjet.UseVisualStyleBackColor = True
        Me.RadioButtonProjet.Name = "RadioButtonProjet"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cmbEtat
        '
        resources.ApplyResources(Me.cmbEtat, "cmbEtat")
        Me.cmbEtat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEtat.FormattingEnabled = True
        Me.cmbEtat.Name = "cmbEtat"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtProchainNoFacture
        '
        resources.ApplyResources(Me.txtProchainNoFacture, "txtProchainNoFacture")
        Me.txtProchainNoFacture.Name = "txtProchainNoFacture"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtReferenceInterne
        '
        resources.ApplyResources(Me.txtReferenceInterne, "txtReferenceInterne")
        Me.txtReferenceInterne.Name = "txtReferenceInterne"
        '
        'btnSuivant
        '
        resources.ApplyResources(Me.btnSuivant, "btnSuivant")
        Me.btnSuivant.UseVisualStyleBackColor = True
        Me.btnSuivant.Name = "btnSuivant"
        '
        'btnAnnuler
        '
        resources.ApplyResources(Me.btnAnnuler, "btnAnnuler")
        Me.btnAnnuler.UseVisualStyleBackColor = True
        Me.btnAnnuler.Name = "btnAnnuler"
        '
        'Frm_FacturationAjoutModif
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnuler
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbClient)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbProjet)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbEtat)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtProchainNoFacture)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtReferenceInterne)
        Me.Controls.Add(Me.btnSuivant)
        Me.Controls.Add(Me.btnAnnuler)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_FacturationAjoutModif"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbClient As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbProjet As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonClient As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonProjet As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbEtat As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtProchainNoFacture As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtReferenceInterne As System.Windows.Forms.TextBox
    Friend WithEvents btnSuivant As System.Windows.Forms.Button
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
End Class
