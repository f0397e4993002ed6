Imports System.Data.OleDb

''' <summary>
''' This is the list of job positions with their employee counts. The search box filters by
''' description, and add, edit and delete go through Frm_PostesAjoutModif.
''' </summary>
Public Class Frm_Postes
   Private Const NB_ChampsGrid As Integer = 2
   Dim sChampsGrid(), sTitreChampsGrid(), sChampsTriGrid(),
       sTypeChampsGrid() As String
   Dim LargeurColGrid() As Double
   ''' <summary>
   ''' With 0 fields, the arrays ReDim'd in Load are empty, so RefreshFeuille's field loops do
   ''' nothing. It still reads the record to set NoSeqEnCours and the counter.
   ''' </summary>
   Public Const NB_ChampsFeuille As Integer = 0
   Public sChampsFeuille(), sTitreChampsFeuille(),
              sTypeChampsFeuille() As String
   Public Const NB_ChampsRecherche As Integer = 1
   Dim sChampsRecherche() As String
   Dim sTitreChampsRecherche() As String
   Dim sTypeChampsRecherche() As String
   Dim sMemChampsRecherche() As String
   Public Const NB_GroupeOptions As Integer = 0
   Dim NB_TotalRadioButtonsFeuille As Integer
   Public sListeRadioButtons As Object(,)
   Public sListeGroupeOptions As String(,)
   ''' <summary>
   ''' The LEFT JOIN keeps positions that have no employees, but it repeats a position once per
   ''' employee. sClauseGroupBy folds those rows back to one per poNoSeq, and the employee count
   ''' comes from the subquery in sChampsGrid(1) rather than from the join.
   ''' </summary>
   Public sTable As String = "POSTES LEFT JOIN EMPLOYES ON emNoPoste = poNoSeq"
   Public sTableSeule As String = "POSTES"
   Public sChampsRef As String = "poNoSeq"
   Public sClauseGroupBy As String = " GROUP BY poNoSeq, poDescription"
   Private NB_SelectedRowsEnCours As Integer
   Dim sTablSelectedRows(,) As Integer
   Public NoSeqEnCours As Long
   Public ActionEnCours As Integer
   Dim FeuilleAjoutModif As Form
   Public sTxt_Rech() As String

   Private FBReader As OleDbDataReader
   Dim FbComm As New OleDbCommand

   Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

      '*********************************************************************************************
      ' Initialisation des principaux tableaux pour le fonctionnement de cette forme
      '*********************************************************************************************
      ReDim sChampsGrid(NB_ChampsGrid - 1), sTitreChampsGrid(NB_ChampsGrid - 1), sChampsTriGrid(NB_ChampsGrid - 1),
                  sTypeChampsGrid(NB_ChampsGrid - 1), LargeurColGrid(NB_ChampsGrid - 1),
                  sChampsFeuille(NB_ChampsFeuille - 1), sTitreChampsFeuille(NB_ChampsFeuille - 1),
                  sTypeChampsFeuille(NB_ChampsFeuille - 1), sChampsRecherche(NB_ChampsRecherche - 1),
                  sTitreChampsRecherche(NB_ChampsRecherche - 1), sTypeChampsRecherche(NB_ChampsRecherche - 1),
                  sMemChampsRecherche(NB_ChampsRecherche - 1), sTxt_Rech(NB_ChampsRecherche - 1)
      '**********************************************************************************************************
      ' Section regroupant les champs à afficher dans la correspondance à associer à ses titres et déterminer si
      ' on veut donner ou non la possibilités d'effectuer des tris sur le champ élu par l'utilisateur.
      '**********************************************************************************************************
      sChampsGrid(0) = "poDescription" ' Champ retourné, à des fins internes, par SQL ou encore la chaîne de 
      ' caractères exacte 
      sChampsGrid(1) = "(SELECT COUNT(emNoSeq) FROM Employes WHERE emNoPoste = poNoSeq) AS TotEmpl"
      sTitreChampsGrid(0) = ml_string(43, "Description") ' Titre qui sera affiché à l'utilisateur pour le champ ci-haut 
      sTitreChampsGrid(1) = ml_string(170, "Nbre d'employés")
      '*******************************************************************************************************
      ' Déterminer le format qui sera affiché à l'utilisateur et qui sera appliqué au champ ci-haut. Devra être
      ' = "date" pour les dates et heures ("texte" pour les autres cas.)
      '*******************************************************************************************************
      sTypeChampsGrid(0) = "texte"
      ' Character 7 of the type gives the decimal count. "nombre0" gives "n0", so a count of 1234
      ' shows as "1,234" with no decimals.
      sTypeChampsGrid(1) = "nombre0"
      '*******************************************************************************************************
      ' Déterminer la largeur des colonnes dans la grille, selon le type de champ.
      '*******************************************************************************************************
      For i As Integer = 0 To NB_ChampsGrid - 1
         If sTypeChampsGrid(i) = "texte" Then LargeurColGrid(i) = 180
         If sTypeChampsGrid(i) = "date" Then LargeurColGrid(i) = 80
         If sTypeChampsGrid(i) = "heure" Then LargeurColGrid(i) = 45
         If sTypeChampsGrid(i) = "heure:ss" Then LargeurColGrid(i) = 60
         If sTypeChampsGrid(i) Like "argent*" Then LargeurColGrid(i) = 80
         If sTypeChampsGrid(i) Like "nombre*" Then LargeurColGrid(i) = 80
         If sTypeChampsGrid(i) = "chemin_image" Then LargeurColGrid(i) = 200
      Next
      ' These fixed widths replace the defaults just computed from the type (180 and 80).
      LargeurColGrid(0) = 207
      LargeurColGrid(1) = 69
      '*******************************************
      ' Champ(s) de recherche de l'enregistrement
      '*******************************************
      sChampsRecherche(0) = "poDescription"
      For i As Integer = 0 To NB_ChampsRecherche - 1
         ' Each search field is wrapped in UPPER(...), so "poDescription" becomes
         ' "UPPER(poDescription)" in the WHERE clause.
         sChampsRecherche(i) = "UPPER(" & sChampsRecherche(i) & ")"
      Next
      sTitreChampsRecherche(0) = "Description :"
      sTypeChampsRecherche(0) = "texte"

      '************************************************
      ' Met le titre de la feuille
      '************************************************
      Me.Text = ml_string(241, "Gestion des postes de travail")

      ' One dialog instance serves both adding and editing. gActionEnCours and gNoSeqEnCours tell
      ' it which mode to use and which record.
      FeuilleAjoutModif = Frm_PostesAjoutModif

      '*****************************************************************************************
      ' Appel à une routine qui mettra la bonne description sous les LblAff_Feuille et LblAff_Rech
      ' lesquels seront respectivement cachés ou affichés selon le besoin, à l'Exécution
      '******************************************************************************************
      FillLabelsFeuille()

      ' This runs after the arrays above are filled, because formatting reads the titles, types
      ' and widths. The first row is selected so the detail and counter start filled in.
      RefreshGrid(True, False, False, True)

      ' Level 2 disables editing and level 3 enables it. Any other value leaves the buttons as the
      ' designer set them. ModifierEnreg also checks btnModifier.Enabled, so double-clicking the
      ' grid follows the same rule.
      If gNA_Postes = 2 Then
         btnAjouter.Enabled = False
         btnSupprimer.Enabled = False
         btnModifier.Enabled = False
      ElseIf gNA_Postes = 3 Then
         btnAjouter.Enabled = True
         btnSupprimer.Enabled = True
         btnModifier.Enabled = True
      End If
   End Sub

   ''' <summary>
   ''' KeyPreview is on, so the form sees each key before the search box does. The text is saved
   ''' here so that KeyUp can tell whether the keystroke actually changed it.
   ''' </summary>
   Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
      '***********************************************************************************
      ' Pour savoir si le contenu des champs de recherche a changé
      '***********************************************************************************
      For Each ctl As Control In Me.Controls
         If ctl.Name = "GroupBox1" Then
            For Each CtlDeGroupBox1 As Control In ctl.Controls
               If CtlDeGroupBox1.Name Like "Txt_Rech*" Then
                  For i As Integer = 0 To NB_ChampsRecherche - 1
                     If CtlDeGroupBox1.Name = "Txt_Rech" & i.ToString Then
                        sMemChampsRecherche(i) = CtlDeGroupBox1.Text
                        Exit For
                     End If
                  Next i
               End If
            Next
         End If
      Next
   End Sub

   Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
      '***********************************************************************************
      ' Pour savoir si le contenu des champs de recherche a changé
      '***********************************************************************************
      Dim bTrouveChampModifie As Boolean
      For Each ctl As Control In Me.Controls
         If ctl.Name = "GroupBox1" Then
            For Each CtlDeGroupBox1 As Control In ctl.Controls
               If CtlDeGroupBox1.Name Like "Txt_Rech*" Then
                  For i As Integer = 0 To NB_ChampsRecherche - 1
                     ' Only the focused search box counts, and only when its text differs from the
                     ' KeyDown copy. Arrow keys and Tab do not re-query the database. Box
                     ' "Txt_Rech" & i maps to index i of sMemChampsRecherche.
                     If CtlDeGroupBox1.Name = "Txt_Rech" & i.ToString And CtlDeGroupBox1.Focused And
                                                sMemChampsRecherche(i) <> CtlDeGroupBox1.Text Then
                        RefreshGrid()
                        bTrouveChampModifie = True
                        Exit For
                     End If
                  Next
               End If
               ' One refresh per keystroke is enough, so the scan stops after the first changed
               ' box.
               If bTrouveChampModifie Then Exit For
            Next
         End If
      Next
      bTrouveChampModifie = False
   End Sub

   Public Sub FillLabelsFeuille() ' Sub responsable de remplir les labels de la feuille, à l'exécution, selon le fichier maître
      '*******************************************************************************************
      ' Traitement pour déterminer les descriptions à aller chercher au LblAff_Rech et al.
      '*******************************************************************************************
      ' D'abord les champs de recherche
      FillLblAff_Rech()
      ' Ensuite les champs de la feuille vers la droite
      FillLblAff_Feuille()
   End Sub

   Public Function RetQueryGrid() As String ' Renvoie un Query pour remplir la DBGrid
      ' 1- Fabrique la première partie de la chaîne de caractères
      RetQueryGrid = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)

      ' 2- Ajoute la seconde partie de la chaîne de caractères, c'est-à-dire les clauses WHERE
      RetQueryGrid = RetQueryGrid + RetClauseWHERE()
   End Function

   Public Function RetClauseWHERE() ' Ajoute la seconde partie de la chaîne de caractères, c'est-à-dire les clauses WHERE
      '*******************************************************************************************************
      ' Traitement pour récupérer le texte dans les champs de recherche, à l'exécution
      '*******************************************************************************************************
      RetTexteRech(Me, True, GroupBox1)
      ' The GROUP BY is passed in so that it lands after the WHERE conditions. The joined query
      ' needs it to stay one row per position.
      RetClauseWHERE = RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)
   End Function

   Public Sub FillLblAff_Rech() ' Sub permettant de remplir la partie LblAff_Rech dans les GroupBox, à l'exécution. À 
      ' noter que les GroupBox sont considérés comme des "Control" et dans Me (Form)
      '*******************************************************************************************
      ' Traitement pour déterminer les descriptions à aller chercher au LblAff_Rech et al.
      '*******************************************************************************************
      ' D'abord les champs de recherche
      For Each ctl As Control In Me.Controls
         If ctl.Name = "GroupBox1" Then
            For Each Ctl_DeGroupBox1 As Control In ctl.Controls
               ' Les champs de recherche
               If Ctl_DeGroupBox1.Name Like "LblAff_Rech*" Then
                  For i As Integer = 0 To NB_ChampsRecherche - 1
                     If Ctl_DeGroupBox1.Name Like "LblAff_Rech" & i.ToString Then Ctl_DeGroupBox1.Text = _
                                           sTitreChampsRecherche(i)
                  Next
               End If
            Next
         End If
      Next
   End Sub

   Public Sub FillLblAff_Feuille() ' Sub permettant de remplir la partie LblAff_Feuille de la feuille, à l'exécution.
      '*******************************************************************************************
      ' Traitement pour déterminer les descriptions à aller chercher au LblAff_Feuille
      '*******************************************************************************************
      For Each ctl As Control In Me.Controls
         If ctl.Name Like "LblAff_Feuille*" Then
            For i As Integer = 0 To NB_ChampsFeuille - 1
               If ctl.Name Like "LblAff_Feuille" & i.ToString Then ctl.Text = sTitreChampsFeuille(i)
            Next
         End If
      Next
   End Sub

   Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0) ' Sub responsable de rafraîchir (ou remplir) le DataGridView
      Dim sDeuxiemePartieQuery, sMemNoSeqEnCours As String, DC As DataGridViewColumn,
         NoOrdreTri As Integer, MemNoSeqEnCours As Long, iOrdreDeTri As SortOrder

      ' Mise en mémoire de diverses informations, avant le SORT, tout ça, pour les remettre ensuite
      sDeuxiemePartieQuery = ""
      ' Assigning a new DataTable resets the grid's sort. The column and direction are saved first
      ' so they can be applied again after the reload.
      DC = DataGridView1.SortedColumn
      iOrdreDeTri = DataGridView1.SortOrder
      ' The sort direction is coded as "1" for ascending and "2" for descending. With no sort, the
      ' value stays empty and no re-sort happens.
      If iOrdreDeTri = System.Windows.Forms.SortOrder.Ascending Then
         sDeuxiemePartieQuery = "1"
      ElseIf iOrdreDeTri = System.Windows.Forms.SortOrder.Descending Then
         sDeuxiemePartieQuery = "2"
      End If
      MemNoSeqEnCours = NoSeqEnCours

      Dim dtTable As New DataTable
      FillDataGrid(dtTable, RetQueryGrid) ' Remplir la DataGridView puis voir toutes les valeurs qu'il y a 
      With DataGridView1
         ' à aller chercher

         .DataSource = dtTable

         ' 1- Pour utiliser la fonctionnalité de TRI
         If Not DC Is Nothing Then
            For i As Integer = 0 To .ColumnCount - 1 ' Pour trouver qu'est-ce que la nouvelle datacolumn
               ' The saved column belongs to the previous binding, so the matching column is found
               ' again by name before calling Sort.
               If .Columns(i).Name = DC.Name Then ' qu'il faut sélectionner avant de faire le tri.
                  DC = .Columns(i)
                  Exit For
               End If
            Next

            If sDeuxiemePartieQuery = "1" Then
               .Sort(DC, System.ComponentModel.ListSortDirection.Ascending)
            ElseIf sDeuxiemePartieQuery = "2" Then
               .Sort(DC, System.ComponentModel.ListSortDirection.Descending)
            End If
         End If

         ' 2- Met en format adéquat chacune des colonnes, si demandé. Aussi met les bons titres sur les
         ' colonnes.
         ' Mono makes new columns at each new DataSource (the hidden key column shows again).
         If bMiseEnFormeVisuelle Or .Columns(2).Visible Then
            ' Comme le nombre de colonnes peuvent varier, ne sait jamais s'il y aurait
            ' plus de colonnes que prévu, on indique de lire la colonne créée dans la
            ' requete SQL puisqu'il n'y aura jamais moins de colonnes que prévu, au pire, 
            ' elles seront "hidden".
            For I As Integer = 0 To NB_ChampsGrid - 1
               .Columns(I).HeaderText = sTitreChampsGrid(I)
               If sTypeChampsGrid(I) Like "argent*" Or sTypeChampsGrid(I) Like "nombre*" Then
                  If sTypeChampsGrid(I) Like "argent*" Then
                     ' For example, "argent2" gives "c2", which is currency with two decimals.
                     ' Plain "argent" gives "c", which uses the culture's default.
                     .Columns(I).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(I), 7, 1)
                     .Columns(I).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                  End If
                  If sTypeChampsGrid(I) Like "nombre*" Then
                     .Columns(I).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(I), 7, 1)
                     .Columns(I).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                  End If
               End If
               Select Case sTypeChampsGrid(I)
                  Case "date"
                     .Columns(I).DefaultCellStyle.Format = "d"
                     .Columns(I).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                  Case "heure"
                     .Columns(I).DefaultCellStyle.Format = "t"
                     .Columns(I).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                  Case "heure:ss"
                     .Columns(I).DefaultCellStyle.Format = "T"
                     .Columns(I).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
               End Select
               .Columns(I).Width = LargeurColGrid(I)
            Next

            ' Pour ne pas avoir le numéro de séquence(s) d'afficher
            .Columns(2).Visible = False
         End If

         '3- Permet de rafraîchir visuellement la grille car des données peuvent changer
         ' juste en appuyant sur une flèche ou encore l'ascenseur.
         .RefreshEdit()

         '4- Pour pointer comme il se doit la flèche et les NB_SelectedRows surlignés sur celui cliqué
         If bPointeSurEnregModifie Then
            .ClearSelection()
            For i As Integer = 0 To NB_SelectedRowsEnCours - 1
               ' The selection is restored by row position, not by poNoSeq. It only points at the
               ' same records if the reload keeps the same row order.
               .Rows(sTablSelectedRows(0, i)).Selected = True
            Next i
         End If

         '5- Pour pointer comme il se doit la flèche sur le dernier enreg. inscrit
         If bPointeSurDernierEnreg Then
            .ClearSelection()
            ' This needs at least one row, because an empty grid would index row -1.
            .Rows(.Rows.Count - 1).Selected = True
         End If

         ' 6- Pour pointer sur le premier enreg
         If bPointeSurPremierEnreg And .Rows.Count > 0 Then
            .ClearSelection()
            .Rows(0).Selected = True
         End If

         ' 7- Pour pointer sur l'enreg qui nous intéresse
         If NoRowAPointer > 0 And .RowCount > 0 Then ' Pour pointer comme il se doit la flèche et les 
            ' NB_SelectedRows surlignés
            .ClearSelection()
            ' A row past the end is clamped to the last row. With 4 rows, asking for row 10
            ' selects row 3. A value of 0 means "not requested", so row 0 cannot be targeted this
            ' way.
            If NoRowAPointer <= .RowCount - 1 Then
               .Rows(NoRowAPointer).Selected = True
            Else
               .Rows(.RowCount - 1).Selected = True
            End If
         End If

         If NoSeqAPointer > 0 And .RowCount > 0 Then
            .ClearSelection()
            For i As Integer = 0 To .Rows.Count - 1
               ' This matches on the hidden poNoSeq column, so it finds the record wherever the
               ' sort has moved it.
               If .Rows(i).Cells(2).Value = NoSeqAPointer Then .Rows(i).Selected = True
            Next
         End If

         '8- Pour rendre visible la ligne sélectionnée.
         Try
            ' When nothing is selected, SelectedRows(0) throws, and the scroll is skipped.
            .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
         Catch ex As Exception

         End Try
      End With

      ' Enfin, pour rafraîchir, idéalement, les enregistrements s'affichant sur la feuille. 
      RefreshFeuille()
   End Sub

   Public Sub RefreshFeuille() ' Sub responsable de rafraîchir (REMPLIR) les champs  
      ' de la feuille, selon les informations
      ' contenues dans l'enreg. pointé par le DataGridView
      Dim Lbl_FeuilleEnCours As Label
      Dim lstControlLbl As New List(Of Label)
      Dim Pict_FeuilleEnCours As PictureBox
      Dim lstControlPict As New List(Of PictureBox)
      For Each ctl As Control In Me.Controls
         If TypeOf ctl Is Label And ctl.Name Like "Lbl_Feuille*" Then
            lstControlLbl.Add(ctl)
         ElseIf TypeOf ctl Is PictureBox And ctl.Name Like "PictureBox*" Then
            lstControlPict.Add(ctl)
         End If
      Next

      ' 1- Remplir les enreg. correspondant à la ligne qui est pointée sur le DataGridView
      Dim i, j As Integer
      i = 0
      j = 0
      If DataGridView1.SelectedRows.Count > 0 Then
         ' The detail row is fetched by the poNoSeq in hidden column 2 of the first selected row.
         LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows(0).Cells(2).Value, 0, sChampsFeuille, sTable, sChampsRef), Nothing)
         FBReader.Read()
         For i = 0 To NB_ChampsFeuille - 1
            If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" _
                            Or sTypeChampsFeuille(i) = "texte" Or sTypeChampsFeuille(i) = "date" _
                            Or sTypeChampsFeuille(i) = "heure" Or sTypeChampsFeuille(i) Like "option*" _
                            Or sTypeChampsFeuille(i) = "heure:ss" Or sTypeChampsFeuille(i) = "date/heure" _
                            Or sTypeChampsFeuille(i) = "date/heure:ss" Or sTypeChampsFeuille(i) = "chemin_image" _
                            Or sTypeChampsFeuille(i) = "bool" Then
               For Each Lbl_FeuilleEnCours In lstControlLbl
                  ' "Lbl_Feuille" is 11 characters, so characters 12 and 13 hold the field index.
                  ' "Lbl_Feuille3" gives "3" and "Lbl_Feuille12" gives "12".
                  If Mid(Lbl_FeuilleEnCours.Name, 12, 2) = i.ToString Then
                     Select Case sTypeChampsFeuille(i)
                        Case "texte"
                           Lbl_FeuilleEnCours.Text = FBReader.GetValue(i).ToString
                        Case "date"
                           Lbl_FeuilleEnCours.Text = Format(FBReader.GetDateTime(i), "d")
                        Case "heure"
                           Lbl_FeuilleEnCours.Text = Format(FBReader.GetDateTime(i), "t")
                        Case "heure:ss"
                           Lbl_FeuilleEnCours.Text = Format(FBReader.GetDateTime(i), "T")
                        Case "chemin_image"
                           Lbl_FeuilleEnCours.Text = FBReader.GetValue(i).ToString
                        Case "bool"
                           If FBReader.GetValue(i) = "1" Then
                              Lbl_FeuilleEnCours.Visible = True
                           ElseIf FBReader.GetValue(i) = "0" Then
                              Lbl_FeuilleEnCours.Visible = False
                           End If
                     End Select

                     If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Then
                        If sTypeChampsFeuille(i) Like "argent*" Then
                           Lbl_FeuilleEnCours.Text = Format(FBReader.GetValue(i), "c" & Mid(sTypeChampsFeuille(i), 7, 1))
                        End If
                        If sTypeChampsFeuille(i) Like "nombre*" Then
                           Lbl_FeuilleEnCours.Text = Format(FBReader.GetValue(i), "n" & Mid(sTypeChampsFeuille(i), 7, 1))
                        End If
                        Lbl_FeuilleEnCours.TextAlign = ContentAlignment.MiddleRight
                     End If
                     ' Section réservée pour les RadioButtons, d'où la nécessité de la présence de LblAff_Feuille
                     ' à chacun des RadioButtons
                     If sTypeChampsFeuille(i) Like "option*" Then
                        For j = 0 To NB_TotalRadioButtonsFeuille - 1
                           If sListeRadioButtons(j, 0) = i And sListeRadioButtons(j, 1) = FBReader.GetValue(i) Then
                              Lbl_FeuilleEnCours.Text = sListeRadioButtons(j, 2)
                           End If
                        Next j
                     End If
                     Exit For
                  End If
               Next Lbl_FeuilleEnCours
            End If

            If sTypeChampsFeuille(i) = "image" Then
               For Each Pict_FeuilleEnCours In lstControlPict
                  ' "PictureBox" is 10 characters, so the index starts at character 11.
                  ' "PictureBox4" gives "4".
                  If Mid(Pict_FeuilleEnCours.Name, 11, 2) = i.ToString Then
                     Try
                        Pict_FeuilleEnCours.Image = Image.FromFile(FBReader.GetString(i))
                     Catch
                        Pict_FeuilleEnCours.Image = Nothing
                     End Try
                  End If
               Next Pict_FeuilleEnCours
            End If
         Next i
         ' NoSeqEnCours comes from the first column of this reader. ModifierEnreg sends that value
         ' to the dialog.
         NoSeqEnCours = FBReader.GetValue(0)
         ' For example, the third of ten rows shows "Enreg. 3 de 10".
         Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString
      Else
         ' 2- S'il n'y a aucun enreg. de pointé alors, pour ne pas avoir de résidus de valeur affichée,
         ' effacer tout le contenu de la feuille.
         For i = 0 To NB_ChampsFeuille - 1
            For Each ctl2 As Control In Me.Controls
               If ctl2.Name = "Lbl_Feuille" & i.ToString Then
                  ctl2.Text = ""
                  Exit For
               End If
            Next
         Next
         ' A value of 0 makes ModifierEnreg skip the dialog when no row is selected.
         NoSeqEnCours = 0
         Lbl_RecCnt.Text = ml_string(163, "Aucun")
      End If
   End Sub

   ''' <summary>
   ''' The first pass counts selected rows to size the array, and the second pass records each row's
   ''' index and poNoSeq.
   ''' </summary>
   Public Sub RemplirTabl_sTablSelectedRows() ' Sub responsable de remplir le tableau regroupant toutes les lignes de sélectionnées.
      Dim i, j As Integer

      NB_SelectedRowsEnCours = 0
      For i = 0 To DataGridView1.RowCount - 1
         If DataGridView1.Rows(i).Selected Then NB_SelectedRowsEnCours += 1
      Next

      ' The first dimension holds the grid row index (0) and poNoSeq (1). With no selection, the
      ' second bound is -1, the array is empty, and the fill loop below does nothing.
      ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)

      j = 0
      For i = 0 To DataGridView1.RowCount - 1
         If DataGridView1.Rows(i).Selected Then
            sTablSelectedRows(0, j) = i
            sTablSelectedRows(1, j) = DataGridView1.Rows(i).Cells(2).Value
            j += 1
         End If
      Next i
   End Sub

   Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, _
     ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

      ' The edit dialog receives the field expression of the double-clicked column. For the count
      ' column, that is the subquery text.
      If e.ColumnIndex < 0 Or e.ColumnIndex >= NB_ChampsGrid Then Exit Sub
      gChampsAModifier = sChampsGrid(e.ColumnIndex)
      ModifierEnreg()
   End Sub

   Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp

      ' The detail and counter are refreshed after a click, so they follow the newly selected row.
      RefreshFeuille()
   End Sub

   Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

      ' The same refresh runs after arrow or page keys move the selection.
      RefreshFeuille()
   End Sub

   Public Sub btnModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifier.Click
      ModifierEnreg()
   End Sub

   Public Sub btnAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
      AjouterEnreg()
   End Sub

   Public Sub AjouterEnreg()
      gNoSeqEnCours = 0
      ' 2 means add and 1 means edit. Number 0 tells the dialog there is no existing record.
      gActionEnCours = 2 ' A indiquer, vu que ModifierEnreg indique plutôt 1
      FeuilleAjoutModif.ShowDialog()
   End Sub

   Public Sub ModifierEnreg()
      If Not btnModifier.Enabled Then Exit Sub ' Pour ne pas modifier si jamais l'utilisateur double
      ' clique directement sur la grille

      RemplirTabl_sTablSelectedRows()
      gNoSeqEnCours = NoSeqEnCours
      gActionEnCours = 1
      ' The dialog opens only when a record is selected.
      If gNoSeqEnCours > 0 Then
         FeuilleAjoutModif.ShowDialog()
      End If
   End Sub

   Private Sub btnSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click
      Dim retval As String, ii As Integer
      RemplirTabl_sTablSelectedRows()
      ' Confirmation is asked only when rows are selected. With none selected, the delete loop
      ' below runs zero times.
      If NB_SelectedRowsEnCours > 0 Then
         retval = MsgBox(ml_string(242, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
         Select Case retval
            Case vbNo
               Exit Sub
            Case vbCancel
               Exit Sub
         End Select
      End If

      For ii = 0 To NB_SelectedRowsEnCours - 1
         ' Each selected position is checked on its own. A position is deleted only when the check
         ' on its employees passes, so some rows can be removed while others are kept.
         If VerifSiEnregPeutEtreSupprime("SELECT COUNT(emNoSeq) FROM Employes WHERE emNoPoste = " &
                                         sTablSelectedRows(1, ii), sTablSelectedRows(1, ii), "Postes", "poDescription", "poNoSeq", ml_string(633, "employé")) Then
            ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " &
                         sTablSelectedRows(1, ii))
         End If
      Next

      ' The grid reloads at the old selected index, which RefreshGrid clamps to the new last row.
      ' With one row or fewer, it does a plain reload.
      If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
         RefreshGrid(, , , , DataGridView1.SelectedRows(0).Index)
      Else
         RefreshGrid()
      End If
   End Sub

   Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs)

   End Sub

   Private Sub ml_UpdateControls()
      Me.Text = ml_string(241, "Gestion des postes de travail")
      Me.btnAjouter.Text = ml_string(25, "Ajouter")
      Me.btnModifier.Text = ml_string(27, "Modifier")
      Me.btnSupprimer.Text = ml_string(26, "Supprimer")
      Me.GroupBox1.Text = ml_string(29, "Recherche")
      ' This placeholder lasts until the next RefreshFeuille writes the counter.
      If Visible Then RefreshFeuille()
      Me.LblAff_Rech0.Text = ml_string(43, "Description")

   End Sub

   ''' <summary>
   ''' The subscription keeps the captions in step when the language changes while the form is open.
   ''' </summary>
   Public Sub New()

      ' This call is required by the designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.

      'Bind the Event Handler
      AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

   End Sub

   Private Sub Frm_Postes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
      RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
   End Sub

   Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
      Me.Close()
   End Sub

   Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

   End Sub
End Class
