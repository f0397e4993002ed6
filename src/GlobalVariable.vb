''' <summary>
''' État global du programme: réglages de config.cfg, réglages tirés de ReglesCompil, niveaux
''' d'accès de l'usager, et variables de passage entre les feuilles de liste et leurs feuilles
''' d'édition.
''' </summary>
Module GlobalVariable

    ' ====================================================================
    ' CONFIG.CFG: une ligne par case; le chiffre du nom d'un réglage est sa case.
    ' ====================================================================
    Public gTablFichier(45) As String

    ''' <summary>Délai d'inactivité avant verrouillage, en minutes; "0" = jamais.</summary>
    Public g3DureeTimerAvantVerouillageParDefaut As String = "0"
    Public gs5RappProjetGroupePar As String = ""
    Public g6RappProjetAffCout As Integer
    Public g7RappProjetImpDetail As Integer
    Public gs8RappTempsEmplPeriode As String = ""
    Public gs9RappTempsEmplTypeRapport As String = ""
    Public gs10RappTempsEmplTypeSel As String = ""
    Public gs11RappTempsClientPeriode As String = ""
    Public gs12RappTempsClientTypeRapport As String = ""
    Public gs13RappTempsClientTypeSel As String = ""
    ''' <summary>Serveur de la base (case 14) et dossier de TS_DBASE.FDB (case 15).</summary>
    Public gsServeurDBase As String = ""
    Public sCheminData As String = ""
    Public gs16ChkBox_ProjetsEnCours As String = "1"
    Public gs17ChkBox_ProjetsFermes As String = "0"
    Public gs18ChkBox_AvertIndNonVerif As Integer = 1
    Public gs19ChkBox_AvertIndVerif As Integer
    Public gs20EtatFacture1 As String = "1"
    Public gs21EtatFacture2 As String = "1"
    Public gs22EtatFacture3 As String = "1"
    Public gs23EtatFacture4 As String = "1"
    Public gs24EtatFacture5 As String = "1"
    Public g25RappProjetImpDetailDEP As Integer
    Public g26RappProjetImpCoutDEP As Integer
    Public g27RappProjetImpMDO As Integer
    Public g28RappProjetImpDEP As Integer
    Public gs29RappProjetGroupeParDEP As String = ""
    Public gs30RappFactureMDOGroupePar As String = ""
    Public g31RappFactureImpDetailMDO As Integer
    Public g32RappFactureImpDetailDEP As Integer
    Public g33RappFactureImpDetailAJU As Integer
    Public g35RappProjetImpPIECES As Integer
    Public g36RappProjetImpDetailPIECES As Integer
    Public g37RappProjetImpCoutPIECES As Integer
    Public g38RappFactureImpDetailPIECES As Integer
    Public g39SplitContainerProjets_SplitterDistance As Integer
    Public g40LargColonneProjetsGlobal0 As Integer = 80
    Public g41LargColonneProjetsGlobal1 As Integer = 100
    Public g42LargColonneProjetsGlobal2 As Integer = 161
    Public g43LargFenetreProjets As Integer = 1000
    Public g44HautFenetreProjets As Integer = 700
    ''' <summary>0 = fenêtre normale, 1 = agrandie.</summary>
    Public g45EtatFenetreProjets As Integer

    ' ====================================================================
    ' RÉGLAGES TIRÉS DE REGLESCOMPIL (ChargerReglesCompil, Frm_Parametres)
    ' ====================================================================
    Public gLabelTaxe1 As String = ""
    Public gLabelTaxe2 As String = ""
    Public gTaxe1 As String = "0"
    Public gTaxe2 As String = "0"
    Public gModeCalculTaxe As Integer
    ''' <summary>"1" = taux de l'activité (etVendant), "2" = taux de l'employé.</summary>
    Public gModeInsertionTauxFacturation As String = "1"
    Public gLabelEtatFacture1 As String = ""
    Public gLabelEtatFacture2 As String = ""
    Public gLabelEtatFacture3 As String = ""
    Public gLabelEtatFacture4 As String = ""
    Public gLabelEtatFacture5 As String = ""
    Public gNbreDecimalePrixPieces As Integer = 2
    Public gsChampsEtVendant As String = "etVendant"
    Public sChampsCoutEnreg As String = "etCout"
    Public sChampsCoutEnreg2 As String = "etCout"
    ''' <summary>Expressions SQL du numéro de projet, selon rcTypeNoProjet.</summary>
    Public sChampsProjet As String = "pjNumero AS Projet"
    Public sChampsProjet2 As String = "pjNumero"
    Public sChampsProjet3 As String = "pjNumero AS Projet"
    Public bSecuriteActive As Boolean
    ''' <summary>
    ''' Édition de la licence (rcVISION): "D" = essai, "PRO3", "PRO10", "PRO25", "PRO50",
    ''' "PROUNL"; et "1" tant que la copie est en essai (rcACTION).
    ''' </summary>
    Public Version_Pro_Home As String = "D"
    Public VersionEssaiXJrs As String = "1"
    ''' <summary>Fonction propre à un client (montant de dépense des projets); 0 = absente.</summary>
    Public gCust_pelratix As Integer

    ' ====================================================================
    ' NIVEAUX D'ACCÈS DE L'USAGER (1 = refusé, 2 = lecture seule, 3 = complet; pour les feuilles
    ' de temps 2 = NIP demandé, 3 = lecture seule, 4 = complet). Sans sécurité, tout est permis;
    ' RetrieveAccessData les charge à la connexion d'un usager.
    ' ====================================================================
    Public gNA_Employes As Integer = 3
    Public gNA_FeuilleTemps As Integer = 4
    Public gNA_Postes As Integer = 3
    Public gNA_Departements As Integer = 3
    Public gNA_Quarts As Integer = 3
    Public gNA_TypeProjets As Integer = 3
    Public gNA_Projets As Integer = 3
    Public gNA_Clients As Integer = 3
    Public gNA_Couts As Integer = 3
    Public gNA_NiveauxAcces As Integer = 3
    Public gNA_GestionUsagers As Integer = 3
    Public gNA_Rapports As Integer = 3
    Public gNA_GeneralSettings As Integer = 3
    Public gNA_Personalize As Integer = 3
    Public gNA_SecurityOptions As Integer = 3
    Public gNA_Avertissements As Integer = 3
    Public gNA_Messagerie As Integer = 3
    Public gNA_Facturation As Integer = 3
    Public gNA_Fournisseurs As Integer = 3
    Public gNA_ListePiecesMateriel As Integer = 3

    ' ====================================================================
    ' PASSAGE ENTRE LES FEUILLES DE LISTE ET LEURS FEUILLES D'ÉDITION
    ' (action: 1 = modifier, 2 = ajouter)
    ' ====================================================================
    ''' <summary>Champ double-cliqué, que la feuille d'édition met en évidence.</summary>
    Public gChampsAModifier As String = ""
    Public gAnnulation As Boolean
    Public gActionAJEnCours As Integer
    Public gNoSeqAJEnCours As Long
    Public gActionDEPEnCours As Integer
    Public gNoSeqDEPEnCours As Long
    Public gActionDocumentsEnCours As Integer
    Public gNoSeqDocumentsEnCours As Long
    Public gActionImagesEnCours As Integer
    Public gNoSeqImagesEnCours As Long
    Public gActionPiecesProjetsEnCours As Integer
    Public gNoSeqPiecesProjetsEnCours As Long
    Public gActionREVEnCours As Integer
    Public gNoSeqREVEnCours As Long
    Public gActionMessEmplEnCours As Integer
    Public gNoSeqMessEmplEnCours As Long
    ''' <summary>Choix rendus par les feuilles de sélection (9999999 = aucun).</summary>
    Public gNoClientSelEnCours As Long
    Public gNoPieceSelEnCours As Long
    Public gNoFournisseurSelEnCours As Long
    Public gNoDepartementSelEnCours As Long
    Public gNoPosteSelEnCours As Long
    Public gNoQuartSelEnCours As Long
    ''' <summary>Feuille de temps: projet, activité (99999 = aucune), référence, note, NIP.</summary>
    Public gNoProjetEnCours As Long
    Public gNoCodeActiviteEnCours As Integer
    Public gRefEnCours As String = ""
    Public gNoteEnCours As String = ""
    Public gNIPEnCours As String = ""
    Public gbAnnulationAjoutFeuilleTemps As Boolean
    Public gbAnnulationEntreeFeuilleTemps As Boolean
    Public gTabEnCours As Integer

    ' ====================================================================
    ' PROVENANCE DES FEUILLES ET ÉTAT DE LA SESSION
    ' ====================================================================
    ''' <summary>Feuille ouverte pendant le chargement du programme: Annuler quitte.</summary>
    Public bProvLoadApp As Boolean
    Public bProvMainLogin As Boolean
    Public bProvMenuSecurite As Boolean
    Public bProvMenuInfoConnexion As Boolean
    Public bProvFrm_PiecesAjoutModif As Boolean
    Public bProvFrm_PiecesProjetsAjoutModif As Boolean
    ''' <summary>Secondes d'inactivité comptées par Frm_Main, et dernière position de la souris.</summary>
    Public g_TempsVerrouil As Integer
    Public g_MemPositionSouris As Point

    ''' <summary>Dossier du programme, où sont config.cfg, nbackup et le client de mise à jour.</summary>
    Public sCheminApp As String = Application.StartupPath
    Public sVersionEnCours As String = Application.ProductVersion
    Public Const gURL_NomDomaine As String = "software-vendor.example"
    Public Const gEmailSupport As String = "support@software-vendor.example"

End Module
