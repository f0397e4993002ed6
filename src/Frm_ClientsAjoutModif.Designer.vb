<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ClientsAjoutModif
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ClientsAjoutModif))
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label
        Me.LblAff_Feuille2 = New System.Windows.Forms.Label
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label
        Me.Txt_Feuille0 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille1 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille2 = New System.Windows.Forms.TextBox
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.btnEnregistrer = New System.Windows.Forms.Button
        Me.ChkBox14 = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Txt_Feuille5 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille4 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille3 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille3 = New System.Windows.Forms.Label
        Me.LblAff_Feuille5 = New System.Windows.Forms.Label
        Me.LblAff_Feuille4 = New System.Windows.Forms.Label
        Me.Txt_Feuille6 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille6 = New System.Windows.Forms.Label
        Me.ChkBox15 = New System.Windows.Forms.CheckBox
        Me.Txt_Feuille7 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille7 = New System.Windows.Forms.Label
        Me.Txt_Feuille10 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille11 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille8 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Txt_Feuille9 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille9 = New System.Windows.Forms.Label
        Me.Txt_Feuille12 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille12 = New System.Windows.Forms.Label
        Me.Txt_Feuille13 = New System.Windows.Forms.TextBox
        Me.LblAff_Feuille13 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.RadioButton19_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton19_1 = New System.Windows.Forms.RadioButton
        Me.RadioButton18_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton18_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Txt_Feuille21 = New System.Windows.Forms.TextBox
        Me.RadioButton17_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton17_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Txt_Feuille20 = New System.Windows.Forms.TextBox
        Me.RadioButton16_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton16_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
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
        Me.Txt_Feuille0.BackColor = System.Drawing.Color.White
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
        Me.btnAnnuler.BackColor = System.Drawing.SystemColors.Control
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
        'ChkBox14
        '
        resources.ApplyResources(Me.ChkBox14, "ChkBox14")
        Me.ChkBox14.Name = "ChkBox14"
        Me.ChkBox14.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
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
        'LblAff_Feuille3
        '
        resources.ApplyResources(Me.LblAff_Feuille3, "LblAff_Feuille3")
        Me.LblAff_Feuille3.Name = "LblAff_Feuille3"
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
        'Txt_Feuille6
        '
        resources.ApplyResources(Me.Txt_Feuille6, "Txt_Feuille6")
        Me.Txt_Feuille6.Name = "Txt_Feuille6"
        '
        'LblAff_Feuille6
        '
        resources.ApplyResources(Me.LblAff_Feuille6, "LblAff_Feuille6")
        Me.LblAff_Feuille6.Name = "LblAff_Feuille6"
        '
        'ChkBox15
        '
        resources.ApplyResources(Me.ChkBox15, "ChkBox15")
        Me.ChkBox15.Name = "ChkBox15"
        Me.ChkBox15.UseVisualStyleBackColor = True
        '
        'Txt_Feuille7
        '
        resources.ApplyResources(Me.Txt_Feuille7, "Txt_Feuille7")
        Me.Txt_Feuille7.Name = "Txt_Feuille7"
        '
        'LblAff_Feuille7
        '
        resources.ApplyResources(Me.LblAff_Feuille7, "LblAff_Feuille7")
        Me.LblAff_Feuille7.Name = "LblAff_Feuille7"
        '
        'Txt_Feuille10
        '
        resources.ApplyResources(Me.Txt_Feuille10, "Txt_Feuille10")
        Me.Txt_Feuille10.Name = "Txt_Feuille10"
        '
        'Txt_Feuille11
        '
        resources.ApplyResources(Me.Txt_Feuille11, "Txt_Feuille11")
        Me.Txt_Feuille11.Name = "Txt_Feuille11"
        '
        'Txt_Feuille8
        '
        resources.ApplyResources(Me.Txt_Feuille8, "Txt_Feuille8")
        Me.Txt_Feuille8.Name = "Txt_Feuille8"
        '
        'LblAff_Feuille8
        '
        resources.ApplyResources(Me.LblAff_Feuille8, "LblAff_Feuille8")
        Me.LblAff_Feuille8.Name = "LblAff_Feuille8"
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Txt_Feuille9
        '
        resources.ApplyResources(Me.Txt_Feuille9, "Txt_Feuille9")
        Me.Txt_Feuille9.Name = "Txt_Feuille9"
        '
        'LblAff_Feuille9
        '
        resources.ApplyResources(Me.LblAff_Feuille9, "LblAff_Feuille9")
        Me.LblAff_Feuille9.Name = "LblAff_Feuille9"
        '
        'Txt_Feuille12
        '
        resources.ApplyResources(Me.Txt_Feuille12, "Txt_Feuille12")
        Me.Txt_Feuille12.Name = "Txt_Feuille12"
        '
        'LblAff_Feuille12
        '
        resources.ApplyResources(Me.LblAff_Feuille12, "LblAff_Feuille12")
        Me.LblAff_Feuille12.Name = "LblAff_Feuille12"
        '
        'Txt_Feuille13
        '
        resources.ApplyResources(Me.Txt_Feuille13, "Txt_Feuille13")
        Me.Txt_Feuille13.Name = "Txt_Feuille13"
        '
        'LblAff_Feuille13
        '
        resources.ApplyResources(Me.LblAff_Feuille13, "LblAff_Feuille13")
        Me.LblAff_Feuille13.Name = "LblAff_Feuille13"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox18)
        Me.GroupBox1.Controls.Add(Me.GroupBox17)
        Me.GroupBox1.Controls.Add(Me.GroupBox16)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.GroupBox19)
        Me.GroupBox18.Controls.Add(Me.RadioButton18_2)
        Me.GroupBox18.Controls.Add(Me.RadioButton18_1)
        resources.ApplyResources(Me.GroupBox18, "GroupBox18")
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.TabStop = False
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.RadioButton19_2)
        Me.GroupBox19.Controls.Add(Me.RadioButton19_1)
        resources.ApplyResources(Me.GroupBox19, "GroupBox19")
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.TabStop = False
        '
        'RadioButton19_2
        '
        resources.ApplyResources(Me.RadioButton19_2, "RadioButton19_2")
        Me.RadioButton19_2.Name = "RadioButton19_2"
        Me.RadioButton19_2.UseVisualStyleBackColor = True
        '
        'RadioButton19_1
        '
        resources.ApplyResources(Me.RadioButton19_1, "RadioButton19_1")
        Me.RadioButton19_1.Checked = True
        Me.RadioButton19_1.Name = "RadioButton19_1"
        Me.RadioButton19_1.TabStop = True
        Me.RadioButton19_1.UseVisualStyleBackColor = True
        '
        'RadioButton18_2
        '
        resources.ApplyResources(Me.RadioButton18_2, "RadioButton18_2")
        Me.RadioButton18_2.Name = "RadioButton18_2"
        Me.RadioButton18_2.UseVisualStyleBackColor = True
        '
        'RadioButton18_1
        '
        resources.ApplyResources(Me.RadioButton18_1, "RadioButton18_1")
        Me.RadioButton18_1.Checked = True
        Me.RadioButton18_1.Name = "RadioButton18_1"
        Me.RadioButton18_1.TabStop = True
        Me.RadioButton18_1.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Txt_Feuille21)
        Me.GroupBox17.Controls.Add(Me.RadioButton17_2)
        Me.GroupBox17.Controls.Add(Me.RadioButton17_1)
        resources.ApplyResources(Me.GroupBox17, "GroupBox17")
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.TabStop = False
        '
        'Txt_Feuille21
        '
        resources.ApplyResources(Me.Txt_Feuille21, "Txt_Feuille21")
        Me.Txt_Feuille21.Name = "Txt_Feuille21"
        '
        'RadioButton17_2
        '
        resources.ApplyResources(Me.RadioButton17_2, "RadioButton17_2")
        Me.RadioButton17_2.Name = "RadioButton17_2"
        Me.RadioButton17_2.UseVisualStyleBackColor = True
        '
        'RadioButton17_1
        '
        resources.ApplyResources(Me.RadioButton17_1, "RadioButton17_1")
        Me.RadioButton17_1.Checked = True
        Me.RadioButton17_1.Name = "RadioButton17_1"
        Me.RadioButton17_1.TabStop = True
        Me.RadioButton17_1.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Txt_Feuille20)
        Me.GroupBox16.Controls.Add(Me.RadioButton16_2)
        Me.GroupBox16.Controls.Add(Me.RadioButton16_1)
        resources.ApplyResources(Me.GroupBox16, "GroupBox16")
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.TabStop = False
        '
        'Txt_Feuille20
        '
        resources.ApplyResources(Me.Txt_Feuille20, "Txt_Feuille20")
        Me.Txt_Feuille20.Name = "Txt_Feuille20"
        '
        'RadioButton16_2
        '
        resources.ApplyResources(Me.RadioButton16_2, "RadioButton16_2")
        Me.RadioButton16_2.Name = "RadioButton16_2"
        Me.RadioButton16_2.UseVisualStyleBackColor = True
        '
        'RadioButton16_1
        '
        resources.ApplyResources(Me.RadioButton16_1, "RadioButton16_1")
        Me.RadioButton16_1.Checked = True
        Me.RadioButton16_1.Name = "RadioButton16_1"
        Me.RadioButton16_1.TabStop = True
        Me.RadioButton16_1.UseVisualStyleBackColor = True
        '
        'Frm_ClientsAjoutModif
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Txt_Feuille13)
        Me.Controls.Add(Me.LblAff_Feuille13)
        Me.Controls.Add(Me.Txt_Feuille12)
        Me.Controls.Add(Me.LblAff_Feuille12)
        Me.Controls.Add(Me.Txt_Feuille9)
        Me.Controls.Add(Me.LblAff_Feuille9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Txt_Feuille11)
        Me.Controls.Add(Me.Txt_Feuille8)
        Me.Controls.Add(Me.LblAff_Feuille8)
        Me.Controls.Add(Me.Txt_Feuille10)
        Me.Controls.Add(Me.Txt_Feuille7)
        Me.Controls.Add(Me.LblAff_Feuille7)
        Me.Controls.Add(Me.ChkBox15)
        Me.Controls.Add(Me.Txt_Feuille6)
        Me.Controls.Add(Me.LblAff_Feuille6)
        Me.Controls.Add(Me.Txt_Feuille5)
        Me.Controls.Add(Me.Txt_Feuille4)
        Me.Controls.Add(Me.Txt_Feuille3)
        Me.Controls.Add(Me.LblAff_Feuille3)
        Me.Controls.Add(Me.LblAff_Feuille5)
        Me.Controls.Add(Me.LblAff_Feuille4)
        Me.Controls.Add(Me.ChkBox14)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnEnregistrer)
        Me.Controls.Add(Me.Txt_Feuille2)
        Me.Controls.Add(Me.Txt_Feuille1)
        Me.Controls.Add(Me.Txt_Feuille0)
        Me.Controls.Add(Me.LblAff_Feuille0)
        Me.Controls.Add(Me.LblAff_Feuille2)
        Me.Controls.Add(Me.LblAff_Feuille1)
        Me.Name = "Frm_ClientsAjoutModif"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille0 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille2 As System.Windows.Forms.TextBox
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnEnregistrer As System.Windows.Forms.Button
    Friend WithEvents ChkBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Txt_Feuille5 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille4 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille3 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille6 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille6 As System.Windows.Forms.Label
    Friend WithEvents ChkBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents Txt_Feuille7 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille7 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille10 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille11 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille8 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille9 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille9 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille12 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille12 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille13 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Feuille13 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_Feuille20 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton16_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_Feuille21 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton17_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton18_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton19_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19_1 As System.Windows.Forms.RadioButton
End Class
