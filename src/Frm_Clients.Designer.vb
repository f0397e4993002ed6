<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Clients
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Clients))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.btnAjouter = New System.Windows.Forms.Button
        Me.btnSupprimer = New System.Windows.Forms.Button
        Me.btnModifier = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Txt_Rech3 = New System.Windows.Forms.TextBox
        Me.Txt_Rech2 = New System.Windows.Forms.TextBox
        Me.Txt_Rech1 = New System.Windows.Forms.TextBox
        Me.Txt_Rech0 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech3 = New System.Windows.Forms.Label
        Me.LblAff_Rech2 = New System.Windows.Forms.Label
        Me.LblAff_Rech1 = New System.Windows.Forms.Label
        Me.LblAff_Rech0 = New System.Windows.Forms.Label
        Me.LblAff_Feuille1 = New System.Windows.Forms.Label
        Me.LblAff_Feuille2 = New System.Windows.Forms.Label
        Me.LblAff_Feuille4 = New System.Windows.Forms.Label
        Me.LblAff_Feuille3 = New System.Windows.Forms.Label
        Me.LblAff_Feuille0 = New System.Windows.Forms.Label
        Me.LblAff_Feuille5 = New System.Windows.Forms.Label
        Me.Lbl_Feuille0 = New System.Windows.Forms.Label
        Me.Lbl_Feuille5 = New System.Windows.Forms.Label
        Me.Lbl_Feuille4 = New System.Windows.Forms.Label
        Me.Lbl_Feuille3 = New System.Windows.Forms.Label
        Me.Lbl_Feuille2 = New System.Windows.Forms.Label
        Me.Lbl_Feuille1 = New System.Windows.Forms.Label
        Me.LblAff_Feuille7 = New System.Windows.Forms.Label
        Me.LblAff_Feuille8 = New System.Windows.Forms.Label
        Me.LblAff_Feuille9 = New System.Windows.Forms.Label
        Me.Lbl_Feuille8 = New System.Windows.Forms.Label
        Me.Lbl_Feuille9 = New System.Windows.Forms.Label
        Me.Lbl_RecCnt = New System.Windows.Forms.Label
        Me.Lbl_Feuille7 = New System.Windows.Forms.Label
        Me.Lbl_Feuille6 = New System.Windows.Forms.Label
        Me.LblAff_Feuille6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Lbl_Feuille10 = New System.Windows.Forms.Label
        Me.Lbl_Feuille11 = New System.Windows.Forms.Label
        Me.Lbl_Feuille12 = New System.Windows.Forms.Label
        Me.LblAff_Feuille12 = New System.Windows.Forms.Label
        Me.Lbl_Feuille13 = New System.Windows.Forms.Label
        Me.LblAff_Feuille13 = New System.Windows.Forms.Label
        Me.Lbl_Feuille14 = New System.Windows.Forms.Label
        Me.Lbl_Feuille15 = New System.Windows.Forms.Label
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnQuitter = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackgroundWorker1
        '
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
        'LblAff_Feuille1
        '
        resources.ApplyResources(Me.LblAff_Feuille1, "LblAff_Feuille1")
        Me.LblAff_Feuille1.Name = "LblAff_Feuille1"
        '
        'LblAff_Feuille2
        '
        resources.ApplyResources(Me.LblAff_Feuille2, "LblAff_Feuille2")
        Me.LblAff_Feuille2.Name = "LblAff_Feuille2"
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
        'LblAff_Feuille0
        '
        resources.ApplyResources(Me.LblAff_Feuille0, "LblAff_Feuille0")
        Me.LblAff_Feuille0.Name = "LblAff_Feuille0"
        '
        'LblAff_Feuille5
        '
        resources.ApplyResources(Me.LblAff_Feuille5, "LblAff_Feuille5")
        Me.LblAff_Feuille5.Name = "LblAff_Feuille5"
        '
        'Lbl_Feuille0
        '
        resources.ApplyResources(Me.Lbl_Feuille0, "Lbl_Feuille0")
        Me.Lbl_Feuille0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille0.Name = "Lbl_Feuille0"
        '
        'Lbl_Feuille5
        '
        resources.ApplyResources(Me.Lbl_Feuille5, "Lbl_Feuille5")
        Me.Lbl_Feuille5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille5.Name = "Lbl_Feuille5"
        '
        'Lbl_Feuille4
        '
        resources.ApplyResources(Me.Lbl_Feuille4, "Lbl_Feuille4")
        Me.Lbl_Feuille4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille4.Name = "Lbl_Feuille4"
        '
        'Lbl_Feuille3
        '
        resources.ApplyResources(Me.Lbl_Feuille3, "Lbl_Feuille3")
        Me.Lbl_Feuille3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille3.Name = "Lbl_Feuille3"
        '
        'Lbl_Feuille2
        '
        resources.ApplyResources(Me.Lbl_Feuille2, "Lbl_Feuille2")
        Me.Lbl_Feuille2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille2.Name = "Lbl_Feuille2"
        '
        'Lbl_Feuille1
        '
        resources.ApplyResources(Me.Lbl_Feuille1, "Lbl_Feuille1")
        Me.Lbl_Feuille1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille1.Name = "Lbl_Feuille1"
        '
        'LblAff_Feuille7
        '
        resources.ApplyResources(Me.LblAff_Feuille7, "LblAff_Feuille7")
        Me.LblAff_Feuille7.Name = "LblAff_Feuille7"
        '
        'LblAff_Feuille8
        '
        resources.ApplyResources(Me.LblAff_Feuille8, "LblAff_Feuille8")
        Me.LblAff_Feuille8.Name = "LblAff_Feuille8"
        '
        'LblAff_Feuille9
        '
        resources.ApplyResources(Me.LblAff_Feuille9, "LblAff_Feuille9")
        Me.LblAff_Feuille9.Name = "LblAff_Feuille9"
        '
        'Lbl_Feuille8
        '
        resources.ApplyResources(Me.Lbl_Feuille8, "Lbl_Feuille8")
        Me.Lbl_Feuille8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille8.Name = "Lbl_Feuille8"
        '
        'Lbl_Feuille9
        '
        resources.ApplyResources(Me.Lbl_Feuille9, "Lbl_Feuille9")
        Me.Lbl_Feuille9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille9.Name = "Lbl_Feuille9"
        '
        'Lbl_RecCnt
        '
        resources.ApplyResources(Me.Lbl_RecCnt, "Lbl_RecCnt")
        Me.Lbl_RecCnt.Name = "Lbl_RecCnt"
        '
        'Lbl_Feuille7
        '
        resources.ApplyResources(Me.Lbl_Feuille7, "Lbl_Feuille7")
        Me.Lbl_Feuille7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille7.Name = "Lbl_Feuille7"
        '
        'Lbl_Feuille6
        '
        resources.ApplyResources(Me.Lbl_Feuille6, "Lbl_Feuille6")
        Me.Lbl_Feuille6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille6.Name = "Lbl_Feuille6"
        '
        'LblAff_Feuille6
        '
        resources.ApplyResources(Me.LblAff_Feuille6, "LblAff_Feuille6")
        Me.LblAff_Feuille6.Name = "LblAff_Feuille6"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Name = "Label2"
        '
        'Lbl_Feuille10
        '
        resources.ApplyResources(Me.Lbl_Feuille10, "Lbl_Feuille10")
        Me.Lbl_Feuille10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille10.Name = "Lbl_Feuille10"
        '
        'Lbl_Feuille11
        '
        resources.ApplyResources(Me.Lbl_Feuille11, "Lbl_Feuille11")
        Me.Lbl_Feuille11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille11.Name = "Lbl_Feuille11"
        '
        'Lbl_Feuille12
        '
        resources.ApplyResources(Me.Lbl_Feuille12, "Lbl_Feuille12")
        Me.Lbl_Feuille12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille12.Name = "Lbl_Feuille12"
        '
        'LblAff_Feuille12
        '
        resources.ApplyResources(Me.LblAff_Feuille12, "LblAff_Feuille12")
        Me.LblAff_Feuille12.Name = "LblAff_Feuille12"
        '
        'Lbl_Feuille13
        '
        resources.ApplyResources(Me.Lbl_Feuille13, "Lbl_Feuille13")
        Me.Lbl_Feuille13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille13.Name = "Lbl_Feuille13"
        '
        'LblAff_Feuille13
        '
        resources.ApplyResources(Me.LblAff_Feuille13, "LblAff_Feuille13")
        Me.LblAff_Feuille13.Name = "LblAff_Feuille13"
        '
        'Lbl_Feuille14
        '
        resources.ApplyResources(Me.Lbl_Feuille14, "Lbl_Feuille14")
        Me.Lbl_Feuille14.BackColor = System.Drawing.Color.Red
        Me.Lbl_Feuille14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille14.Name = "Lbl_Feuille14"
        '
        'Lbl_Feuille15
        '
        resources.ApplyResources(Me.Lbl_Feuille15, "Lbl_Feuille15")
        Me.Lbl_Feuille15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_Feuille15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Feuille15.Name = "Lbl_Feuille15"
        '
        'btnAnnuler
        '
        resources.ApplyResources(Me.btnAnnuler, "btnAnnuler")
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnQuitter
        '
        resources.ApplyResources(Me.btnQuitter, "btnQuitter")
        Me.btnQuitter.BackColor = System.Drawing.Color.Transparent
        Me.btnQuitter.Name = "btnQuitter"
        Me.btnQuitter.UseVisualStyleBackColor = False
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Frm_Clients
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Lbl_Feuille15)
        Me.Controls.Add(Me.Lbl_Feuille14)
        Me.Controls.Add(Me.Lbl_Feuille13)
        Me.Controls.Add(Me.LblAff_Feuille13)
        Me.Controls.Add(Me.Lbl_Feuille12)
        Me.Controls.Add(Me.LblAff_Feuille12)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Lbl_Feuille10)
        Me.Controls.Add(Me.Lbl_Feuille11)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_Feuille6)
        Me.Controls.Add(Me.LblAff_Feuille6)
        Me.Controls.Add(Me.Lbl_Feuille7)
        Me.Controls.Add(Me.Lbl_RecCnt)
        Me.Controls.Add(Me.Lbl_Feuille9)
        Me.Controls.Add(Me.Lbl_Feuille8)
        Me.Controls.Add(Me.LblAff_Feuille9)
        Me.Controls.Add(Me.LblAff_Feuille8)
        Me.Controls.Add(Me.LblAff_Feuille7)
        Me.Controls.Add(Me.Lbl_Feuille0)
        Me.Controls.Add(Me.Lbl_Feuille5)
        Me.Controls.Add(Me.Lbl_Feuille4)
        Me.Controls.Add(Me.Lbl_Feuille3)
        Me.Controls.Add(Me.Lbl_Feuille2)
        Me.Controls.Add(Me.Lbl_Feuille1)
        Me.Controls.Add(Me.LblAff_Feuille0)
        Me.Controls.Add(Me.LblAff_Feuille5)
        Me.Controls.Add(Me.LblAff_Feuille4)
        Me.Controls.Add(Me.LblAff_Feuille3)
        Me.Controls.Add(Me.LblAff_Feuille2)
        Me.Controls.Add(Me.LblAff_Feuille1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnModifier)
        Me.Controls.Add(Me.btnSupprimer)
        Me.Controls.Add(Me.btnAjouter)
        Me.Controls.Add(Me.btnQuitter)
        Me.KeyPreview = True
        Me.Name = "Frm_Clients"
        Me.ShowInTaskbar = False
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnAjouter As System.Windows.Forms.Button
    Friend WithEvents btnSupprimer As System.Windows.Forms.Button
    Friend WithEvents btnModifier As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblAff_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents Txt_Rech3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech0 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech3 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech1 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech0 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille0 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille3 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille1 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents LblAff_Feuille7 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille8 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille9 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille8 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille9 As System.Windows.Forms.Label
    Friend WithEvents Lbl_RecCnt As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille7 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille6 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille10 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille11 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille12 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille12 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille13 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille13 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille14 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille15 As System.Windows.Forms.Label
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnQuitter As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
