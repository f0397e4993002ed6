' Stand-in for the outside multi-language runtime (MlRuntime): the LanguageChanged event that the
' forms subscribe to so that they run ml_UpdateControls when the language changes.
Namespace Global.MlRuntime

    Public Class MlRuntime

        Public Shared Event LanguageChanged()

        ''' <summary>Tells every subscribed form that the interface language has changed.</summary>
        Public Shared Sub RaiseLanguageChanged()
            RaiseEvent LanguageChanged()
        End Sub

    End Class

End Namespace
