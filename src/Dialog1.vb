''' <summary>
''' Dimensions des photos de la fenêtre principale (Frm_Main.SetDimensionImages): largeur et
''' espacement en pixels, rendus dans gDialogResult1 et gDialogResult2 quand l'usager accepte.
''' </summary>
Public Class Dialog1

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Les dernières valeurs acceptées, sinon celles du démarrage.
        TextBox1.Text = If(gDialogResult1, "300")
        TextBox2.Text = If(gDialogResult2, "10")
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        gDialogResult1 = TextBox1.Text
        gDialogResult2 = TextBox2.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ml_UpdateControls()
        Me.Text = ml_string(1842, "Dimensions des photos")
        Label1.Text = ml_string(1843, "Largeur des photos (pixels) :")
        Label2.Text = ml_string(1844, "Espacement entre les photos (pixels) :")
        Cancel_Button.Text = ml_string(22, "Annuler")
    End Sub

    Public Sub New()
        InitializeComponent()
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Dialog1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

End Class
