Option Strict Off
Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' Génération des factures à taux régulier (Ajouter de Frm_Facturation): choix du client ou du
''' projet, de la période, du regroupement et des valeurs des nouvelles factures, puis
''' Frm_FacturationFinalisation, qui lit les requêtes et valeurs ci-dessous et crée les factures.
''' Seules les lignes pas encore facturées (NoFacture = 0) des projets à taux régulier sont prises.
''' </summary>
Public Class Frm_FacturationAjoutModif

#Region "Variables"

    ''' <summary>
    ''' Lignes à facturer, dans l'ordre de colonnes de Finalisation: case à cocher (AFacturer), date,
    ''' trois colonnes descriptives, sous-total (5), taxe 1, taxe 2, total, clé de la ligne (9). Elles
    ''' finissent dans un WHERE: Finalisation y ajoute " AND ..." sur AFacturer, clNoSeq ou pjNoSeq.
    ''' </summary>
    Public sReqDetailTemps As String = ""
    Public sReqDetailDepenses As String = ""
    Public sReqDetailPieces As String = ""
    ''' <summary>Factures à créer: case à cocher, client, projet, référence, clNoSeq, clé du groupe.</summary>
    Public sReqFactures As String = ""
    ''' <summary>1 = une facture par client, 2 = une facture par projet.</summary>
    Public lGroupeParClientOuProjet As Long = 1
    Public lNoEtatParDefaut As Long = 0
    Public lProchainNoFacture As Long = 1
    Public sReferenceInterne As String = ""

#End Region

#Region "Formulaire"

    Private Sub Frm_FacturationAjoutModif_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Me.Visible Then

            Me.Text = ml_string(2028, "Génération des factures")

            cmbClient.Items.Clear()
            cmbClient.Items.Add(New ValueDescriptionPair(0, ml_string(2036, "(Tous)")))
            Dim rdr As OleDbDataReader = LectureParam("SELECT clNoSeq, clNom FROM Clients ORDER BY clNom")
            Do While rdr.Read()
                cmbClient.Items.Add(New ValueDescriptionPair(rdr.GetValue(0), rdr.GetValue(1).ToString))
            Loop
            rdr.Close()
            cmbClient.SelectedIndex = 0
            RemplirProjets()

            cmbEtat.Items.Clear()
            cmbEtat.Items.Add(New ValueDescriptionPair(0, gLabelEtatFacture1))
            cmbEtat.Items.Add(New ValueDescriptionPair(1, gLabelEtatFacture2))
            cmbEtat.Items.Add(New ValueDescriptionPair(2, gLabelEtatFacture3))
            cmbEtat.Items.Add(New ValueDescriptionPair(3, gLabelEtatFacture4))
            cmbEtat.Items.Add(New ValueDescriptionPair(4, gLabelEtatFacture5))
            cmbEtat.SelectedIndex = 0

            'Période par défaut: le mois en cours
            DateTimePicker2.Value = Now.Date
            DateTimePicker1.Value = New Date(Now.Year, Now.Month, 1)
            RadioButtonClient.Checked = True

            rdr = LectureParam("SELECT rcProchainNoFacture FROM ReglesCompil")
            If rdr.Read() Then txtProchainNoFacture.Text = rdr.GetValue(0).ToString
            rdr.Close()
            txtReferenceInterne.Text = ""

        End If

    End Sub

    'Projets à taux régulier du client choisi (tous les clients: tous les projets)
    Private Sub RemplirProjets()
        Dim rdr As OleDbDataReader
        Dim lNoClient As Long = CLng(CType(cmbClient.SelectedItem, ValueDescriptionPair).Value)
        cmbProjet.Items.Clear()
        cmbProjet.Items.Add(New ValueDescriptionPair(0, ml_string(2036, "(Tous)")))
        If lNoClient = 0 Then
            rdr = LectureParam("SELECT pjNoSeq, pjDescription FROM Projets WHERE pjProjetATauxFixe = 0 ORDER BY pjDescription")
        Else
            rdr = LectureParam("SELECT pjNoSeq, pjDescription FROM Projets WHERE pjProjetATauxFixe = 0 AND pjNoClient = ? ORDER BY pjDescription", lNoClient)
        End If
        Do While rdr.Read()
            cmbProjet.Items.Add(New ValueDescriptionPair(rdr.GetValue(0), rdr.GetValue(1).ToString))
        Loop
        rdr.Close()
        cmbProjet.SelectedIndex = 0
    End Sub

    Private Sub cmbClient_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbClient.SelectionChangeCommitted
        RemplirProjets()
    End Sub

#End Region

#Region "Requêtes"

    'Taxes d'un montant selon le client C (ses taux ou ceux des paramètres), comme Finalisation
    Private Function RetColonnesTaxes(ByVal sMontant As String) As String
        Dim sTaux1 As String = "(CASE C.clTaxeUtilise1 WHEN 0 THEN " & FormatValMoneyDBase(gTaxe1) & " ELSE C.clTaxe1 END)"
        Dim sTaux2 As String = "(CASE C.clTaxeUtilise2 WHEN 0 THEN " & FormatValMoneyDBase(gTaxe2) & " ELSE C.clTaxe2 END)"
        Dim sMode As String = "(CASE C.clModeCalculTaxeUtilise WHEN 0 THEN " & gModeCalculTaxe.ToString & " ELSE C.clModeCalculTaxe END)"
        Dim sTaxe1 As String = "(CAST(" & sMontant & " AS DOUBLE PRECISION) * " & sTaux1 & " / 100)"
        Return sMontant & " AS SousTotal, " & sTaxe1 & " AS Taxe1, ((CAST(" & sMontant & " AS DOUBLE PRECISION) + (CASE " & sMode & " WHEN 1 THEN " & sTaxe1 & " ELSE 0 END)) * " & sTaux2 & " / 100) AS Taxe2"
    End Function

    'Lignes pas encore facturées de la période, des projets à taux régulier (alias V, C et P)
    Private Function RetSource(ByVal sColonnes As String, ByVal sVue As String, ByVal sNoFacture As String, ByVal sDate As String) As String
        Dim lNoClient As Long = CLng(CType(cmbClient.SelectedItem, ValueDescriptionPair).Value)
        Dim lNoProjet As Long = CLng(CType(cmbProjet.SelectedItem, ValueDescriptionPair).Value)
        Dim s As String = "SELECT " & sColonnes & ", V.clNoSeq, V.pjNoSeq FROM " & sVue & " V JOIN Clients C ON C.clNoSeq = V.clNoSeq JOIN Projets P ON P.pjNoSeq = V.pjNoSeq" & _
            " WHERE V." & sNoFacture & " = 0 AND P.pjProjetATauxFixe = 0 AND " & sDate & " BETWEEN " & FormatDateDBase(DateTimePicker1.Value, "d") & " AND " & FormatDateDBase(DateTimePicker2.Value, "d")
        If lNoClient > 0 Then s &= " AND V.clNoSeq = " & lNoClient.ToString
        If lNoProjet > 0 Then s &= " AND V.pjNoSeq = " & lNoProjet.ToString
        Return s
    End Function

    Public Sub RemplirRequetes()
        Dim sTemps As String = RetSource("V.etAFacturer, CAST(V.etDebut AS DATE) AS DateJour, V.NomComplet, V.Activite, V.etDureeDix, " & RetColonnesTaxes("V." & gsChampsEtVendant) & ", V.etNoSeq", _
                                         "V_COMPILTEMPSPROJETS", "etNoFacture", "CAST(V.etDebut AS DATE)")
        Dim sDepenses As String = RetSource("V.depAFacturer, V.depDate, V.depQte, V.depDescription, V.depReference, " & RetColonnesTaxes("V.depVendant") & ", V.depNoSeq", _
                                            "V_DEPENSES", "depNoFacture", "V.depDate")
        Dim sPieces As String = RetSource("V.pipAFacturer, V.pipDateLivraison, V.QteFinale, V.PieceAuLong, V.pipRefInterne || ' / ' || V.pipRefClient AS Reference, " & RetColonnesTaxes("V.VendantTotal") & ", V.pipNoSeq", _
                                          "V_PIECESPROJETS", "pipNoFacture", "V.pipDateLivraison")

        sReqDetailTemps = "SELECT etAFacturer, DateJour, NomComplet, Activite, etDureeDix, SousTotal, Taxe1, Taxe2, SousTotal + Taxe1 + Taxe2 AS Total, etNoSeq FROM (" & sTemps & ") WHERE 1 = 1"
        sReqDetailDepenses = "SELECT depAFacturer, depDate, depQte, depDescription, depReference, SousTotal, Taxe1, Taxe2, SousTotal + Taxe1 + Taxe2 AS Total, depNoSeq FROM (" & sDepenses & ") WHERE 1 = 1"
        sReqDetailPieces = "SELECT pipAFacturer, pipDateLivraison, QteFinale, PieceAuLong, Reference, SousTotal, Taxe1, Taxe2, SousTotal + Taxe1 + Taxe2 AS Total, pipNoSeq FROM (" & sPieces & ") WHERE 1 = 1"

        'Un groupe (client ou projet) par facture, quand il a au moins une ligne à facturer
        Dim sGroupes As String = "SELECT clNoSeq, pjNoSeq FROM (" & sTemps & ") UNION SELECT clNoSeq, pjNoSeq FROM (" & sDepenses & ") UNION SELECT clNoSeq, pjNoSeq FROM (" & sPieces & ")"
        If lGroupeParClientOuProjet = 1 Then
            sReqFactures = "SELECT 1 AS AFacturer, clNom, CAST('' AS VARCHAR(250)) AS Projet, CAST('' AS VARCHAR(50)) AS RefInterne, clNoSeq AS NoSeqClient, clNoSeq AS NoSeq FROM Clients" & _
                " WHERE clNoSeq IN (SELECT clNoSeq FROM (" & sGroupes & ")) ORDER BY clNom"
        Else
            sReqFactures = "SELECT 1 AS AFacturer, clNom, pjDescription, pjNumero, clNoSeq AS NoSeqClient, pjNoSeq AS NoSeq FROM Projets JOIN Clients ON pjNoClient = clNoSeq" & _
                " WHERE pjNoSeq IN (SELECT pjNoSeq FROM (" & sGroupes & ")) ORDER BY clNom, pjDescription"
        End If
    End Sub

#End Region

#Region "Boutons"

    Private Sub btnSuivant_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSuivant.Click
        lGroupeParClientOuProjet = If(RadioButtonProjet.Checked, 2, 1)
        lNoEtatParDefaut = CLng(CType(cmbEtat.SelectedItem, ValueDescriptionPair).Value)
        lProchainNoFacture = CLng(RetValeurNumerique(txtProchainNoFacture.Text))
        sReferenceInterne = txtReferenceInterne.Text
        RemplirRequetes()

        If Not VerifSiReqRetourneEnreg("SELECT COUNT(*) FROM (" & sReqFactures & ")") Then
            MsgBox(ml_string(2038, "Il n'y a rien à facturer pour cette période."), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
            Exit Sub
        End If

        'Finalisation crée les factures, ferme cette feuille et rafraîchit Frm_Facturation
        Frm_FacturationFinalisation.ShowDialog()
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

#End Region

#Region "GESTION MULTILINGUE"

    Private Sub ml_UpdateControls()
        Me.Text = ml_string(2028, "Génération des factures")
        Label1.Text = ml_string(524, "Client :")
        Label2.Text = ml_string(521, "Projet :")
        Label3.Text = ml_string(2029, "Du :")
        Label4.Text = ml_string(2030, "Au :")
        RadioButtonClient.Text = ml_string(2031, "Une facture par client")
        RadioButtonProjet.Text = ml_string(2032, "Une facture par projet")
        Label5.Text = ml_string(2033, "État des factures :")
        Label6.Text = ml_string(2034, "Prochain numéro de facture :")
        Label7.Text = ml_string(2035, "Référence interne :")
        btnSuivant.Text = ml_string(2037, "Suivant")
        btnAnnuler.Text = ml_string(22, "Annuler")
    End Sub

#End Region

    Public Sub New()
        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
        ' Appelée à chaque changement de langue
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Frm_FacturationAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

End Class
