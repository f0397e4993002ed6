Public Class Frm_About

    Dim CodeActivation As String
    Dim FBReader As OleDb.OleDbDataReader '\ Variable de l'objet Reader

    Private Sub Frm_About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateDataEdition()
        lblVersion.Text = Application.ProductVersion

        lblCopyright.Text = ml_string(792, "Copyright ") & Now.Year & ml_string(793, " - Torvotia Soft - Tous droits réservés")

    End Sub

    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        ' ShowDialog blocks until the activation form closes, so the refresh below reads the table
        ' as it stands afterwards.
        Frm_Activation.ShowDialog()
        UpdateDataEdition()
    End Sub

    Sub UpdateDataEdition()
        LectureFBReader(FBReader, "SELECT rcCodeActivation, rcTorvotiaSoftID FROM ReglesCompil", Nothing)
        'lecture des données 
        FBReader.Read()
        CodeActivation = FBReader.GetString(0)

        lblCodeIdentification.Text = FBReader.GetString(1)

        FBReader.Close()

        ' If Version_Pro_Home matches none of these values, lblEdition keeps whatever text it
        ' already had.
        If Version_Pro_Home = "D" Then
            lblEdition.Text = "Trial Edition"
        End If
        If Version_Pro_Home = "PRO3" Then
            lblEdition.Text = "Pro 3 Edition"
        End If
        If Version_Pro_Home = "PRO10" Then
            lblEdition.Text = "Pro 10 Edition"
        End If
        If Version_Pro_Home = "PRO25" Then
            lblEdition.Text = "Pro 25 Edition"
        End If
        If Version_Pro_Home = "PRO50" Then
            lblEdition.Text = "Pro 50 Edition"
        End If
        If Version_Pro_Home = "PROUNL" Then
            lblEdition.Text = "Pro Unlimited Edition"
        End If

        If Version_Pro_Home = "D" Then
            lblCodeActivation.Text = ml_string(788, "Non activée!")
        Else
            lblCodeActivation.Text = CodeActivation
        End If

    End Sub

End Class
