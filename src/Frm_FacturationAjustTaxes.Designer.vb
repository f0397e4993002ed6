<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FacturationAjustTaxes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FacturationAjustTaxes))
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.btnEnregistrer = New System.Windows.Forms.Button
        Me.GroupBoxCalculTaxe = New System.Windows.Forms.GroupBox
        Me.RadioButtonTaxe2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonTaxe1 = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTaxe2 = New System.Windows.Forms.TextBox
        Me.txtTaxe1 = New System.Windows.Forms.TextBox
        Me.LblAff_Taxe2 = New System.Windows.Forms.Label
        Me.LblAff_Taxe1 = New System.Windows.Forms.Label
        Me.GroupBoxCalculTaxe.SuspendLayout()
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
        'GroupBoxCalculTaxe
        '
        Me.GroupBoxCalculTaxe.Controls.Add(Me.RadioButtonTaxe2)
        Me.GroupBoxCalculTaxe.Controls.Add(Me.RadioButtonTaxe1)
        resources.ApplyResources(Me.GroupBoxCalculTaxe, "GroupBoxCalculTaxe")
        Me.GroupBoxCalculTaxe.Name = "GroupBoxCalculTaxe"
        Me.GroupBoxCalculTaxe.TabStop = False
        '
        'RadioButtonTaxe2
        '
        resources.ApplyResources(Me.RadioButtonTaxe2, "RadioButtonTaxe2")
        Me.RadioButtonTaxe2.Name = "RadioButtonTaxe2"
        Me.RadioButtonTaxe2.UseVisualStyleBackColor = True
        '
        'RadioButtonTaxe1
        '
        resources.ApplyResources(Me.RadioButtonTaxe1, "RadioButtonTaxe1")
        Me.RadioButtonTaxe1.Checked = True
        Me.RadioButtonTaxe1.Name = "RadioButtonTaxe1"
        Me.RadioButtonTaxe1.TabStop = True
        Me.RadioButtonTaxe1.UseVisualStyleBackColor = True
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
        'LblAff_Taxe2
        '
        resources.ApplyResources(Me.LblAff_Taxe2, "LblAff_Taxe2")
        Me.LblAff_Taxe2.Name = "LblAff_Taxe2"
        '
        'LblAff_Taxe1
        '
        resources.ApplyResources(Me.LblAff_Taxe1, "LblAff_Taxe1")
        Me.LblAff_Taxe1.Name = "LblAff_Taxe1"
        '
        'Frm_FacturationAjustTaxes
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtTaxe2)
        Me.Controls.Add(Me.txtTaxe1)
        Me.Controls.Add(Me.LblAff_Taxe2)
        Me.Controls.Add(Me.LblAff_Taxe1)
        Me.Controls.Add(Me.GroupBoxCalculTaxe)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnEnregistrer)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_FacturationAjustTaxes"
        Me.GroupBoxCalculTaxe.ResumeLayout(False)
        Me.GroupBoxCalculTaxe.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnEnregistrer As System.Windows.Forms.Button
    Friend WithEvents GroupBoxCalculTaxe As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonTaxe2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTaxe1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTaxe2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxe1 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Taxe2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Taxe1 As System.Windows.Forms.Label

End Class
