' Hooks two application events. At startup, a language-selection form loads its settings and is
' shown. On an unhandled exception, the user is asked whether to send a report. On Yes, the
' culture, version, date and exception details are joined into one text, shown in an error form,
' and then passed as the body of a mailto link opened through OuvrirPageWeb.
Imports SelsaTor.ML.Windows.Forms
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

            ' The form exists only for this call and is disposed right after it, so nothing holds
            ' it past startup.
            Dim fLanguage As SelectLanguage = New SelectLanguage
            fLanguage.LoadSettingsAndShow(False)
            fLanguage.Dispose()
            fLanguage = Nothing

        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException

            Dim sEmail As String = "support@company.example"

            Dim sGlobalMessage As String

            Dim sButtonClick As String

            Dim sCultureEnCours, sVersion, sDate As String

            Dim sSubject As String

            ' ml_string takes a numeric id and a French default text, and the Yes/No answer
            ' decides whether a report is built at all.
            sButtonClick = CStr(MsgBox(ml_string(1322, "Une erreur s'est produite pendant l'exécution de SelsaTor. Un rapport a été créé. Souhaitez-vous envoyer ce rapport à nos programmeurs afin qu'ils corrigent ce problème le plus rapidement possible?"), MsgBoxStyle.YesNo + MsgBoxStyle.Critical))

            Select Case sButtonClick

                Case vbYes

                    sCultureEnCours = Globalization.CultureInfo.CurrentCulture.EnglishName
                    sVersion = sVersionEnCours
                    sDate = Date.Now.ToString

                    sSubject = ml_string(1323, "Rapport de défaillance - SelsaTor")

                    sGlobalMessage = "Culture : " & sCultureEnCours & "%0A%0aVersion : " & sVersion & "%0A%0aDate : " & sDate & "%0A%0aMessage : " & e.Exception.Message & "%0A%0aSource : " & e.Exception.Source & "%0A%0aTargetSite : " & e.Exception.TargetSite.ToString & "%0A%0aStackTrace : " & e.Exception.StackTrace

                    ' %0A is the URL-encoded line feed, so each field in the mail body starts
                    ' after a blank line.
                    sGlobalMessage = "Culture : " & sCultureEnCours & "%0A%0aVersion : " & sVersion & "%0A%0aDate : " & sDate & "%0A%0aMessage : " & e.Exception.Message & "%0A%0aStackTrace : " & e.Exception.StackTrace

                    Frm_MessageErreur.txtMessage.Text = sGlobalMessage

                    ' ShowDialog blocks until the error form closes, so the mail only opens
                    ' afterwards.
                    Frm_MessageErreur.ShowDialog()

                    ' OuvrirPageWeb throws when no program handles mailto, and the empty Catch
                    ' lets this handler finish anyway.
                    Try

                        ' The subject and body are appended to the mailto link as they stand, and
                        ' only the line breaks were encoded.
                        OuvrirPageWeb("mailto:" & sEmail & "?subject=" & sSubject & "&body=" & sGlobalMessage)

                    Catch ex As Exception

                    End Try

                Case vbNo

            End Select

        End Sub

    End Class

End Namespace
