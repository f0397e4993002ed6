''' <summary>
''' Petits types communs: élément de liste déroulante, modes d'action des feuilles d'édition et
''' constantes.
''' </summary>
Module Classes

    ''' <summary>
    ''' Élément d'une ComboBox: la boîte affiche la description (ToString) et le code lit Value.
    ''' </summary>
    Public Class ValueDescriptionPair
        Public Value As Object
        Private ReadOnly sDescription As String

        Public Sub New(ByVal Value As Object, ByVal Description As String)
            Me.Value = Value
            sDescription = Description
        End Sub

        Public Overrides Function ToString() As String
            Return sDescription
        End Function
    End Class

    ''' <summary>
    ''' Mode de Frm_REVAjoutModif (gActionREVEnCours).
    ''' </summary>
    Public Enum e_Action
        Modification = 1
        Ajout = 2
    End Enum

    ''' <summary>
    ''' Mode de Frm_AjustementsAjoutModif (gActionAJEnCours).
    ''' </summary>
    Public Enum enumActionAJ
        Modifier = 1
        Ajouter = 2
    End Enum

    ''' <summary>
    ''' Nombre de champs présents dans la feuille des ajustements (NB_ChampsEditable de
    ''' Frm_AjustementsAjoutModif), passé à RetQuerySelonNoSeq.
    ''' </summary>
    Public Enum enumQuerySelonNoSeq
        Pres = 3
    End Enum

    ''' <summary>
    ''' Renseignement de culture demandé à GetLocaleInfo.
    ''' </summary>
    Public Enum GetLocaleInfoFlags
        LOCALE_STIMEFORMAT = &H1003
    End Enum

    ''' <summary>
    ''' Valeurs de gActionEnCours: 1 = modifier, 2 = ajouter.
    ''' </summary>
    Public Const gACTION_MODIF As Integer = 1
    Public Const gACTION_AJOUT As Integer = 2

End Module
