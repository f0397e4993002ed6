''' <summary>
''' Enregistrement en cours d'édition, passé d'une feuille de liste à sa feuille d'édition, et
''' heure de début proposée par la feuille de temps. Quelques feuilles les nomment Module1.xxx.
''' </summary>
Module Module1

    ''' <summary>Clé de l'enregistrement édité (0 pour un ajout).</summary>
    Public gNoSeqEnCours As Long
    ''' <summary>1 = modifier, 2 = ajouter.</summary>
    Public gActionEnCours As Integer
    ''' <summary>Heure de début proposée pour une nouvelle entrée de temps (config.cfg, case 2).</summary>
    Public g2HreDebutParDefaut As Date

End Module
