<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_NiveauxAccesAjoutModif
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_NiveauxAccesAjoutModif))
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label
        Me.Txt_Feuille0 = New System.Windows.Forms.TextBox
        Me.Txt_Feuille1 = New System.Windows.Forms.TextBox
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.btnEnregistrer = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.RadioButton8_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton8_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton8_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton3_4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton3_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3_1 = New System.Windows.Forms.RadioButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton2_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton2_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.RadioButton14_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton14_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton14_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadioButton4_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton4_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.RadioButton5_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton5_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton5_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.RadioButton6_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton6_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton6_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RadioButton7_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton7_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton7_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.RadioButton10_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton10_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton10_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.RadioButton11_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton11_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton11_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.RadioButton12_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton12_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton12_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.RadioButton13_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton13_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton13_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.RadioButton9_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton9_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton9_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.RadioButton15_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton15_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton15_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.RadioButton16_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton16_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton16_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.RadioButton17_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton17_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton17_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.RadioButton18_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton18_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton18_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.RadioButton19_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton19_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton19_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.RadioButton20_3 = New System.Windows.Forms.RadioButton
        Me.RadioButton20_2 = New System.Windows.Forms.RadioButton
        Me.RadioButton20_1 = New System.Windows.Forms.RadioButton
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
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
        'Txt_Feuille1
        '
        resources.ApplyResources(Me.Txt_Feuille1, "Txt_Feuille1")
        Me.Txt_Feuille1.Name = "Txt_Feuille1"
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
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.RadioButton8_3)
        Me.GroupBox8.Controls.Add(Me.RadioButton8_2)
        Me.GroupBox8.Controls.Add(Me.RadioButton8_1)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'RadioButton8_3
        '
        resources.ApplyResources(Me.RadioButton8_3, "RadioButton8_3")
        Me.RadioButton8_3.Name = "RadioButton8_3"
        Me.RadioButton8_3.UseVisualStyleBackColor = True
        '
        'RadioButton8_2
        '
        resources.ApplyResources(Me.RadioButton8_2, "RadioButton8_2")
        Me.RadioButton8_2.Name = "RadioButton8_2"
        Me.RadioButton8_2.UseVisualStyleBackColor = True
        '
        'RadioButton8_1
        '
        resources.ApplyResources(Me.RadioButton8_1, "RadioButton8_1")
        Me.RadioButton8_1.Checked = True
        Me.RadioButton8_1.Name = "RadioButton8_1"
        Me.RadioButton8_1.TabStop = True
        Me.RadioButton8_1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton3_4)
        Me.GroupBox3.Controls.Add(Me.RadioButton3_3)
        Me.GroupBox3.Controls.Add(Me.RadioButton3_2)
        Me.GroupBox3.Controls.Add(Me.RadioButton3_1)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'RadioButton3_4
        '
        resources.ApplyResources(Me.RadioButton3_4, "RadioButton3_4")
        Me.RadioButton3_4.Name = "RadioButton3_4"
        Me.RadioButton3_4.UseVisualStyleBackColor = True
        '
        'RadioButton3_3
        '
        resources.ApplyResources(Me.RadioButton3_3, "RadioButton3_3")
        Me.RadioButton3_3.Name = "RadioButton3_3"
        Me.RadioButton3_3.UseVisualStyleBackColor = True
        '
        'RadioButton3_2
        '
        resources.ApplyResources(Me.RadioButton3_2, "RadioButton3_2")
        Me.RadioButton3_2.Name = "RadioButton3_2"
        Me.RadioButton3_2.UseVisualStyleBackColor = True
        '
        'RadioButton3_1
        '
        resources.ApplyResources(Me.RadioButton3_1, "RadioButton3_1")
        Me.RadioButton3_1.Checked = True
        Me.RadioButton3_1.Name = "RadioButton3_1"
        Me.RadioButton3_1.TabStop = True
        Me.RadioButton3_1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton2_3)
        Me.GroupBox2.Controls.Add(Me.RadioButton2_2)
        Me.GroupBox2.Controls.Add(Me.RadioButton2_1)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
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
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.RadioButton14_3)
        Me.GroupBox14.Controls.Add(Me.RadioButton14_2)
        Me.GroupBox14.Controls.Add(Me.RadioButton14_1)
        resources.ApplyResources(Me.GroupBox14, "GroupBox14")
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.TabStop = False
        '
        'RadioButton14_3
        '
        resources.ApplyResources(Me.RadioButton14_3, "RadioButton14_3")
        Me.RadioButton14_3.Name = "RadioButton14_3"
        Me.RadioButton14_3.UseVisualStyleBackColor = True
        '
        'RadioButton14_2
        '
        resources.ApplyResources(Me.RadioButton14_2, "RadioButton14_2")
        Me.RadioButton14_2.Name = "RadioButton14_2"
        Me.RadioButton14_2.UseVisualStyleBackColor = True
        '
        'RadioButton14_1
        '
        resources.ApplyResources(Me.RadioButton14_1, "RadioButton14_1")
        Me.RadioButton14_1.Checked = True
        Me.RadioButton14_1.Name = "RadioButton14_1"
        Me.RadioButton14_1.TabStop = True
        Me.RadioButton14_1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton4_3)
        Me.GroupBox4.Controls.Add(Me.RadioButton4_2)
        Me.GroupBox4.Controls.Add(Me.RadioButton4_1)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'RadioButton4_3
        '
        resources.ApplyResources(Me.RadioButton4_3, "RadioButton4_3")
        Me.RadioButton4_3.Name = "RadioButton4_3"
        Me.RadioButton4_3.UseVisualStyleBackColor = True
        '
        'RadioButton4_2
        '
        resources.ApplyResources(Me.RadioButton4_2, "RadioButton4_2")
        Me.RadioButton4_2.Name = "RadioButton4_2"
        Me.RadioButton4_2.UseVisualStyleBackColor = True
        '
        'RadioButton4_1
        '
        resources.ApplyResources(Me.RadioButton4_1, "RadioButton4_1")
        Me.RadioButton4_1.Checked = True
        Me.RadioButton4_1.Name = "RadioButton4_1"
        Me.RadioButton4_1.TabStop = True
        Me.RadioButton4_1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButton5_3)
        Me.GroupBox5.Controls.Add(Me.RadioButton5_2)
        Me.GroupBox5.Controls.Add(Me.RadioButton5_1)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'RadioButton5_3
        '
        resources.ApplyResources(Me.RadioButton5_3, "RadioButton5_3")
        Me.RadioButton5_3.Name = "RadioButton5_3"
        Me.RadioButton5_3.UseVisualStyleBackColor = True
        '
        'RadioButton5_2
        '
        resources.ApplyResources(Me.RadioButton5_2, "RadioButton5_2")
        Me.RadioButton5_2.Name = "RadioButton5_2"
        Me.RadioButton5_2.UseVisualStyleBackColor = True
        '
        'RadioButton5_1
        '
        resources.ApplyResources(Me.RadioButton5_1, "RadioButton5_1")
        Me.RadioButton5_1.Checked = True
        Me.RadioButton5_1.Name = "RadioButton5_1"
        Me.RadioButton5_1.TabStop = True
        Me.RadioButton5_1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.RadioButton6_3)
        Me.GroupBox6.Controls.Add(Me.RadioButton6_2)
        Me.GroupBox6.Controls.Add(Me.RadioButton6_1)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'RadioButton6_3
        '
        resources.ApplyResources(Me.RadioButton6_3, "RadioButton6_3")
        Me.RadioButton6_3.Name = "RadioButton6_3"
        Me.RadioButton6_3.UseVisualStyleBackColor = True
        '
        'RadioButton6_2
        '
        resources.ApplyResources(Me.RadioButton6_2, "RadioButton6_2")
        Me.RadioButton6_2.Name = "RadioButton6_2"
        Me.RadioButton6_2.UseVisualStyleBackColor = True
        '
        'RadioButton6_1
        '
        resources.ApplyResources(Me.RadioButton6_1, "RadioButton6_1")
        Me.RadioButton6_1.Checked = True
        Me.RadioButton6_1.Name = "RadioButton6_1"
        Me.RadioButton6_1.TabStop = True
        Me.RadioButton6_1.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RadioButton7_3)
        Me.GroupBox7.Controls.Add(Me.RadioButton7_2)
        Me.GroupBox7.Controls.Add(Me.RadioButton7_1)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'RadioButton7_3
        '
        resources.ApplyResources(Me.RadioButton7_3, "RadioButton7_3")
        Me.RadioButton7_3.Name = "RadioButton7_3"
        Me.RadioButton7_3.UseVisualStyleBackColor = True
        '
        'RadioButton7_2
        '
        resources.ApplyResources(Me.RadioButton7_2, "RadioButton7_2")
        Me.RadioButton7_2.Name = "RadioButton7_2"
        Me.RadioButton7_2.UseVisualStyleBackColor = True
        '
        'RadioButton7_1
        '
        resources.ApplyResources(Me.RadioButton7_1, "RadioButton7_1")
        Me.RadioButton7_1.Checked = True
        Me.RadioButton7_1.Name = "RadioButton7_1"
        Me.RadioButton7_1.TabStop = True
        Me.RadioButton7_1.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.RadioButton10_3)
        Me.GroupBox10.Controls.Add(Me.RadioButton10_2)
        Me.GroupBox10.Controls.Add(Me.RadioButton10_1)
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        '
        'RadioButton10_3
        '
        resources.ApplyResources(Me.RadioButton10_3, "RadioButton10_3")
        Me.RadioButton10_3.Name = "RadioButton10_3"
        Me.RadioButton10_3.UseVisualStyleBackColor = True
        '
        'RadioButton10_2
        '
        resources.ApplyResources(Me.RadioButton10_2, "RadioButton10_2")
        Me.RadioButton10_2.Name = "RadioButton10_2"
        Me.RadioButton10_2.UseVisualStyleBackColor = True
        '
        'RadioButton10_1
        '
        resources.ApplyResources(Me.RadioButton10_1, "RadioButton10_1")
        Me.RadioButton10_1.Checked = True
        Me.RadioButton10_1.Name = "RadioButton10_1"
        Me.RadioButton10_1.TabStop = True
        Me.RadioButton10_1.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.RadioButton11_3)
        Me.GroupBox11.Controls.Add(Me.RadioButton11_2)
        Me.GroupBox11.Controls.Add(Me.RadioButton11_1)
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'RadioButton11_3
        '
        resources.ApplyResources(Me.RadioButton11_3, "RadioButton11_3")
        Me.RadioButton11_3.Name = "RadioButton11_3"
        Me.RadioButton11_3.UseVisualStyleBackColor = True
        '
        'RadioButton11_2
        '
        resources.ApplyResources(Me.RadioButton11_2, "RadioButton11_2")
        Me.RadioButton11_2.Name = "RadioButton11_2"
        Me.RadioButton11_2.UseVisualStyleBackColor = True
        '
        'RadioButton11_1
        '
        resources.ApplyResources(Me.RadioButton11_1, "RadioButton11_1")
        Me.RadioButton11_1.Checked = True
        Me.RadioButton11_1.Name = "RadioButton11_1"
        Me.RadioButton11_1.TabStop = True
        Me.RadioButton11_1.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.RadioButton12_3)
        Me.GroupBox12.Controls.Add(Me.RadioButton12_2)
        Me.GroupBox12.Controls.Add(Me.RadioButton12_1)
        resources.ApplyResources(Me.GroupBox12, "GroupBox12")
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.TabStop = False
        '
        'RadioButton12_3
        '
        resources.ApplyResources(Me.RadioButton12_3, "RadioButton12_3")
        Me.RadioButton12_3.Name = "RadioButton12_3"
        Me.RadioButton12_3.UseVisualStyleBackColor = True
        '
        'RadioButton12_2
        '
        resources.ApplyResources(Me.RadioButton12_2, "RadioButton12_2")
        Me.RadioButton12_2.Name = "RadioButton12_2"
        Me.RadioButton12_2.UseVisualStyleBackColor = True
        '
        'RadioButton12_1
        '
        resources.ApplyResources(Me.RadioButton12_1, "RadioButton12_1")
        Me.RadioButton12_1.Checked = True
        Me.RadioButton12_1.Name = "RadioButton12_1"
        Me.RadioButton12_1.TabStop = True
        Me.RadioButton12_1.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.RadioButton13_3)
        Me.GroupBox13.Controls.Add(Me.RadioButton13_2)
        Me.GroupBox13.Controls.Add(Me.RadioButton13_1)
        resources.ApplyResources(Me.GroupBox13, "GroupBox13")
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.TabStop = False
        '
        'RadioButton13_3
        '
        resources.ApplyResources(Me.RadioButton13_3, "RadioButton13_3")
        Me.RadioButton13_3.Name = "RadioButton13_3"
        Me.RadioButton13_3.UseVisualStyleBackColor = True
        '
        'RadioButton13_2
        '
        resources.ApplyResources(Me.RadioButton13_2, "RadioButton13_2")
        Me.RadioButton13_2.Name = "RadioButton13_2"
        Me.RadioButton13_2.UseVisualStyleBackColor = True
        '
        'RadioButton13_1
        '
        resources.ApplyResources(Me.RadioButton13_1, "RadioButton13_1")
        Me.RadioButton13_1.Checked = True
        Me.RadioButton13_1.Name = "RadioButton13_1"
        Me.RadioButton13_1.TabStop = True
        Me.RadioButton13_1.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.RadioButton9_3)
        Me.GroupBox9.Controls.Add(Me.RadioButton9_2)
        Me.GroupBox9.Controls.Add(Me.RadioButton9_1)
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        '
        'RadioButton9_3
        '
        resources.ApplyResources(Me.RadioButton9_3, "RadioButton9_3")
        Me.RadioButton9_3.Name = "RadioButton9_3"
        Me.RadioButton9_3.UseVisualStyleBackColor = True
        '
        'RadioButton9_2
        '
        resources.ApplyResources(Me.RadioButton9_2, "RadioButton9_2")
        Me.RadioButton9_2.Name = "RadioButton9_2"
        Me.RadioButton9_2.UseVisualStyleBackColor = True
        '
        'RadioButton9_1
        '
        resources.ApplyResources(Me.RadioButton9_1, "RadioButton9_1")
        Me.RadioButton9_1.Checked = True
        Me.RadioButton9_1.Name = "RadioButton9_1"
        Me.RadioButton9_1.TabStop = True
        Me.RadioButton9_1.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.RadioButton15_3)
        Me.GroupBox15.Controls.Add(Me.RadioButton15_2)
        Me.GroupBox15.Controls.Add(Me.RadioButton15_1)
        resources.ApplyResources(Me.GroupBox15, "GroupBox15")
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabStop = False
        '
        'RadioButton15_3
        '
        resources.ApplyResources(Me.RadioButton15_3, "RadioButton15_3")
        Me.RadioButton15_3.Name = "RadioButton15_3"
        Me.RadioButton15_3.UseVisualStyleBackColor = True
        '
        'RadioButton15_2
        '
        resources.ApplyResources(Me.RadioButton15_2, "RadioButton15_2")
        Me.RadioButton15_2.Name = "RadioButton15_2"
        Me.RadioButton15_2.UseVisualStyleBackColor = True
        '
        'RadioButton15_1
        '
        resources.ApplyResources(Me.RadioButton15_1, "RadioButton15_1")
        Me.RadioButton15_1.Checked = True
        Me.RadioButton15_1.Name = "RadioButton15_1"
        Me.RadioButton15_1.TabStop = True
        Me.RadioButton15_1.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.RadioButton16_3)
        Me.GroupBox16.Controls.Add(Me.RadioButton16_2)
        Me.GroupBox16.Controls.Add(Me.RadioButton16_1)
        resources.ApplyResources(Me.GroupBox16, "GroupBox16")
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.TabStop = False
        '
        'RadioButton16_3
        '
        resources.ApplyResources(Me.RadioButton16_3, "RadioButton16_3")
        Me.RadioButton16_3.Name = "RadioButton16_3"
        Me.RadioButton16_3.UseVisualStyleBackColor = True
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
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.RadioButton17_3)
        Me.GroupBox17.Controls.Add(Me.RadioButton17_2)
        Me.GroupBox17.Controls.Add(Me.RadioButton17_1)
        resources.ApplyResources(Me.GroupBox17, "GroupBox17")
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.TabStop = False
        '
        'RadioButton17_3
        '
        resources.ApplyResources(Me.RadioButton17_3, "RadioButton17_3")
        Me.RadioButton17_3.Name = "RadioButton17_3"
        Me.RadioButton17_3.UseVisualStyleBackColor = True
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
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.RadioButton18_3)
        Me.GroupBox18.Controls.Add(Me.RadioButton18_2)
        Me.GroupBox18.Controls.Add(Me.RadioButton18_1)
        resources.ApplyResources(Me.GroupBox18, "GroupBox18")
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.TabStop = False
        '
        'RadioButton18_3
        '
        resources.ApplyResources(Me.RadioButton18_3, "RadioButton18_3")
        Me.RadioButton18_3.Name = "RadioButton18_3"
        Me.RadioButton18_3.UseVisualStyleBackColor = True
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
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.RadioButton19_3)
        Me.GroupBox19.Controls.Add(Me.RadioButton19_2)
        Me.GroupBox19.Controls.Add(Me.RadioButton19_1)
        resources.ApplyResources(Me.GroupBox19, "GroupBox19")
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.TabStop = False
        '
        'RadioButton19_3
        '
        resources.ApplyResources(Me.RadioButton19_3, "RadioButton19_3")
        Me.RadioButton19_3.Name = "RadioButton19_3"
        Me.RadioButton19_3.UseVisualStyleBackColor = True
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
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.RadioButton20_3)
        Me.GroupBox20.Controls.Add(Me.RadioButton20_2)
        Me.GroupBox20.Controls.Add(Me.RadioButton20_1)
        resources.ApplyResources(Me.GroupBox20, "GroupBox20")
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.TabStop = False
        '
        'RadioButton20_3
        '
        resources.ApplyResources(Me.RadioButton20_3, "RadioButton20_3")
        Me.RadioButton20_3.Name = "RadioButton20_3"
        Me.RadioButton20_3.UseVisualStyleBackColor = True
        '
        'RadioButton20_2
        '
        resources.ApplyResources(Me.RadioButton20_2, "RadioButton20_2")
        Me.RadioButton20_2.Name = "RadioButton20_2"
        Me.RadioButton20_2.UseVisualStyleBackColor = True
        '
        'RadioButton20_1
        '
        resources.ApplyResources(Me.RadioButton20_1, "RadioButton20_1")
        Me.RadioButton20_1.Checked = True
        Me.RadioButton20_1.Name = "RadioButton20_1"
        Me.RadioButton20_1.TabStop = True
        Me.RadioButton20_1.UseVisualStyleBackColor = True
        '
        'Frm_NiveauxAccesAjoutModif
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox20)
        Me.Controls.Add(Me.GroupBox19)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnEnregistrer)
        Me.Controls.Add(Me.Txt_Feuille1)
        Me.Controls.Add(Me.Txt_Feuille0)
        Me.Controls.Add(Me.LblAff_Feuille0)
        Me.Controls.Add(Me.LblAff_Feuille1)
        Me.Name = "Frm_NiveauxAccesAjoutModif"
        Me.ShowInTaskbar = False
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille0 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Feuille1 As System.Windows.Forms.TextBox
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnEnregistrer As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton8_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3_4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3_1 As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton14_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton6_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton7_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton10_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton11_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton12_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton13_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton9_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton15_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton16_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton17_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton18_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton19_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton20_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20_1 As System.Windows.Forms.RadioButton


End Class
