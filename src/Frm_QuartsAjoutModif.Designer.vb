<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_QuartsAjoutModif
    Inherits System.Windows.Forms.Form

    'Form écrase la méthode Dispose pour nettoyer la liste des composants.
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Frm_QuartsAjoutModif))
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label()
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label()
        Me.Txt_Feuille0 = New System.Windows.Forms.TextBox()
        Me.btnAnnuler = New System.Windows.Forms.Button()
        Me.btnEnregistrer = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2_7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2_6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2_5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2_4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2_3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2_2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2_1 = New System.Windows.Forms.RadioButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_Feuille4 = New System.Windows.Forms.TextBox()
        Me.Txt_Feuille3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblAff_Feuille0
        '
        resources.ApplyResources(Me.LblAff_Feuille0, "LblAff_Feuille0")
        Me.LblAff_Feuille0.Name = "LblAff_Feuille0"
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
        'DateTimePicker1
        '
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker1.Name = "DateTimePicker1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton2_7)
        Me.GroupBox2.Controls.Add(Me.RadioButton2_6)
        Me.GroupBox2.Controls.Add(Me.RadioButton2_5)
        Me.GroupBox2.Controls.Add(Me.RadioButton2_4)
        Me.GroupBox2.Controls.Add(Me.RadioButton2_3)
        Me.GroupBox2.Controls.Add(Me.RadioButton2_2)
        Me.GroupBox2.Controls.Add(Me.RadioButton2_1)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'RadioButton2_7
        '
        resources.ApplyResources(Me.RadioButton2_7, "RadioButton2_7")
        Me.RadioButton2_7.Name = "RadioButton2_7"
        Me.RadioButton2_7.UseVisualStyleBackColor = True
        '
        'RadioButton2_6
        '
        resources.ApplyResources(Me.RadioButton2_6, "RadioButton2_6")
        Me.RadioButton2_6.Name = "RadioButton2_6"
        Me.RadioButton2_6.UseVisualStyleBackColor = True
        '
        'RadioButton2_5
        '
        resources.ApplyResources(Me.RadioButton2_5, "RadioButton2_5")
        Me.RadioButton2_5.Name = "RadioButton2_5"
        Me.RadioButton2_5.UseVisualStyleBackColor = True
        '
        'RadioButton2_4
        '
        resources.ApplyResources(Me.RadioButton2_4, "RadioButton2_4")
        Me.RadioButton2_4.Checked = True
        Me.RadioButton2_4.Name = "RadioButton2_4"
        Me.RadioButton2_4.TabStop = True
        Me.RadioButton2_4.UseVisualStyleBackColor = True
        '
        'RadioButton2_3
        '
        resources.ApplyResources(Me.RadioButton2_3, "RadioButton2_3")
        Me.RadioButton2_3.Name = "RadioButton2_3"
        Me.RadioButton2_3.UseVisualStyleBackColor = True
        '
        'RadioButton2_2
        '
        resources.ApplyResources(Me.RadioButton2_2, "RadioButton2_2")
        Me.RadioButton2_2.Name = "RadioButton2_2"
        Me.RadioButton2_2.UseVisualStyleBackColor = True
        '
        'RadioButton2_1
        '
        resources.ApplyResources(Me.RadioButton2_1, "RadioButton2_1")
        Me.RadioButton2_1.Checked = True
        Me.RadioButton2_1.Name = "RadioButton2_1"
        Me.RadioButton2_1.TabStop = True
        Me.RadioButton2_1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille4)
        Me.GroupBox1.Controls.Add(Me.Txt_Feuille3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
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
        'Frm_QuartsAjoutModif
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnEnregistrer)
        Me.Controls.Add(Me.Txt_Feuille0)
        Me.Controls.Add(Me.LblAff_Feuille0)
        Me.Controls.Add(Me.LblAff_Feuille1)
        Me.Name = "Frm_QuartsAjoutModif"
        Me.ShowInTaskbar = False
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille0 As System.Windows.Forms.TextBox
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnEnregistrer As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2_1 As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RadioButton2_7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2_6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2_5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2_4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille4 As TextBox
    Friend WithEvents Txt_Feuille3 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
End Class
