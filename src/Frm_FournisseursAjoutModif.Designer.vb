<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FournisseursAjoutModif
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FournisseursAjoutModif))
    Me.btnAnnuler = New System.Windows.Forms.Button
    Me.btnEnregistrer = New System.Windows.Forms.Button
    Me.Txt_Feuille0 = New System.Windows.Forms.TextBox
    Me.LblAff_Feuille0 = New System.Windows.Forms.Label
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
    'Txt_Feuille0
    '
    resources.ApplyResources(Me.Txt_Feuille0, "Txt_Feuille0")
    Me.Txt_Feuille0.Name = "Txt_Feuille0"
    '
    'LblAff_Feuille0
    '
    resources.ApplyResources(Me.LblAff_Feuille0, "LblAff_Feuille0")
    Me.LblAff_Feuille0.Name = "LblAff_Feuille0"
    '
    'Frm_FournisseursAjoutModif
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.btnAnnuler)
    Me.Controls.Add(Me.btnEnregistrer)
    Me.Controls.Add(Me.Txt_Feuille0)
    Me.Controls.Add(Me.LblAff_Feuille0)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Frm_FournisseursAjoutModif"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents btnAnnuler As System.Windows.Forms.Button
  Friend WithEvents btnEnregistrer As System.Windows.Forms.Button
  Friend WithEvents Txt_Feuille0 As System.Windows.Forms.TextBox
  Friend WithEvents LblAff_Feuille0 As System.Windows.Forms.Label
End Class
