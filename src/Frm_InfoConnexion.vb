''' <summary>
''' Edits the database server and data path: loading fills the text boxes from the shared globals,
''' and saving copies them back and writes them to config.cfg.
''' </summary>
Public Class Frm_InfoConnexion

    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        gsServeurDBase = txtServeurDBase.Text
        sCheminData = txtCheminData.Text

        ' Entries 14 and 15 of gTablFichier hold these two values, and the whole array is written
        ' back.
        gTablFichier(14) = gsServeurDBase
        gTablFichier(15) = sCheminData
        WriteFile("config.cfg", gTablFichier)

        'On ferme la fenêtre
        Me.Close()

        ' The restart warning appears only when the form was opened from the menu.
        If bProvMenuInfoConnexion Then
            MsgBox(MLString.ml_string(652, "Vous devrez redémarrer le logiciel avant que les modifications ne prennent effet."), MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        ' If cancelled during application startup, the program ends.
        If bProvLoadApp Then
            End
        Else
            'On ferme la fenêtre
            Me.Close()
        End If

    End Sub

    Private Sub Frm_InfoConnexion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtServeurDBase.Text = gsServeurDBase
        txtCheminData.Text = sCheminData
    End Sub


End Class
