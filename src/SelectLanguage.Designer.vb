Namespace ML.Windows.Forms

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class SelectLanguage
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
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectLanguage))
            Me.Label1 = New System.Windows.Forms.Label
            Me.lstLangues = New System.Windows.Forms.ListBox
            Me.btnOK = New System.Windows.Forms.Button
            Me.btnAnnuler = New System.Windows.Forms.Button
            Me.SuspendLayout()
            '
            'Label1
            '
            resources.ApplyResources(Me.Label1, "Label1")
            Me.Label1.Name = "Label1"
            '
            'lstLangues
            '
            resources.ApplyResources(Me.lstLangues, "lstLangues")
            Me.lstLangues.Name = "lstLangues"
            '
            'btnOK
            '
            Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
            resources.ApplyResources(Me.btnOK, "btnOK")
            Me.btnOK.Name = "btnOK"
            Me.btnOK.UseVisualStyleBackColor = True
            '
            'btnAnnuler
            '
            Me.btnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
            resources.ApplyResources(Me.btnAnnuler, "btnAnnuler")
            Me.btnAnnuler.Name = "btnAnnuler"
            Me.btnAnnuler.UseVisualStyleBackColor = True
            '
            'SelectLanguage
            '
            Me.AcceptButton = Me.btnOK
            Me.CancelButton = Me.btnAnnuler
            resources.ApplyResources(Me, "$this")
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.Controls.Add(Me.btnAnnuler)
            Me.Controls.Add(Me.btnOK)
            Me.Controls.Add(Me.lstLangues)
            Me.Controls.Add(Me.Label1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "SelectLanguage"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents lstLangues As System.Windows.Forms.ListBox
        Friend WithEvents btnOK As System.Windows.Forms.Button
        Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    End Class

End Namespace
