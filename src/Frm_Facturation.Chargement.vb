Imports TenTec.Windows.iGridLib

Partial Public Class Frm_Facturation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chargement de la feuille à son ouverture: champs de
    ''' la grille, de la feuille et de la recherche, réglages que FormClosing enregistre (cases 5,
    ''' 20-24, 30-33, 38), libellés des états et droits de l'usager. bFormLoadEnCours empêche les
    ''' cases d'état de recharger la grille une fois chacune.
    ''' </summary>
    Private Sub Frm_Facturation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Raised before any state checkbox is assigned further down, and lowered only after
        ' FillLabelsFeuille, just before the one RefreshGrid call that closes this method.
        bFormLoadEnCours = True

        ' All five grid arrays share the size NB_ChampsGrid and the same index per column; the
        ' assignments below reach index 13, so NB_ChampsGrid must be at least 14.
        ReDim sChampsGrid(NB_ChampsGrid - 1)
        ReDim sTitreChampsGrid(NB_ChampsGrid - 1)
        ReDim sChampsTriGrid(NB_ChampsGrid - 1)
        ReDim sTypeChampsGrid(NB_ChampsGrid - 1)
        ReDim LargeurColGrid(NB_ChampsGrid - 1)

        ' The sheet arrays are filled up to index 27 below, so NB_ChampsFeuille must be at least
        ' 28.
        ReDim sChampsFeuille(NB_ChampsFeuille - 1)
        ReDim sTitreChampsFeuille(NB_ChampsFeuille - 1)
        ReDim sTypeChampsFeuille(NB_ChampsFeuille - 1)

        ' The search arrays are filled up to index 8 below, so NB_ChampsRecherche must be at least
        ' 9.
        ReDim sChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sTitreChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sTypeChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sMemChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sTxt_Rech(NB_ChampsRecherche - 1)

        Me.Text = ml_string(2010, "Facturation")

        ' Montants d'une facture: ses lignes (enregistrées à sa création), ses ajustements, puis
        ' les taxes selon son mode de calcul (1: la taxe 2 porte aussi sur la taxe 1).
        Dim sAjustements As String = "(SELECT COALESCE(SUM(ajMontantTotal), 0) FROM AjustementsFacture WHERE ajNoFacture = faNoSeq)"
        ' sAjustements is a correlated subquery on faNoSeq, so these expressions only work in a
        ' query whose FROM contains Factures; COALESCE turns an invoice without adjustments into 0
        ' instead of a NULL that would void the whole sum.
        Dim sSousTotal As String = "CAST(faVendantTemps + faVendantDepenses + faVendantPiecesProjets + " & sAjustements & " AS DOUBLE PRECISION)"
        ' Rates are percentages: a subtotal of 200 at faTaxe1 = 5 gives 200 * 5 / 100 = 10.
        Dim sTaxe1 As String = "(" & sSousTotal & " * faTaxe1 / 100)"
        ' Example with subtotal 100, faTaxe1 = 5 and faTaxe2 = 10: in mode 1, tax 2 is (100 + 5) *
        ' 10 / 100 = 10.5; in any other mode it is 100 * 10 / 100 = 10.
        Dim sTaxe2 As String = "((" & sSousTotal & " + (CASE faModeCalculTaxe WHEN 1 THEN " & sTaxe1 & " ELSE 0 END)) * faTaxe2 / 100)"
        ' Correlated on faNoProjet, so an invoice whose project number matches no row gets NULL
        ' here.
        Dim sProjet As String = "(SELECT pjDescription FROM Projets WHERE pjNoSeq = faNoProjet)"

        ' Colonne 13: l'état, caché, qui donne la couleur de la ligne; la clé faNoSeq suit.
        sChampsGrid(0) = "faNumero"
        sChampsGrid(1) = "faDate"
        sChampsGrid(2) = "clNom"
        sChampsGrid(3) = sProjet & " AS Projet"
        sChampsGrid(4) = "faCustRef"
        sChampsGrid(5) = "faInternalRef"
        sChampsGrid(6) = "faVendantTemps"
        sChampsGrid(7) = "faVendantDepenses"
        sChampsGrid(8) = "faVendantPiecesProjets"
        sChampsGrid(9) = sAjustements & " AS Ajustements"
        sChampsGrid(10) = sSousTotal & " AS SousTotal"
        ' The total repeats the subtotal expression three times, once directly and once inside
        ' each tax; with the figures above in mode 1 it gives 100 + 5 + 10.5 = 115.5.
        sChampsGrid(11) = "(" & sSousTotal & " + " & sTaxe1 & " + " & sTaxe2 & ") AS Total"
        sChampsGrid(12) = "faTerm"
        sChampsGrid(13) = "faEtat"

        ' Titles, types and widths use the same index as sChampsGrid, so inserting a column means
        ' shifting every grid array together.
        sTitreChampsGrid(0) = ml_string(47, "Numéro")
        sTitreChampsGrid(1) = ml_string(468, "Date")
        sTitreChampsGrid(2) = ml_string(497, "Client")
        sTitreChampsGrid(3) = ml_string(587, "Projet")
        sTitreChampsGrid(4) = ml_string(1082, "Réf. client")
        sTitreChampsGrid(5) = ml_string(1083, "Réf. interne")
        sTitreChampsGrid(6) = ml_string(2016, "Main-d'œuvre")
        sTitreChampsGrid(7) = ml_string(2017, "Dépenses")
        sTitreChampsGrid(8) = ml_string(1579, "Pièces")
        sTitreChampsGrid(9) = ml_string(2018, "Ajustements")
        sTitreChampsGrid(10) = ml_string(1087, "Sous-total")
        sTitreChampsGrid(11) = ml_string(1020, "Total")
        sTitreChampsGrid(12) = ml_string(2019, "Terme")
        sTitreChampsGrid(13) = ml_string(835, "État")

        sTypeChampsGrid(0) = "texte"
        sTypeChampsGrid(1) = "date"
        sTypeChampsGrid(2) = "texte"
        sTypeChampsGrid(3) = "texte"
        sTypeChampsGrid(4) = "texte"
        sTypeChampsGrid(5) = "texte"
        sTypeChampsGrid(6) = "argent2"
        sTypeChampsGrid(7) = "argent2"
        sTypeChampsGrid(8) = "argent2"
        sTypeChampsGrid(9) = "argent2"
        sTypeChampsGrid(10) = "argent2"
        sTypeChampsGrid(11) = "argent2"
        sTypeChampsGrid(12) = "texte"
        sTypeChampsGrid(13) = "nombre"

        Dim i As Integer
        For i = 0 To NB_ChampsGrid - 1
            ' Each column's sort expression starts out identical to its select expression,
            ' computed columns included.
            sChampsTriGrid(i) = sChampsGrid(i)
            If sTypeChampsGrid(i) = "date" Then
                ' Width rule: "date" columns get 75, any type starting with "argent" (matched with
                ' Like) gets 85, everything else 100, so columns 6 to 11 get 85 and column 1 gets
                ' 75.
                LargeurColGrid(i) = 75
            ElseIf sTypeChampsGrid(i) Like "argent*" Then
                LargeurColGrid(i) = 85
            Else
                LargeurColGrid(i) = 100
            End If
        Next
        ' These two overrides must stay after the loop, or the loop would reset columns 0 and 2 to
        ' 100.
        LargeurColGrid(0) = 60
        LargeurColGrid(2) = 140

        ' Feuille: 0 à 7 et 27 dans l'onglet Général, 8 à 19 les coordonnées du client, 20 à 26
        ' les montants (GroupBox2). Les libellés 23 et 24, les taux des taxes, ouvrent
        ' Frm_FacturationAjustTaxes.
        sChampsFeuille(0) = "faNumero"
        sChampsFeuille(1) = "faDate"
        sChampsFeuille(2) = "faEtat"
        sChampsFeuille(3) = "faCustRef"
        sChampsFeuille(4) = "faInternalRef"
        sChampsFeuille(5) = "faTerm"
        sChampsFeuille(6) = "faNote"
        ' Same project subquery as grid column 3, so the sheet and the grid show the same text.
        sChampsFeuille(7) = sProjet & " AS Projet"
        sChampsFeuille(8) = "clAdresse"
        sChampsFeuille(9) = "clVille"
        sChampsFeuille(10) = "clProvEtat"
        sChampsFeuille(11) = "clCodePostal"
        sChampsFeuille(12) = "clPays"
        sChampsFeuille(13) = "faCLNom"
        sChampsFeuille(14) = "faCLContact"
        sChampsFeuille(15) = "faCLTel1"
        sChampsFeuille(16) = "faCLTel2"
        sChampsFeuille(17) = "faCLFax"
        sChampsFeuille(18) = "faCLCourriel"
        sChampsFeuille(19) = "faCreeParOrdi"
        sChampsFeuille(20) = "faVendantTemps"
        sChampsFeuille(21) = "faVendantDepenses"
        sChampsFeuille(22) = "faVendantPiecesProjets"
        sChampsFeuille(23) = "faTaxe1"
        sChampsFeuille(24) = "faTaxe2"
        ' The sheet reuses the adjustment and subtotal expressions but carries no total field.
        sChampsFeuille(25) = sAjustements & " AS Ajustements"
        sChampsFeuille(26) = sSousTotal & " AS SousTotal"
        sChampsFeuille(27) = "faFactureATauxFixe"

        sTitreChampsFeuille(0) = ml_string(2011, "Numéro :")
        sTitreChampsFeuille(1) = ml_string(174, "Date :")
        sTitreChampsFeuille(2) = ml_string(2012, "État :")
        sTitreChampsFeuille(3) = ml_string(2013, "Réf. client :")
        sTitreChampsFeuille(4) = ml_string(2014, "Réf. interne :")
        sTitreChampsFeuille(5) = ml_string(2015, "Terme :")
        sTitreChampsFeuille(6) = ml_string(157, "Note :")
        sTitreChampsFeuille(7) = ml_string(521, "Projet :")
        sTitreChampsFeuille(8) = ml_string(145, "Adresse :")
        sTitreChampsFeuille(9) = ml_string(146, "Ville :")
        sTitreChampsFeuille(10) = ml_string(191, "Prov./État :")
        sTitreChampsFeuille(11) = ml_string(149, "Code postal :")
        sTitreChampsFeuille(12) = ml_string(148, "Pays :")
        sTitreChampsFeuille(13) = ml_string(144, "Nom :")
        sTitreChampsFeuille(14) = ml_string(150, "Contacter :")
        sTitreChampsFeuille(15) = ml_string(151, "Tél. #1 :")
        sTitreChampsFeuille(16) = ml_string(152, "Tél. #2 :")
        sTitreChampsFeuille(17) = ml_string(153, "Télécopieur :")
        sTitreChampsFeuille(18) = ml_string(156, "Courriel :")
        sTitreChampsFeuille(19) = ml_string(724, "Créer sur l'ordinateur :")
        sTitreChampsFeuille(20) = ml_string(2020, "Main-d'œuvre :")
        sTitreChampsFeuille(21) = ml_string(2021, "Dépenses :")
        sTitreChampsFeuille(22) = ml_string(2022, "Pièces :")
        ' The two rate fields keep empty titles; the combined tax caption is written to Label5
        ' further down.
        sTitreChampsFeuille(23) = ""
        sTitreChampsFeuille(24) = ""
        sTitreChampsFeuille(25) = ml_string(2023, "Ajustements :")
        sTitreChampsFeuille(26) = ml_string(2024, "Sous-total :")
        sTitreChampsFeuille(27) = ml_string(1260, "Facturation :")

        ' Every field defaults to "texte"; only the fields that differ are overridden below, so a
        ' new text field needs no line here.
        For i = 0 To NB_ChampsFeuille - 1
            sTypeChampsFeuille(i) = "texte"
        Next
        sTypeChampsFeuille(1) = "date"
        sTypeChampsFeuille(2) = "option"
        sTypeChampsFeuille(20) = "argent2"
        sTypeChampsFeuille(21) = "argent2"
        sTypeChampsFeuille(22) = "argent2"
        ' The rates are typed "nombre1", unlike the money amounts around them, which are
        ' "argent2".
        sTypeChampsFeuille(23) = "nombre1"
        sTypeChampsFeuille(24) = "nombre1"
        sTypeChampsFeuille(25) = "argent2"
        sTypeChampsFeuille(26) = "argent2"
        sTypeChampsFeuille(27) = "option"

        ' Textes des champs "option": numéro du champ, valeur en base, texte affiché.
        NB_TotalRadioButtonsFeuille = 7
        ' Second dimension: 0 is the sheet field number, 1 the value stored in the database, 2 the
        ' caption.
        ReDim sListeRadioButtons(NB_TotalRadioButtonsFeuille - 1, 2)
        ' sEtats is reused further down to caption the state checkboxes.
        Dim sEtats() As String = {gLabelEtatFacture1, gLabelEtatFacture2, gLabelEtatFacture3, gLabelEtatFacture4, gLabelEtatFacture5}
        For i = 0 To 4
            ' Field 2 is faEtat, and state i is stored as i, so row 3 means faEtat = 3, shown as
            ' gLabelEtatFacture4.
            sListeRadioButtons(i, 0) = 2
            sListeRadioButtons(i, 1) = i
            sListeRadioButtons(i, 2) = sEtats(i)
        Next
        ' Field 27 is faFactureATauxFixe: 0 for the regular rate, 1 for the fixed rate.
        sListeRadioButtons(5, 0) = 27
        sListeRadioButtons(5, 1) = 0
        sListeRadioButtons(5, 2) = ml_string(2025, "Taux régulier")
        sListeRadioButtons(6, 0) = 27
        sListeRadioButtons(6, 1) = 1
        sListeRadioButtons(6, 2) = ml_string(2026, "Taux fixe")

        ' The number and the date are cast to text, and the project is wrapped in COALESCE, so
        ' every search field is a text expression, which matches the "texte" type given to all of
        ' them below.
        sChampsRecherche(0) = "CAST(faNumero AS VARCHAR(20))"
        sChampsRecherche(1) = "clNom"
        sChampsRecherche(2) = "CAST(faDate AS VARCHAR(30))"
        sChampsRecherche(3) = "COALESCE(" & sProjet & ", '')"
        sChampsRecherche(4) = "faCustRef"
        sChampsRecherche(5) = "faInternalRef"
        sChampsRecherche(6) = "faCLContact"
        sChampsRecherche(7) = "faTerm"
        sChampsRecherche(8) = "faNote"

        ' Titles reuse the sheet's string keys where the field is the same, so both places
        ' translate alike.
        sTitreChampsRecherche(0) = ml_string(2011, "Numéro :")
        sTitreChampsRecherche(1) = ml_string(524, "Client :")
        sTitreChampsRecherche(2) = ml_string(174, "Date :")
        sTitreChampsRecherche(3) = ml_string(521, "Projet :")
        sTitreChampsRecherche(4) = ml_string(2013, "Réf. client :")
        sTitreChampsRecherche(5) = ml_string(2014, "Réf. interne :")
        sTitreChampsRecherche(6) = ml_string(150, "Contacter :")
        sTitreChampsRecherche(7) = ml_string(2015, "Terme :")
        sTitreChampsRecherche(8) = ml_string(157, "Note :")

        ' Every search field starts with empty criteria, both the remembered value and the typed
        ' text.
        For i = 0 To NB_ChampsRecherche - 1
            sTypeChampsRecherche(i) = "texte"
            sMemChampsRecherche(i) = ""
            sTxt_Rech(i) = ""
        Next

        ' FeuilleAjoutModif is set to the default instance of Frm_FacturationAjoutModif.
        FeuilleAjoutModif = Frm_FacturationAjoutModif

        ' Libellés des états (Paramètres); un libellé vide garde celui de la feuille.
        Dim ChkEtats() As CheckBox = {Chk_Etat1, Chk_Etat2, Chk_Etat3, Chk_Etat4, Chk_Etat5}
        ' sFiltres must keep the same order as ChkEtats; Val of "1" checks a box, while "0", an
        ' empty string or other text yields no 1 and leaves it unchecked.
        Dim sFiltres() As String = {gs20EtatFacture1, gs21EtatFacture2, gs22EtatFacture3, gs23EtatFacture4, gs24EtatFacture5}
        For i = 0 To 4
            If sEtats(i) <> "" Then ChkEtats(i).Text = sEtats(i)
            ' Each assignment fires that checkbox's CheckedChanged handler even though the form is
            ' still loading.
            ChkEtats(i).Checked = (Val(sFiltres(i)) = 1)
        Next

        Label5.Text = gLabelTaxe1 & " / " & gLabelTaxe2 & " (%) :"

        ' "date" selects item 1, "employe" item 2, and any other value, empty included, item 0, so
        ' the combo's item order must match.
        If gs5RappProjetGroupePar = "date" Then
            ComboBox1.SelectedIndex = 1
        ElseIf gs5RappProjetGroupePar = "employe" Then
            ComboBox1.SelectedIndex = 2
        Else
            ComboBox1.SelectedIndex = 0
        End If

        ' Same mapping plus "aucun" for item 3; an unknown value falls back to item 0.
        If gs30RappFactureMDOGroupePar = "date" Then
            cmbGroupeMDO.SelectedIndex = 1
        ElseIf gs30RappFactureMDOGroupePar = "employe" Then
            cmbGroupeMDO.SelectedIndex = 2
        ElseIf gs30RappFactureMDOGroupePar = "aucun" Then
            cmbGroupeMDO.SelectedIndex = 3
        Else
            cmbGroupeMDO.SelectedIndex = 0
        End If

        ' A detail box is checked only when its global equals exactly 1.
        chkAffDetailMDO.Checked = (g31RappFactureImpDetailMDO = 1)
        chkAffDetailDEP.Checked = (g32RappFactureImpDetailDEP = 1)
        chkAffDetailAJU.Checked = (g33RappFactureImpDetailAJU = 1)
        chkAffDetailPIECES.Checked = (g38RappFactureImpDetailPIECES = 1)

        ' Niveau 2: consultation seulement; 3: accès complet.
        If gNA_Facturation = 2 Then
            btnAjouter.Enabled = False
            btnModifier.Enabled = False
            btnSupprimer.Enabled = False
        ElseIf gNA_Facturation = 3 Then
            btnAjouter.Enabled = True
            btnModifier.Enabled = True
            btnSupprimer.Enabled = True
        End If

        FillLabelsFeuille()

        bFormLoadEnCours = False

        ' The only list load during loading, made once the state checkboxes already reflect the
        ' stored filters.
        RefreshGrid(True, False, False, True, 0, 0)

    End Sub

    ''' <summary>
    ''' Dépenses de la facture en cours (IGridDEP), comme RefreshIGridCompil pour son temps.
    ''' </summary>
    Public Sub RefreshIGridCompilDepenses(Optional ByVal SelectAll As Integer = 1)
        Dim dt As New DataTable
        ' The rows are filtered by NoSeqEnCours, so it must hold the current invoice's faNoSeq
        ' before this is called; they are sorted by date, then description.
        FillDataGrid(dt, "SELECT depDate, depQte, depDescription, depReference, depVendantUn, depVendant, depNoSeq FROM Depenses WHERE depNoFacture = " & NoSeqEnCours.ToString & " ORDER BY depDate, depDescription")
        ' The grid's column indices below follow the SELECT list order: 0 is depDate through 6,
        ' depNoSeq.
        IGridDEP.FillWithData(dt)

        With IGridDEP
            .RowMode = True
            .ReadOnly = True
            .Header.Cells(0, 0).Value = ml_string(468, "Date")
            ' Standard .NET formats: "d" is the short date, "n2" two decimals, "c" currency in the
            ' current culture.
            .Cols(0).CellStyle.FormatString = "{0:d}"
            .Header.Cells(0, 1).Value = ml_string(1099, "Qté")
            .Cols(1).CellStyle.FormatString = "{0:n2}"
            .Header.Cells(0, 2).Value = ml_string(1098, "Dépense")
            .Header.Cells(0, 3).Value = ml_string(635, "Référence")
            .Header.Cells(0, 4).Value = ml_string(1100, "Montant unitaire")
            .Cols(4).CellStyle.FormatString = "{0:c}"
            .Header.Cells(0, 5).Value = ml_string(965, "Facturé")
            .Cols(5).CellStyle.FormatString = "{0:c}"
            For i As Integer = 0 To 5
                .Header.Cells(0, i).Font = New Font("Tahoma", 8, FontStyle.Bold)
            Next
            .Cols(0).Width = 76
            .Cols(1).Width = 50
            .Cols(2).Width = 220
            .Cols(3).Width = 110
            .Cols(4).Width = 85
            .Cols(5).Width = 85
            ' The last column, depNoSeq, stays in the grid but is hidden.
            .Cols(6).Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Pièces de la facture en cours (IGridPIECES): quantité finale livrée moins retournée.
    ''' </summary>
    Public Sub RefreshIGridCompilPieces(Optional ByVal SelectAll As Integer = 1)
        Dim dt As New DataTable
        ' Sorted by piNumero, which is not itself among the displayed columns.
        FillDataGrid(dt, "SELECT pipDateLivraison, QteFinale, PieceAuLong, pipRefClient, pipVendantUn, VendantTotal, pipNoSeq FROM V_PIECESPROJETS WHERE pipNoFacture = " & NoSeqEnCours.ToString & " ORDER BY piNumero")
        IGridPIECES.FillWithData(dt)

        With IGridPIECES
            .RowMode = True
            .ReadOnly = True
            .Header.Cells(0, 0).Value = ml_string(1587, "Date livraison")
            .Cols(0).CellStyle.FormatString = "{0:d}"
            .Header.Cells(0, 1).Value = ml_string(1586, "Qté. finale")
            .Cols(1).CellStyle.FormatString = "{0:n2}"
            .Header.Cells(0, 2).Value = ml_string(1581, "Pièce")
            .Header.Cells(0, 3).Value = ml_string(1082, "Réf. client")
            .Header.Cells(0, 4).Value = ml_string(1589, "Prix de vente un.")
            ' The unit price takes its decimals from gNbreDecimalePrixPieces; a value of 3 builds
            ' "{0:c3}", while the total column keeps the default currency format.
            .Cols(4).CellStyle.FormatString = "{0:c" & gNbreDecimalePrixPieces.ToString & "}"
            .Header.Cells(0, 5).Value = ml_string(1590, "Prix de vente total")
            .Cols(5).CellStyle.FormatString = "{0:c}"
            For i As Integer = 0 To 5
                .Header.Cells(0, i).Font = New Font("Tahoma", 8, FontStyle.Bold)
            Next
            .Cols(0).Width = 90
            .Cols(1).Width = 70
            .Cols(2).Width = 220
            .Cols(3).Width = 100
            .Cols(4).Width = 85
            .Cols(5).Width = 85
            ' pipNoSeq is kept as the last, hidden column.
            .Cols(6).Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Les taux des taxes de la feuille: double-clic pour changer les taxes et leur mode de calcul
    ''' de la facture choisie.
    ''' </summary>
    Private Sub Lbl_Feuille23_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille23.DoubleClick, Lbl_Feuille24.DoubleClick
        ' Nothing opens when the modify button is disabled, as Load does for access level 2, or
        ' when no invoice row is selected in DataGridView1.
        If Not btnModifier.Enabled Or DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        ' The dialog is modal, so the refresh below only runs after it closes.
        Frm_FacturationAjustTaxes.ShowDialog()
        ' Passing NoSeqEnCours as the last argument carries the current invoice into the refresh,
        ' as after adjustment deletion.
        RefreshGrid(False, False, False, False, 0, NoSeqEnCours)
    End Sub

End Class
