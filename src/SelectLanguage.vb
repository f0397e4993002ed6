Imports System.Globalization

Namespace ML.Windows.Forms

    ''' <summary>
    ''' Choix de la langue de l'interface parmi MLString.SupportedCultures. La langue choisie est
    ''' gardée dans config.cfg (case 1) et reprise aux démarrages suivants.
    ''' </summary>
    Public Class SelectLanguage

        ''' <summary>
        ''' Au démarrage (bAfficher faux), la langue gardée s'applique sans rien demander; la liste
        ''' des langues s'affiche quand aucune n'est gardée, ou depuis Options > Langue (bAfficher
        ''' vrai). La langue retenue devient celle de l'interface et les feuilles ouvertes se
        ''' traduisent (MlRuntime.LanguageChanged). Annuler garde la langue en cours.
        ''' </summary>
        Public Sub LoadSettingsAndShow(ByVal bAfficher As Boolean)
            If Not bAfficher Then ReadFile("config.cfg", 0, False)
            Dim sLangue As String = gTablFichier(1)

            If bAfficher Or Array.IndexOf(SupportedCultures, sLangue) < 0 Then
                lstLangues.Items.Clear()
                For Each s As String In SupportedCultures
                    lstLangues.Items.Add(New CultureInfo(s).NativeName)
                Next
                lstLangues.SelectedIndex = Math.Max(0, Array.IndexOf(SupportedCultures, System.Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName))
                If ShowDialog() <> DialogResult.OK Then Exit Sub

                sLangue = SupportedCultures(lstLangues.SelectedIndex)
                gTablFichier(1) = sLangue
                WriteFile("config.cfg", gTablFichier)
            End If

            ml_UseCulture(New CultureInfo(sLangue))
            MlRuntime.MlRuntime.RaiseLanguageChanged()
        End Sub

        Private Sub lstLangues_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLangues.DoubleClick
            btnOK.PerformClick()
        End Sub

        Private Sub ml_UpdateControls()
            Me.Text = ml_string(1840, "Langue de l'interface")
            Label1.Text = ml_string(1841, "Choisissez la langue :")
            btnAnnuler.Text = ml_string(22, "Annuler")
        End Sub

        Public Sub New()
            InitializeComponent()
            AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        End Sub

        Private Sub SelectLanguage_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
            RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        End Sub

    End Class

End Namespace
