Imports System.Data.OleDb
Imports System.Globalization
Imports System.Net.Mail

''' <summary>
''' Services généraux: fichier config.cfg et réglages de ReglesCompil, ouverture de l'usager,
''' calculs d'heures, envoi de messages, pages web et services du système.
''' </summary>
Module Services

    ''' <summary>Nom de l'usager du système, inscrit dans les champs « créé par ».</summary>
    Public ReadOnly Property ComputerUserName As String
        Get
            Return Environment.UserName
        End Get
    End Property

    ' ====================================================================
    ' CONFIG.CFG
    ' ====================================================================

    ''' <summary>
    ''' Chemin d'un fichier du programme: les "\" deviennent le séparateur du système et un nom
    ''' relatif se trouve dans le dossier du programme (sCheminApp).
    ''' </summary>
    Private Function RetCheminFichier(ByVal sFichier As String) As String
        Dim sChemin As String = sFichier.Replace("\"c, IO.Path.DirectorySeparatorChar)
        If Not IO.Path.IsPathRooted(sChemin) Then sChemin = IO.Path.Combine(sCheminApp, sChemin)
        Return sChemin
    End Function

    ''' <summary>
    ''' Relit sFichier dans gTablFichier, une ligne par case, la première ligne allant dans la
    ''' case iLigne; les cases suivantes que le fichier n'a pas sont vidées. Un fichier absent
    ''' laisse gTablFichier tel quel. Avec bChargerGlobales, les cases remplies passent ensuite
    ''' dans leurs réglages (au démarrage: ReadFile("config.cfg", 0, True)).
    ''' </summary>
    Public Sub ReadFile(ByVal sFichier As String, ByVal iLigne As Integer, ByVal bChargerGlobales As Boolean)
        Dim sChemin As String = RetCheminFichier(sFichier)
        If IO.File.Exists(sChemin) Then
            Dim sLignes() As String = IO.File.ReadAllLines(sChemin)
            Dim n As Integer = Math.Max(45, iLigne + sLignes.Length - 1)
            ReDim Preserve gTablFichier(n)
            For k As Integer = iLigne To n
                gTablFichier(k) = If(k - iLigne < sLignes.Length, sLignes(k - iLigne), Nothing)
            Next
        End If
        If bChargerGlobales Then ChargerGlobalesConfig()
    End Sub

    ''' <summary>
    ''' Réécrit sFichier en entier, une case de sLignes par ligne.
    ''' </summary>
    Public Sub WriteFile(ByVal sFichier As String, ByVal sLignes() As String)
        IO.File.WriteAllLines(RetCheminFichier(sFichier), sLignes)
    End Sub

    Private Sub CaseTexte(ByVal iCase As Integer, ByRef sValeur As String)
        If gTablFichier(iCase) <> "" Then sValeur = gTablFichier(iCase)
    End Sub

    Private Sub CaseEntier(ByVal iCase As Integer, ByRef iValeur As Integer)
        If IsNumeric(gTablFichier(iCase)) Then iValeur = CInt(Val(gTablFichier(iCase)))
    End Sub

    ''' <summary>
    ''' Passe chaque case remplie de gTablFichier dans le réglage qui l'écrit; une case vide laisse
    ''' la valeur par défaut. La case 4 (dernier usager) est lue par LoginForm1 elle-même.
    ''' </summary>
    Private Sub ChargerGlobalesConfig()
        If IsDate(gTablFichier(2)) Then g2HreDebutParDefaut = CDate(gTablFichier(2))
        CaseTexte(3, g3DureeTimerAvantVerouillageParDefaut)
        CaseTexte(5, gs5RappProjetGroupePar)
        CaseEntier(6, g6RappProjetAffCout)
        CaseEntier(7, g7RappProjetImpDetail)
        CaseTexte(8, gs8RappTempsEmplPeriode)
        CaseTexte(9, gs9RappTempsEmplTypeRapport)
        CaseTexte(10, gs10RappTempsEmplTypeSel)
        CaseTexte(11, gs11RappTempsClientPeriode)
        CaseTexte(12, gs12RappTempsClientTypeRapport)
        CaseTexte(13, gs13RappTempsClientTypeSel)
        CaseTexte(14, gsServeurDBase)
        CaseTexte(15, sCheminData)
        CaseTexte(16, gs16ChkBox_ProjetsEnCours)
        CaseTexte(17, gs17ChkBox_ProjetsFermes)
        CaseEntier(18, gs18ChkBox_AvertIndNonVerif)
        CaseEntier(19, gs19ChkBox_AvertIndVerif)
        CaseTexte(20, gs20EtatFacture1)
        CaseTexte(21, gs21EtatFacture2)
        CaseTexte(22, gs22EtatFacture3)
        CaseTexte(23, gs23EtatFacture4)
        CaseTexte(24, gs24EtatFacture5)
        CaseEntier(25, g25RappProjetImpDetailDEP)
        CaseEntier(26, g26RappProjetImpCoutDEP)
        CaseEntier(27, g27RappProjetImpMDO)
        CaseEntier(28, g28RappProjetImpDEP)
        CaseTexte(29, gs29RappProjetGroupeParDEP)
        CaseTexte(30, gs30RappFactureMDOGroupePar)
        CaseEntier(31, g31RappFactureImpDetailMDO)
        CaseEntier(32, g32RappFactureImpDetailDEP)
        CaseEntier(33, g33RappFactureImpDetailAJU)
        CaseEntier(35, g35RappProjetImpPIECES)
        CaseEntier(36, g36RappProjetImpDetailPIECES)
        CaseEntier(37, g37RappProjetImpCoutPIECES)
        CaseEntier(38, g38RappFactureImpDetailPIECES)
        CaseEntier(39, g39SplitContainerProjets_SplitterDistance)
        CaseEntier(40, g40LargColonneProjetsGlobal0)
        CaseEntier(41, g41LargColonneProjetsGlobal1)
        CaseEntier(42, g42LargColonneProjetsGlobal2)
        CaseEntier(43, g43LargFenetreProjets)
        CaseEntier(44, g44HautFenetreProjets)
        CaseEntier(45, g45EtatFenetreProjets)
    End Sub

    ' ====================================================================
    ' REGLESCOMPIL
    ' ====================================================================

    ''' <summary>
    ''' Charge au démarrage les réglages de la première ligne de ReglesCompil, dérivés comme
    ''' Frm_Parametres.Enregistrer le fait quand on les change: taxes et leurs libellés, libellés
    ''' des états de facture, expressions SQL du coût, du montant vendu et du numéro de projet,
    ''' décimales des prix, sécurité, et l'édition de la licence comme Frm_Activation la lit.
    ''' </summary>
    Public Sub ChargerReglesCompil()
        Dim rdr As OleDbDataReader = Nothing
        LectureFBReader(rdr, "SELECT rcLabelTaxe1, rcLabelTaxe2, rcTaxe1, rcTaxe2, rcModeCalculTaxe, " &
                             "rcLabelEtatFacture1, rcLabelEtatFacture2, rcLabelEtatFacture3, rcLabelEtatFacture4, rcLabelEtatFacture5, " &
                             "rcVersionExploreStudio, rcModeInsertionTauxFacturation, rcNbreDecimalePrixPieces, rcTypeNoProjet, " &
                             "rcSecuriteActive, rcVISION, rcACTION, rcModeInsertionTemps FROM ReglesCompil")
        If Not rdr.Read() Then
            rdr.Close()
            Exit Sub
        End If
        gLabelTaxe1 = rdr.GetValue(0).ToString
        gLabelTaxe2 = rdr.GetValue(1).ToString
        gTaxe1 = RetValeurNumerique(rdr.GetValue(2)).ToString(CultureInfo.CurrentCulture)
        gTaxe2 = RetValeurNumerique(rdr.GetValue(3)).ToString(CultureInfo.CurrentCulture)
        gModeCalculTaxe = CInt(RetValeurNumerique(rdr.GetValue(4)))
        gLabelEtatFacture1 = rdr.GetValue(5).ToString
        gLabelEtatFacture2 = rdr.GetValue(6).ToString
        gLabelEtatFacture3 = rdr.GetValue(7).ToString
        gLabelEtatFacture4 = rdr.GetValue(8).ToString
        gLabelEtatFacture5 = rdr.GetValue(9).ToString

        gVersionExploreStudio = CInt(RetValeurNumerique(rdr.GetValue(10)))
        gModeInsertionTemps = CInt(RetValeurNumerique(rdr.GetValue(17)))
        If rdr.GetValue(10).ToString = "1" Then
            sChampsCoutEnreg = "etCoutSpecial AS etCout"
            sChampsCoutEnreg2 = "etCoutSpecial"
        Else
            sChampsCoutEnreg = "etCout"
            sChampsCoutEnreg2 = "etCout"
        End If

        gModeInsertionTauxFacturation = rdr.GetValue(11).ToString
        If gModeInsertionTauxFacturation = "2" Then
            gsChampsEtVendant = "etVendantSelonTauxEmpl"
        Else
            gsChampsEtVendant = "etVendant"
        End If

        gNbreDecimalePrixPieces = CInt(RetValeurNumerique(rdr.GetValue(12)))

        If rdr.GetValue(13).ToString = "1" Then
            sChampsProjet2 = "(tpDescrAbr || (CASE CHAR_LENGTH(pjNoProjet) WHEN 1 THEN '00000' || pjNoProjet WHEN 2 THEN '0000' ||  pjNoProjet WHEN 3 THEN '000' || pjNoProjet WHEN 4 THEN '00' || pjNoProjet WHEN 5 THEN '0' || pjNoProjet WHEN 6 THEN pjNoProjet END))"
            sChampsProjet = sChampsProjet2 & "  AS Projet"
            sChampsProjet3 = "Projet"
        Else
            sChampsProjet2 = "pjNumero"
            sChampsProjet = "pjNumero AS Projet"
            sChampsProjet3 = "pjNumero AS Projet"
        End If

        bSecuriteActive = (rdr.GetValue(14).ToString = "1")

        Version_Pro_Home = rdr.GetValue(15).ToString
        If rdr.GetValue(16).ToString = "Poulet" Then
            VersionEssaiXJrs = "0"
        ElseIf rdr.GetValue(16).ToString = "Marteau" Then
            VersionEssaiXJrs = "1"
        End If
        rdr.Close()
    End Sub

    ' ====================================================================
    ' USAGERS
    ' ====================================================================

    ''' <summary>
    ''' Ouvre la session d'un usager: faux quand le nom ou le mot de passe ne correspond à aucun
    ''' usager; sinon les droits de son niveau d'accès passent dans les gNA_*.
    ''' </summary>
    Public Function RetrieveAccessData(ByVal sUsager As String, ByVal sMotPasse As String) As Boolean
        Dim rdr As OleDbDataReader = LectureParam(
            "SELECT naEmployes, naFeuillesTemps, naPostes, naDepartements, naQuarts, naTypeProjets, naProjets, " &
            "naClients, naCouts, naNiveauxAcces, naGestionUsagers, naRapports, naGeneralSettings, naPersonalize, " &
            "naSecurityOptions, naAvertissements, naMessagerie, naFacturation " &
            "FROM Usagers JOIN NiveauxAcces ON usNoNiveauxAcces = naNoSeq WHERE usUsername = ? AND usPassword = ?",
            sUsager, sMotPasse)
        If Not rdr.Read() Then
            rdr.Close()
            Return False
        End If
        gNA_Employes = CInt(rdr.GetValue(0))
        gNA_FeuilleTemps = CInt(rdr.GetValue(1))
        gNA_Postes = CInt(rdr.GetValue(2))
        gNA_Departements = CInt(rdr.GetValue(3))
        gNA_Quarts = CInt(rdr.GetValue(4))
        gNA_TypeProjets = CInt(rdr.GetValue(5))
        gNA_Projets = CInt(rdr.GetValue(6))
        gNA_Clients = CInt(rdr.GetValue(7))
        gNA_Couts = CInt(rdr.GetValue(8))
        gNA_NiveauxAcces = CInt(rdr.GetValue(9))
        gNA_GestionUsagers = CInt(rdr.GetValue(10))
        gNA_Rapports = CInt(rdr.GetValue(11))
        gNA_GeneralSettings = CInt(rdr.GetValue(12))
        gNA_Personalize = CInt(rdr.GetValue(13))
        gNA_SecurityOptions = CInt(rdr.GetValue(14))
        gNA_Avertissements = CInt(rdr.GetValue(15))
        gNA_Messagerie = CInt(rdr.GetValue(16))
        gNA_Facturation = CInt(rdr.GetValue(17))
        rdr.Close()
        Return True
    End Function

    ''' <summary>
    ''' Mode de saisie du temps (1 = durée seulement, 2 = début et fin) de ReglesCompil. Le mode 3
    ''' laisse chaque employé garder le mode de sa dernière entrée (2 s'il n'en a aucune).
    ''' </summary>
    Public Function RetrieveModeInsertionTemps(ByVal NoEmpl As Integer) As Integer
        Dim rdr As OleDbDataReader = Nothing
        LectureFBReader(rdr, "SELECT rcModeInsertionTemps FROM ReglesCompil")
        rdr.Read()
        RetrieveModeInsertionTemps = CInt(rdr.GetValue(0))
        rdr.Close()
        If RetrieveModeInsertionTemps = 3 Then
            RetrieveModeInsertionTemps = 2
            rdr = LectureParam("SELECT FIRST 1 etModeInsertionTemps FROM EnregTemps WHERE etNoEmployes = ? ORDER BY etNoSeq DESC", NoEmpl)
            If rdr.Read() Then RetrieveModeInsertionTemps = CInt(rdr.GetValue(0))
            rdr.Close()
        End If
    End Function

    ' ====================================================================
    ' CALCULS
    ' ====================================================================

    ''' <summary>Arrondi vers le haut: 2,083 donne 3.</summary>
    Public Function roundUp(ByVal x As Double) As Double
        Return Math.Ceiling(x)
    End Function

    ''' <summary>Arrondi vers le bas: 7,42 donne 7.</summary>
    Public Function roundDown(ByVal x As Double) As Double
        Return Math.Floor(x)
    End Function

    ''' <summary>
    ''' Durée en texte "hh:mm:ss" (les heures peuvent dépasser 24): 5400 secondes donnent
    ''' "01:30:00". bFlag n'a aucun effet; tous les appels passent False.
    ''' </summary>
    Public Function ConvIntTime(ByVal iHeures As Integer, ByVal iMinutes As Integer, ByVal dSecondes As Double, ByVal bFlag As Boolean) As String
        Dim lTotal As Long = CLng(Fix(iHeures * 3600.0 + iMinutes * 60.0 + dSecondes))
        Return Format(lTotal \ 3600, "00") & ":" & Format((lTotal Mod 3600) \ 60, "00") & ":" & Format(lTotal Mod 60, "00")
    End Function

    ''' <summary>Nombre total de secondes d'une heure lue en TimeSpan.</summary>
    Public Function ConvTimeIntAsTime(ByVal t As TimeSpan) As Double
        Return t.TotalSeconds
    End Function

    ''' <summary>Lettre de colonne Excel d'un numéro de colonne: 1 = "A", 27 = "AA".</summary>
    Public Function RetLettreSelonChiffre(ByVal iColonne As Integer) As String
        Dim s As String = ""
        Do While iColonne > 0
            s = Chr(65 + (iColonne - 1) Mod 26) & s
            iColonne = (iColonne - 1) \ 26
        Loop
        Return s
    End Function

    ' ====================================================================
    ' SYSTÈME
    ' ====================================================================

    ''' <summary>Format d'heure de l'usager (par exemple "HH:mm:ss"), pris de sa culture.</summary>
    Public Function GetLocaleInfo(ByVal Flag As GetLocaleInfoFlags) As String
        Select Case Flag
            Case GetLocaleInfoFlags.LOCALE_STIMEFORMAT
                Return CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Ouvre sFichier avec son programme par défaut (nShowCmd 3 = fenêtre agrandie). Rend plus de
    ''' 32 quand le programme est lancé, 2 sinon.
    ''' </summary>
    Public Function ShellExecute(ByVal hwnd As Integer, ByVal sOperation As String, ByVal sFichier As String, ByVal sParametres As String, ByVal sRepertoire As String, ByVal nShowCmd As Integer) As Integer
        Try
            ' Mono's shell execution hands a document to no program: xdg-open gets it, as a web page.
            If Environment.OSVersion.Platform = PlatformID.Unix Then OuvrirPageWeb(sFichier) : Return 33
            Dim psi As New ProcessStartInfo(sFichier, sParametres)
            psi.UseShellExecute = True
            psi.Verb = sOperation
            psi.WorkingDirectory = sRepertoire
            If nShowCmd = 3 Then psi.WindowStyle = ProcessWindowStyle.Maximized
            Process.Start(psi)
            Return 33
        Catch ex As Exception
            Return 2
        End Try
    End Function

    ''' <summary>
    ''' Touches du clavier enfoncées dans les fenêtres du programme, suivies par un filtre de
    ''' messages posé au premier appel de GetAsyncKeyState.
    ''' </summary>
    Private ReadOnly TouchesEnfoncees As New HashSet(Of Integer)
    Private FiltreTouches As FiltreClavier

    Private Class FiltreClavier
        Implements IMessageFilter

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Select Case m.Msg
                Case &H100, &H104 ' WM_KEYDOWN, WM_SYSKEYDOWN
                    TouchesEnfoncees.Add(CInt(m.WParam.ToInt64 And &HFF))
                Case &H101, &H105 ' WM_KEYUP, WM_SYSKEYUP
                    TouchesEnfoncees.Remove(CInt(m.WParam.ToInt64 And &HFF))
            End Select
            Return False
        End Function
    End Class

    ''' <summary>
    ''' État de la touche virtuelle vKey (boutons de la souris, Maj, Ctrl, Alt ou touche du
    ''' clavier): le bit &amp;H8000 est levé tant qu'elle est enfoncée.
    ''' </summary>
    Public Function GetAsyncKeyState(ByVal vKey As Integer) As Short
        If FiltreTouches Is Nothing Then
            FiltreTouches = New FiltreClavier
            Application.AddMessageFilter(FiltreTouches)
        End If
        Dim bEnfoncee As Boolean
        Select Case vKey
            Case 1 : bEnfoncee = (Control.MouseButtons And MouseButtons.Left) <> 0
            Case 2 : bEnfoncee = (Control.MouseButtons And MouseButtons.Right) <> 0
            Case 4 : bEnfoncee = (Control.MouseButtons And MouseButtons.Middle) <> 0
            Case 5 : bEnfoncee = (Control.MouseButtons And MouseButtons.XButton1) <> 0
            Case 6 : bEnfoncee = (Control.MouseButtons And MouseButtons.XButton2) <> 0
            Case &H10, &HA0, &HA1 : bEnfoncee = (Control.ModifierKeys And Keys.Shift) <> 0
            Case &H11, &HA2, &HA3 : bEnfoncee = (Control.ModifierKeys And Keys.Control) <> 0
            Case &H12, &HA4, &HA5 : bEnfoncee = (Control.ModifierKeys And Keys.Alt) <> 0
            Case Else : bEnfoncee = TouchesEnfoncees.Contains(vKey)
        End Select
        Return If(bEnfoncee, &H8000S, 0S)
    End Function

    ''' <summary>
    ''' Envoie un message texte par courriel (passerelle SMS de l'opérateur: sA est le numéro suivi
    ''' du domaine de l'opérateur) par le serveur SMTP des réglages, "hôte" ou "hôte:port". Un
    ''' échec est signalé avec le destinataire et rend Faux.
    ''' </summary>
    Public Function SendSMS(ByVal sA As String, ByVal sDe As String, ByVal sSujet As String, ByVal sServeurSMTP As String, ByVal sMessage As String, ByVal sDestinataire As String) As Boolean
        Try
            Dim sHote As String = sServeurSMTP
            Dim iPort As Integer = 25
            Dim p As Integer = sServeurSMTP.LastIndexOf(":"c)
            If p > 0 AndAlso IsNumeric(sServeurSMTP.Substring(p + 1)) Then
                sHote = sServeurSMTP.Substring(0, p)
                iPort = CInt(sServeurSMTP.Substring(p + 1))
            End If
            Using client As New SmtpClient(sHote, iPort)
                client.Send(New MailMessage(sDe, sA, sSujet, sMessage))
            End Using
            Return True
        Catch ex As Exception
            MsgBox("Le message n'a pas pu être envoyé à l'employé " & sDestinataire & " (" & sA & "): " & ex.Message, MsgBoxStyle.Exclamation, "Erreur")
            Return False
        End Try
    End Function

    ' ====================================================================
    ' PAGES WEB
    ' ====================================================================

    ''' <summary>
    ''' Ouvre sURL dans le navigateur. Sous Mono, Process.Start d'une adresse ne lance aucun
    ''' programme: xdg-open la reçoit.
    ''' </summary>
    Public Sub OuvrirPageWeb(ByVal sURL As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & sURL.Replace("""", "%22") & """")
        Else
            Process.Start(sURL)
        End If
    End Sub

    ''' <summary>Page web de commande du logiciel.</summary>
    Public Sub GotoOrderPage()
        OuvrirPageWeb("http://www." & gURL_NomDomaine)
    End Sub

    Public Sub TutorialTimesheet()
        OuvrirPageWeb("http://www.help-portal.example/help/fr/tutoriel_feuilles_temps.htm")
    End Sub

    Public Sub TutorialInvoices()
        OuvrirPageWeb("http://www.help-portal.example/help/fr/tutoriel_factures.htm")
    End Sub

    Public Sub TutorialProject()
        OuvrirPageWeb("http://www.help-portal.example/help/fr/tutoriel_projet.htm")
    End Sub

    Public Sub TutorialProjectGroups()
        OuvrirPageWeb("http://www.help-portal.example/help/fr/tutoriel_groupes_projets.htm")
    End Sub

    Public Sub TutorialMessages()
        OuvrirPageWeb("http://www.help-portal.example/help/fr/tutoriel_messages.htm")
    End Sub

    Public Sub TutorialSecurityFeatures()
        OuvrirPageWeb("http://www.help-portal.example/help/fr/tutoriel_securite.htm")
    End Sub

End Module
