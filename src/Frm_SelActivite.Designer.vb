<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SelActivite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SelActivite))
        Me.RadBtnActivite0 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite1 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite3 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite2 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite7 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite6 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite5 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite4 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite9 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite8 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite19 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite18 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite17 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite16 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite15 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite14 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite13 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite12 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite11 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite10 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite29 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite28 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite27 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite26 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite25 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite24 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite23 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite22 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite21 = New System.Windows.Forms.RadioButton
        Me.RadBtnActivite20 = New System.Windows.Forms.RadioButton
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'RadBtnActivite0
        '
        resources.ApplyResources(Me.RadBtnActivite0, "RadBtnActivite0")
        Me.RadBtnActivite0.Name = "RadBtnActivite0"
        Me.RadBtnActivite0.TabStop = True
        Me.RadBtnActivite0.UseVisualStyleBackColor = True
        '
        'RadBtnActivite1
        '
        resources.ApplyResources(Me.RadBtnActivite1, "RadBtnActivite1")
        Me.RadBtnActivite1.Name = "RadBtnActivite1"
        Me.RadBtnActivite1.TabStop = True
        Me.RadBtnActivite1.UseVisualStyleBackColor = True
        '
        'RadBtnActivite3
        '
        resources.ApplyResources(Me.RadBtnActivite3, "RadBtnActivite3")
        Me.RadBtnActivite3.Name = "RadBtnActivite3"
        Me.RadBtnActivite3.TabStop = True
        Me.RadBtnActivite3.UseVisualStyleBackColor = True
        '
        'RadBtnActivite2
        '
        resources.ApplyResources(Me.RadBtnActivite2, "RadBtnActivite2")
        Me.RadBtnActivite2.Name = "RadBtnActivite2"
        Me.RadBtnActivite2.TabStop = True
        Me.RadBtnActivite2.UseVisualStyleBackColor = True
        '
        'RadBtnActivite7
        '
        resources.ApplyResources(Me.RadBtnActivite7, "RadBtnActivite7")
        Me.RadBtnActivite7.Name = "RadBtnActivite7"
        Me.RadBtnActivite7.TabStop = True
        Me.RadBtnActivite7.UseVisualStyleBackColor = True
        '
        'RadBtnActivite6
        '
        resources.ApplyResources(Me.RadBtnActivite6, "RadBtnActivite6")
        Me.RadBtnActivite6.Name = "RadBtnActivite6"
        Me.RadBtnActivite6.TabStop = True
        Me.RadBtnActivite6.UseVisualStyleBackColor = True
        '
        'RadBtnActivite5
        '
        resources.ApplyResources(Me.RadBtnActivite5, "RadBtnActivite5")
        Me.RadBtnActivite5.Name = "RadBtnActivite5"
        Me.RadBtnActivite5.TabStop = True
        Me.RadBtnActivite5.UseVisualStyleBackColor = True
        '
        'RadBtnActivite4
        '
        resources.ApplyResources(Me.RadBtnActivite4, "RadBtnActivite4")
        Me.RadBtnActivite4.Name = "RadBtnActivite4"
        Me.RadBtnActivite4.TabStop = True
        Me.RadBtnActivite4.UseVisualStyleBackColor = True
        '
        'RadBtnActivite9
        '
        resources.ApplyResources(Me.RadBtnActivite9, "RadBtnActivite9")
        Me.RadBtnActivite9.Name = "RadBtnActivite9"
        Me.RadBtnActivite9.TabStop = True
        Me.RadBtnActivite9.UseVisualStyleBackColor = True
        '
        'RadBtnActivite8
        '
        resources.ApplyResources(Me.RadBtnActivite8, "RadBtnActivite8")
        Me.RadBtnActivite8.Name = "RadBtnActivite8"
        Me.RadBtnActivite8.TabStop = True
        Me.RadBtnActivite8.UseVisualStyleBackColor = True
        '
        'RadBtnActivite19
        '
        resources.ApplyResources(Me.RadBtnActivite19, "RadBtnActivite19")
        Me.RadBtnActivite19.Name = "RadBtnActivite19"
        Me.RadBtnActivite19.TabStop = True
        Me.RadBtnActivite19.UseVisualStyleBackColor = True
        '
        'RadBtnActivite18
        '
        resources.ApplyResources(Me.RadBtnActivite18, "RadBtnActivite18")
        Me.RadBtnActivite18.Name = "RadBtnActivite18"
        Me.RadBtnActivite18.TabStop = True
        Me.RadBtnActivite18.UseVisualStyleBackColor = True
        '
        'RadBtnActivite17
        '
        resources.ApplyResources(Me.RadBtnActivite17, "RadBtnActivite17")
        Me.RadBtnActivite17.Name = "RadBtnActivite17"
        Me.RadBtnActivite17.TabStop = True
        Me.RadBtnActivite17.UseVisualStyleBackColor = True
        '
        'RadBtnActivite16
        '
        resources.ApplyResources(Me.RadBtnActivite16, "RadBtnActivite16")
        Me.RadBtnActivite16.Name = "RadBtnActivite16"
        Me.RadBtnActivite16.TabStop = True
        Me.RadBtnActivite16.UseVisualStyleBackColor = True
        '
        'RadBtnActivite15
        '
        resources.ApplyResources(Me.RadBtnActivite15, "RadBtnActivite15")
        Me.RadBtnActivite15.Name = "RadBtnActivite15"
        Me.RadBtnActivite15.TabStop = True
        Me.RadBtnActivite15.UseVisualStyleBackColor = True
        '
        'RadBtnActivite14
        '
        resources.ApplyResources(Me.RadBtnActivite14, "RadBtnActivite14")
        Me.RadBtnActivite14.Name = "RadBtnActivite14"
        Me.RadBtnActivite14.TabStop = True
        Me.RadBtnActivite14.UseVisualStyleBackColor = True
        '
        'RadBtnActivite13
        '
        resources.ApplyResources(Me.RadBtnActivite13, "RadBtnActivite13")
        Me.RadBtnActivite13.Name = "RadBtnActivite13"
        Me.RadBtnActivite13.TabStop = True
        Me.RadBtnActivite13.UseVisualStyleBackColor = True
        '
        'RadBtnActivite12
        '
        resources.ApplyResources(Me.RadBtnActivite12, "RadBtnActivite12")
        Me.RadBtnActivite12.Name = "RadBtnActivite12"
        Me.RadBtnActivite12.TabStop = True
        Me.RadBtnActivite12.UseVisualStyleBackColor = True
        '
        'RadBtnActivite11
        '
        resources.ApplyResources(Me.RadBtnActivite11, "RadBtnActivite11")
        Me.RadBtnActivite11.Name = "RadBtnActivite11"
        Me.RadBtnActivite11.TabStop = True
        Me.RadBtnActivite11.UseVisualStyleBackColor = True
        '
        'RadBtnActivite10
        '
        resources.ApplyResources(Me.RadBtnActivite10, "RadBtnActivite10")
        Me.RadBtnActivite10.Name = "RadBtnActivite10"
        Me.RadBtnActivite10.TabStop = True
        Me.RadBtnActivite10.UseVisualStyleBackColor = True
        '
        'RadBtnActivite29
        '
        resources.ApplyResources(Me.RadBtnActivite29, "RadBtnActivite29")
        Me.RadBtnActivite29.Name = "RadBtnActivite29"
        Me.RadBtnActivite29.TabStop = True
        Me.RadBtnActivite29.UseVisualStyleBackColor = True
        '
        'RadBtnActivite28
        '
        resources.ApplyResources(Me.RadBtnActivite28, "RadBtnActivite28")
        Me.RadBtnActivite28.Name = "RadBtnActivite28"
        Me.RadBtnActivite28.TabStop = True
        Me.RadBtnActivite28.UseVisualStyleBackColor = True
        '
        'RadBtnActivite27
        '
        resources.ApplyResources(Me.RadBtnActivite27, "RadBtnActivite27")
        Me.RadBtnActivite27.Name = "RadBtnActivite27"
        Me.RadBtnActivite27.TabStop = True
        Me.RadBtnActivite27.UseVisualStyleBackColor = True
        '
        'RadBtnActivite26
        '
        resources.ApplyResources(Me.RadBtnActivite26, "RadBtnActivite26")
        Me.RadBtnActivite26.Name = "RadBtnActivite26"
        Me.RadBtnActivite26.TabStop = True
        Me.RadBtnActivite26.UseVisualStyleBackColor = True
        '
        'RadBtnActivite25
        '
        resources.ApplyResources(Me.RadBtnActivite25, "RadBtnActivite25")
        Me.RadBtnActivite25.Name = "RadBtnActivite25"
        Me.RadBtnActivite25.TabStop = True
        Me.RadBtnActivite25.UseVisualStyleBackColor = True
        '
        'RadBtnActivite24
        '
        resources.ApplyResources(Me.RadBtnActivite24, "RadBtnActivite24")
        Me.RadBtnActivite24.Name = "RadBtnActivite24"
        Me.RadBtnActivite24.TabStop = True
        Me.RadBtnActivite24.UseVisualStyleBackColor = True
        '
        'RadBtnActivite23
        '
        resources.ApplyResources(Me.RadBtnActivite23, "RadBtnActivite23")
        Me.RadBtnActivite23.Name = "RadBtnActivite23"
        Me.RadBtnActivite23.TabStop = True
        Me.RadBtnActivite23.UseVisualStyleBackColor = True
        '
        'RadBtnActivite22
        '
        resources.ApplyResources(Me.RadBtnActivite22, "RadBtnActivite22")
        Me.RadBtnActivite22.Name = "RadBtnActivite22"
        Me.RadBtnActivite22.TabStop = True
        Me.RadBtnActivite22.UseVisualStyleBackColor = True
        '
        'RadBtnActivite21
        '
        resources.ApplyResources(Me.RadBtnActivite21, "RadBtnActivite21")
        Me.RadBtnActivite21.Name = "RadBtnActivite21"
        Me.RadBtnActivite21.TabStop = True
        Me.RadBtnActivite21.UseVisualStyleBackColor = True
        '
        'RadBtnActivite20
        '
        resources.ApplyResources(Me.RadBtnActivite20, "RadBtnActivite20")
        Me.RadBtnActivite20.Name = "RadBtnActivite20"
        Me.RadBtnActivite20.TabStop = True
        Me.RadBtnActivite20.UseVisualStyleBackColor = True
        '
        'btnAnnuler
        '
        Me.btnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        'Frm_SelActivite
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnuler
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.RadBtnActivite29)
        Me.Controls.Add(Me.RadBtnActivite28)
        Me.Controls.Add(Me.RadBtnActivite27)
        Me.Controls.Add(Me.RadBtnActivite26)
        Me.Controls.Add(Me.RadBtnActivite25)
        Me.Controls.Add(Me.RadBtnActivite24)
        Me.Controls.Add(Me.RadBtnActivite23)
        Me.Controls.Add(Me.RadBtnActivite22)
        Me.Controls.Add(Me.RadBtnActivite21)
        Me.Controls.Add(Me.RadBtnActivite20)
        Me.Controls.Add(Me.RadBtnActivite19)
        Me.Controls.Add(Me.RadBtnActivite18)
        Me.Controls.Add(Me.RadBtnActivite17)
        Me.Controls.Add(Me.RadBtnActivite16)
        Me.Controls.Add(Me.RadBtnActivite15)
        Me.Controls.Add(Me.RadBtnActivite14)
        Me.Controls.Add(Me.RadBtnActivite13)
        Me.Controls.Add(Me.RadBtnActivite12)
        Me.Controls.Add(Me.RadBtnActivite11)
        Me.Controls.Add(Me.RadBtnActivite10)
        Me.Controls.Add(Me.RadBtnActivite9)
        Me.Controls.Add(Me.RadBtnActivite8)
        Me.Controls.Add(Me.RadBtnActivite7)
        Me.Controls.Add(Me.RadBtnActivite6)
        Me.Controls.Add(Me.RadBtnActivite5)
        Me.Controls.Add(Me.RadBtnActivite4)
        Me.Controls.Add(Me.RadBtnActivite3)
        Me.Controls.Add(Me.RadBtnActivite2)
        Me.Controls.Add(Me.RadBtnActivite1)
        Me.Controls.Add(Me.RadBtnActivite0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SelActivite"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadBtnActivite0 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite29 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite28 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite27 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite26 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite25 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite24 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite22 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadBtnActivite20 As System.Windows.Forms.RadioButton
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
