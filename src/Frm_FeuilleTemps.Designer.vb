<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FeuilleTemps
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

    Friend WithEvents btnSemPrec As System.Windows.Forms.Button
    Friend WithEvents btnJour0 As System.Windows.Forms.Button
    Friend WithEvents btnJour1 As System.Windows.Forms.Button
    Friend WithEvents btnJour2 As System.Windows.Forms.Button
    Friend WithEvents btnJour3 As System.Windows.Forms.Button
    Friend WithEvents btnJour4 As System.Windows.Forms.Button
    Friend WithEvents btnJour5 As System.Windows.Forms.Button
    Friend WithEvents btnSemSuiv As System.Windows.Forms.Button
    Friend WithEvents Lbl_Empl As System.Windows.Forms.Label
    Friend WithEvents Lbl_Date As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnJour6 As System.Windows.Forms.Button
    Friend WithEvents lblDate0 As System.Windows.Forms.Label
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents lblDate3 As System.Windows.Forms.Label
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblDate5 As System.Windows.Forms.Label
    Friend WithEvents lblDate4 As System.Windows.Forms.Label
    Friend WithEvents lblDate6 As System.Windows.Forms.Label
    Friend WithEvents btnQuitter As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnMonter As System.Windows.Forms.Button
    Friend WithEvents btnDescendre As System.Windows.Forms.Button
    Friend WithEvents btnSupprimer As System.Windows.Forms.Button
    Friend WithEvents btnAjouter As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPlus15 As System.Windows.forms.Button
    Friend WithEvents btnMoins1 As System.Windows.forms.Button
    Friend WithEvents btnPlus1 As System.Windows.forms.Button
    Friend WithEvents btnMoins15 As System.Windows.forms.Button
    Friend WithEvents txtNoProjet As System.Windows.forms.TextBox
    Friend WithEvents txtClient As System.Windows.forms.TextBox
    Friend WithEvents txtDescription As System.Windows.forms.TextBox
    Friend WithEvents txtDebut As System.Windows.forms.TextBox
    Friend WithEvents txtFin As System.Windows.forms.TextBox
    Friend WithEvents txtFacteur As System.Windows.forms.TextBox
    Friend WithEvents txtRef As System.Windows.forms.TextBox
    Friend WithEvents btnDebut As System.Windows.Forms.Button
    Friend WithEvents btnFin As System.Windows.Forms.Button
    Friend WithEvents txtTemps As System.Windows.forms.TextBox
    Friend WithEvents txtDuree As System.Windows.forms.TextBox
    Friend WithEvents btnEnreg As System.Windows.Forms.Button
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents txtActivite As System.Windows.forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHresJour As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHresSem As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRef As System.Windows.Forms.Button
    Friend WithEvents btnFacteur As System.Windows.Forms.Button
    Friend WithEvents TimUpDwn3 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents TimUpDwn4 As System.Windows.Forms.Timer
    Friend WithEvents TimUpDwn5 As System.Windows.Forms.Timer
    Friend WithEvents TimUpDwn6 As System.Windows.Forms.Timer
    Friend WithEvents btnActivite As System.Windows.Forms.Button
    Friend WithEvents btnNote As System.Windows.Forms.Button
    Friend WithEvents TimerPourAvert As System.Windows.Forms.Timer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAjusDuree As System.Windows.forms.TextBox
    Friend WithEvents btnAjusDuree As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
