<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FacturationFinalisation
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
    Friend WithEvents IGridFactures As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_FacturationFinalisation))
        Me.IGridFactures = New TenTec.Windows.iGridLib.iGrid
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.IGridTemps = New TenTec.Windows.iGridLib.iGrid
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.IGridDepenses = New TenTec.Windows.iGridLib.iGrid
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lblTotal = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblTaxe2 = New System.Windows.Forms.Label
        Me.lblAffTaxe2 = New System.Windows.Forms.Label
        Me.lblTaxe1 = New System.Windows.Forms.Label
        Me.lblAffTaxe1 = New System.Windows.Forms.Label
        Me.lblSousTotal = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblMontantDepenses = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblMontantTemps = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.IGridPieces = New TenTec.Windows.iGridLib.iGrid
        Me.lblMontantPieces = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.IGridFactures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.IGridTemps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.IGridDepenses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.IGridPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IGridFactures
        '
        resources.ApplyResources(Me.IGridFactures, "IGridFactures")
        Me.IGridFactures.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IGridFactures.Header.Height = CType(resources.GetObject("IGridFactures.Header.Height"), Integer)
        Me.IGridFactures.Name = "IGridFactures"
        Me.IGridFactures.TabStop = False
        Me.IGridFactures.TreeLines.Color = System.Drawing.SystemColors.WindowText
        Me.IGridFactures.UIStrings.SearchWindowLabelNext = resources.GetString("IGridFactures.UIStrings.SearchWindowLabelNext")
        Me.IGridFactures.UIStrings.SearchWindowLabelPrev = resources.GetString("IGridFactures.UIStrings.SearchWindowLabelPrev")
        '
        'btnAnnuler
        '
        resources.ApplyResources(Me.btnAnnuler, "btnAnnuler")
        Me.btnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.IGridTemps)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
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
        'IGridTemps
        '
        resources.ApplyResources(Me.IGridTemps, "IGridTemps")
        Me.IGridTemps.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IGridTemps.Header.Height = CType(resources.GetObject("IGridTemps.Header.Height"), Integer)
        Me.IGridTemps.Name = "IGridTemps"
        Me.IGridTemps.TabStop = False
        Me.IGridTemps.TreeLines.Color = System.Drawing.SystemColors.WindowText
        Me.IGridTemps.UIStrings.SearchWindowLabelNext = resources.GetString("IGridTemps.UIStrings.SearchWindowLabelNext")
        Me.IGridTemps.UIStrings.SearchWindowLabelPrev = resources.GetString("IGridTemps.UIStrings.SearchWindowLabelPrev")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.IGridDepenses)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.TabStop = False
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.TabStop = False
        Me.Button4.UseVisualStyleBackColor = True
        '
        'IGridDepenses
        '
        resources.ApplyResources(Me.IGridDepenses, "IGridDepenses")
        Me.IGridDepenses.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IGridDepenses.Header.Height = CType(resources.GetObject("IGridDepenses.Header.Height"), Integer)
        Me.IGridDepenses.Name = "IGridDepenses"
        Me.IGridDepenses.TabStop = False
        Me.IGridDepenses.TreeLines.Color = System.Drawing.SystemColors.WindowText
        Me.IGridDepenses.UIStrings.SearchWindowLabelNext = resources.GetString("IGridDepenses.UIStrings.SearchWindowLabelNext")
        Me.IGridDepenses.UIStrings.SearchWindowLabelPrev = resources.GetString("IGridDepenses.UIStrings.SearchWindowLabelPrev")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.lblMontantPieces)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.lblTotal)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.lblTaxe2)
        Me.GroupBox1.Controls.Add(Me.lblAffTaxe2)
        Me.GroupBox1.Controls.Add(Me.lblTaxe1)
        Me.GroupBox1.Controls.Add(Me.lblAffTaxe1)
        Me.GroupBox1.Controls.Add(Me.lblSousTotal)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblMontantDepenses)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblMontantTemps)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'lblTotal
        '
        resources.ApplyResources(Me.lblTotal, "lblTotal")
        Me.lblTotal.Name = "lblTotal"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'lblTaxe2
        '
        resources.ApplyResources(Me.lblTaxe2, "lblTaxe2")
        Me.lblTaxe2.Name = "lblTaxe2"
        '
        'lblAffTaxe2
        '
        resources.ApplyResources(Me.lblAffTaxe2, "lblAffTaxe2")
        Me.lblAffTaxe2.Name = "lblAffTaxe2"
        '
        'lblTaxe1
        '
        resources.ApplyResources(Me.lblTaxe1, "lblTaxe1")
        Me.lblTaxe1.Name = "lblTaxe1"
        '
        'lblAffTaxe1
        '
        resources.ApplyResources(Me.lblAffTaxe1, "lblAffTaxe1")
        Me.lblAffTaxe1.Name = "lblAffTaxe1"
        '
        'lblSousTotal
        '
        resources.ApplyResources(Me.lblSousTotal, "lblSousTotal")
        Me.lblSousTotal.Name = "lblSousTotal"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'lblMontantDepenses
        '
        resources.ApplyResources(Me.lblMontantDepenses, "lblMontantDepenses")
        Me.lblMontantDepenses.Name = "lblMontantDepenses"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lblMontantTemps
        '
        resources.ApplyResources(Me.lblMontantTemps, "lblMontantTemps")
        Me.lblMontantTemps.Name = "lblMontantTemps"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.Button6)
        Me.TabPage3.Controls.Add(Me.IGridPieces)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.Button5.TabStop = False
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        Me.Button6.TabStop = False
        Me.Button6.UseVisualStyleBackColor = True
        '
        'IGridPieces
        '
        resources.ApplyResources(Me.IGridPieces, "IGridPieces")
        Me.IGridPieces.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IGridPieces.Header.Height = CType(resources.GetObject("IGrid1.Header.Height"), Integer)
        Me.IGridPieces.Name = "IGridPieces"
        Me.IGridPieces.TabStop = False
        Me.IGridPieces.TreeLines.Color = System.Drawing.SystemColors.WindowText
        Me.IGridPieces.UIStrings.SearchWindowLabelNext = resources.GetString("IGrid1.UIStrings.SearchWindowLabelNext")
        Me.IGridPieces.UIStrings.SearchWindowLabelPrev = resources.GetString("IGrid1.UIStrings.SearchWindowLabelPrev")
        '
        'lblMontantPieces
        '
        resources.ApplyResources(Me.lblMontantPieces, "lblMontantPieces")
        Me.lblMontantPieces.Name = "lblMontantPieces"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Frm_FacturationFinalisation
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.IGridFactures)
        Me.Name = "Frm_FacturationFinalisation"
        Me.ShowInTaskbar = False
        CType(Me.IGridFactures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.IGridTemps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.IGridDepenses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.IGridPieces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents IGridTemps As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents IGridDepenses As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSousTotal As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblMontantDepenses As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblMontantTemps As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblTaxe2 As System.Windows.Forms.Label
    Friend WithEvents lblAffTaxe2 As System.Windows.Forms.Label
    Friend WithEvents lblTaxe1 As System.Windows.Forms.Label
    Friend WithEvents lblAffTaxe1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents IGridPieces As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents lblMontantPieces As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
