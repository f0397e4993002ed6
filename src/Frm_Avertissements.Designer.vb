<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Avertissements
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Avertissements))
        Me.Lbl_RecCnt = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MarquéCommeÉtantVérifiéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarquéLesAvertissementsSélectionnésCommeÉtantNONVÉRIFIÉSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnvoyerUnMessageÀLemployéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkBox_Verifies = New System.Windows.Forms.CheckBox
        Me.ChkBox_NonVerifies = New System.Windows.Forms.CheckBox
        Me.Txt_Rech5 = New System.Windows.Forms.TextBox
        Me.Txt_Rech4 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech5 = New System.Windows.Forms.Label
        Me.LblAff_Rech4 = New System.Windows.Forms.Label
        Me.Txt_Rech3 = New System.Windows.Forms.TextBox
        Me.Txt_Rech2 = New System.Windows.Forms.TextBox
        Me.Txt_Rech1 = New System.Windows.Forms.TextBox
        Me.Txt_Rech0 = New System.Windows.Forms.TextBox
        Me.LblAff_Rech3 = New System.Windows.Forms.Label
        Me.LblAff_Rech2 = New System.Windows.Forms.Label
        Me.LblAff_Rech1 = New System.Windows.Forms.Label
        Me.LblAff_Rech0 = New System.Windows.Forms.Label
        Me.btnMarquerVerifie = New System.Windows.Forms.Button
        Me.btnMarquerNonVerifie = New System.Windows.Forms.Button
        Me.btnSupprimer = New System.Windows.Forms.Button
        Me.btnEnvoiMessage = New System.Windows.Forms.Button
        Me.btnQuitter = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_RecCnt
        '
        resources.ApplyResources(Me.Lbl_RecCnt, "Lbl_RecCnt")
        Me.Lbl_RecCnt.Name = "Lbl_RecCnt"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarquéCommeÉtantVérifiéToolStripMenuItem, Me.MarquéLesAvertissementsSélectionnésCommeÉtantNONVÉRIFIÉSToolStripMenuItem, Me.EnvoyerUnMessageÀLemployéToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'MarquéCommeÉtantVérifiéToolStripMenuItem
        '
        Me.MarquéCommeÉtantVérifiéToolStripMenuItem.Name = "MarquéCommeÉtantVérifiéToolStripMenuItem"
        resources.ApplyResources(Me.MarquéCommeÉtantVérifiéToolStripMenuItem, "MarquéCommeÉtantVérifiéToolStripMenuItem")
        '
        'MarquéLesAvertissementsSélectionnésCommeÉtantNONVÉRIFIÉSToolStripMenuItem
        '
        Me.MarquéLesAvertissementsSélectionnésCommeÉtantNONVÉRIFIÉSToolStripMenuItem.Name = "MarquéLesAvertissementsSélectionnésCommeÉtantNONVÉRIFIÉSToolStripMenuItem"
        resources.ApplyResources(Me.MarquéLesAvertissementsSélectionnésCommeÉtantNONVÉRIFIÉSToolStripMenuItem, "MarquéLesAvertissementsSélectionnésCommeÉtantNONVÉRIFIÉSToolStripMenuItem")
        '
        'EnvoyerUnMessageÀLemployéToolStripMenuItem
        '
        Me.EnvoyerUnMessageÀLemployéToolStripMenuItem.Name = "EnvoyerUnMessageÀLemployéToolStripMenuItem"
        resources.ApplyResources(Me.EnvoyerUnMessageÀLemployéToolStripMenuItem, "EnvoyerUnMessageÀLemployéToolStripMenuItem")
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.ChkBox_Verifies)
        Me.GroupBox1.Controls.Add(Me.ChkBox_NonVerifies)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech5)
        Me.GroupBox1.Controls.Add(Me.Txt_Rech4)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech5)
        Me.GroupBox1.Controls.Add(Me.LblAff_Rech4)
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
        'ChkBox_Verifies
        '
        resources.ApplyResources(Me.ChkBox_Verifies, "ChkBox_Verifies")
        Me.ChkBox_Verifies.BackColor = System.Drawing.Color.LawnGreen
        Me.ChkBox_Verifies.Name = "ChkBox_Verifies"
        Me.ChkBox_Verifies.UseVisualStyleBackColor = False
        '
        'ChkBox_NonVerifies
        '
        resources.ApplyResources(Me.ChkBox_NonVerifies, "ChkBox_NonVerifies")
        Me.ChkBox_NonVerifies.Checked = True
        Me.ChkBox_NonVerifies.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBox_NonVerifies.Name = "ChkBox_NonVerifies"
        Me.ChkBox_NonVerifies.UseVisualStyleBackColor = True
        '
        'Txt_Rech5
        '
        resources.ApplyResources(Me.Txt_Rech5, "Txt_Rech5")
        Me.Txt_Rech5.Name = "Txt_Rech5"
        '
        'Txt_Rech4
        '
        resources.ApplyResources(Me.Txt_Rech4, "Txt_Rech4")
        Me.Txt_Rech4.Name = "Txt_Rech4"
        '
        'LblAff_Rech5
        '
        resources.ApplyResources(Me.LblAff_Rech5, "LblAff_Rech5")
        Me.LblAff_Rech5.Name = "LblAff_Rech5"
        '
        'LblAff_Rech4
        '
        resources.ApplyResources(Me.LblAff_Rech4, "LblAff_Rech4")
        Me.LblAff_Rech4.Name = "LblAff_Rech4"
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
        'btnMarquerVerifie
        '
        resources.ApplyResources(Me.btnMarquerVerifie, "btnMarquerVerifie")
        Me.btnMarquerVerifie.Name = "btnMarquerVerifie"
        Me.btnMarquerVerifie.UseVisualStyleBackColor = True
        '
        'btnMarquerNonVerifie
        '
        resources.ApplyResources(Me.btnMarquerNonVerifie, "btnMarquerNonVerifie")
        Me.btnMarquerNonVerifie.Name = "btnMarquerNonVerifie"
        Me.btnMarquerNonVerifie.UseVisualStyleBackColor = True
        '
        'btnSupprimer
        '
        resources.ApplyResources(Me.btnSupprimer, "btnSupprimer")
        Me.btnSupprimer.Name = "btnSupprimer"
        Me.btnSupprimer.UseVisualStyleBackColor = True
        '
        'btnEnvoiMessage
        '
        resources.ApplyResources(Me.btnEnvoiMessage, "btnEnvoiMessage")
        Me.btnEnvoiMessage.Name = "btnEnvoiMessage"
        Me.btnEnvoiMessage.UseVisualStyleBackColor = True
        '
        'btnQuitter
        '
        resources.ApplyResources(Me.btnQuitter, "btnQuitter")
        Me.btnQuitter.BackColor = System.Drawing.Color.Transparent
        Me.btnQuitter.Name = "btnQuitter"
        Me.btnQuitter.UseVisualStyleBackColor = False
        '
        'Frm_Avertissements
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnQuitter)
        Me.Controls.Add(Me.btnEnvoiMessage)
        Me.Controls.Add(Me.btnSupprimer)
        Me.Controls.Add(Me.btnMarquerNonVerifie)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnMarquerVerifie)
        Me.Controls.Add(Me.Lbl_RecCnt)
        Me.Controls.Add(Me.DataGridView1)
        Me.KeyPreview = True
        Me.Name = "Frm_Avertissements"
        Me.ShowInTaskbar = False

        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_RecCnt As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_Rech5 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech4 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech5 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech4 As System.Windows.Forms.Label
    Friend WithEvents Txt_Rech3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech0 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech3 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech1 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech0 As System.Windows.Forms.Label
    Friend WithEvents ChkBox_Verifies As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox_NonVerifies As System.Windows.Forms.CheckBox
    Friend WithEvents btnMarquerVerifie As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MarquéCommeÉtantVérifiéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnvoyerUnMessageÀLemployéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarquéLesAvertissementsSélectionnésCommeÉtantNONVÉRIFIÉSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMarquerNonVerifie As System.Windows.Forms.Button
    Friend WithEvents btnSupprimer As System.Windows.Forms.Button
    Friend WithEvents btnEnvoiMessage As System.Windows.Forms.Button
    Friend WithEvents btnQuitter As System.Windows.Forms.Button
#End Region

End Class
