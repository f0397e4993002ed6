''' <summary>
''' Mécanique commune des feuilles de liste et des feuilles *AjoutModif: chaque feuille décrit ses
''' champs par des tableaux parallèles (sChampsGrid, sChampsFeuille, sChampsRecherche,
''' sChampsEditable, ...) que ces fonctions changent en SQL.
''' </summary>
Module ClsObjetStd

    ''' <summary>
    ''' SELECT des nb premiers champs puis de la clé champsRef, pour l'enregistrement NoSeq. La clé
    ''' vient juste après les champs: l'appelant la relit à l'ordinal nb.
    ''' </summary>
    Public Function RetQuerySelonNoSeq(ByVal NoSeq As Object, Optional ByVal nb As Integer = 0, Optional ByVal sChamps() As String = Nothing, Optional ByVal sTable As String = "", Optional ByVal sChampsRef As String = "") As String
        Dim s As String = "SELECT "
        For i As Integer = 0 To nb - 1
            s &= sChamps(i) & ", "
        Next
        Return s & sChampsRef & " FROM " & sTable & " WHERE " & sChampsRef & " = " & CLng(NoSeq).ToString
    End Function

    ''' <summary>
    ''' SELECT des nb champs de la grille suivis de la clé (colonne cachée nb), sans WHERE:
    ''' l'appelant ajoute RetClauseWHERESelonRech.
    ''' </summary>
    Public Function RetQueryGridSelonRech(ByVal nb As Integer, ByVal sChampsGrid() As String, ByVal sTable As String, ByVal sChampsRef As String) As String
        Dim s As String = "SELECT "
        For i As Integer = 0 To nb - 1
            s &= sChampsGrid(i) & ", "
        Next
        Return s & sChampsRef & " FROM " & sTable
    End Function

    ''' <summary>
    ''' " WHERE 1=1" suivi d'un " AND UPPER(champ) LIKE 'texte%'" par case de recherche remplie
    ''' (textes déjà passés par RetTexteRech), puis sClauseGroupBy. La clause commence toujours par
    ''' WHERE, pour que l'appelant puisse ajouter ses propres " AND ...".
    ''' </summary>
    Public Function RetClauseWHERESelonRech(ByVal sTxt_Rech() As String, ByVal nb As Integer, ByVal sChampsRecherche() As String, ByVal sClauseGroupBy As String) As String
        Dim s As String = " WHERE 1=1"
        For i As Integer = 0 To nb - 1
            If sTxt_Rech(i) <> "" Then
                s &= " AND UPPER(" & sChampsRecherche(i) & ") LIKE '" & sTxt_Rech(i) & "%'"
            End If
        Next
        Return s & sClauseGroupBy
    End Function

    ''' <summary>
    ''' Copie chaque case Txt_Rech&lt;i&gt; de grp dans frm.sTxt_Rech(i), apostrophes doublées et "*"
    ''' changé en "%", en majuscules quand bMajuscule est vrai.
    ''' </summary>
    Public Sub RetTexteRech(ByVal frm As Object, ByVal bMajuscule As Boolean, ByVal grp As Control)
        Dim sTxt() As String = frm.sTxt_Rech
        For Each ctl As Control In grp.Controls
            If ctl.Name Like "Txt_Rech*" AndAlso IsNumeric(Mid(ctl.Name, 9)) Then
                Dim i As Integer = CInt(Mid(ctl.Name, 9))
                If i <= UBound(sTxt) Then
                    sTxt(i) = Replace(CheckApos(ctl.Text), "*", "%")
                    If bMajuscule Then sTxt(i) = UCase(sTxt(i))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Liste "f0, f1, ..." des nb champs pour un INSERT, dans l'ordre du tableau (celui des
    ''' valeurs). Avec bSansImages, les champs "image" n'y sont pas, comme les valeurs que les
    ''' feuilles en tirent.
    ''' </summary>
    Public Function RetListeChamps(ByVal nb As Integer, ByVal sChamps() As String, ByVal sTypeChamps() As String, ByVal sPrefixe As String, ByVal bSansImages As Boolean) As String
        Dim s As String = ""
        For i As Integer = 0 To nb - 1
            If Not bSansImages OrElse sTypeChamps(i) <> "image" Then
                If s <> "" Then s &= ", "
                s &= sPrefixe & sChamps(i)
            End If
        Next
        Return s
    End Function

    ''' <summary>
    ''' Cherche dans parent (et ses conteneurs) le contrôle nommé sNom.
    ''' </summary>
    Private Function RetControle(ByVal parent As Control, ByVal sNom As String) As Control
        Dim trouve() As Control = parent.Controls.Find(sNom, True)
        If trouve.Length > 0 Then Return trouve(0)
        Return Nothing
    End Function

    ''' <summary>
    ''' Lit dans les contrôles de frm (Txt_Feuille&lt;i&gt;, DateTimePicker&lt;i&gt;, ComboBox&lt;i&gt;,
    ''' ChkBox&lt;i&gt;, GroupBox&lt;i&gt; de RadioButton&lt;i&gt;_&lt;n&gt;) la valeur SQL de chacun
    ''' des nb champs, selon son type, dans sValEnCours.
    ''' </summary>
    Private Sub RemplirValeursEditables(ByVal frm As Form, ByVal nb As Integer, ByVal sTypeChamps() As String, ByVal sValEnCours() As String)
        For i As Integer = 0 To nb - 1
            Dim sType As String = sTypeChamps(i)
            Dim ctl As Control = RetControle(frm, "Txt_Feuille" & i.ToString)
            If ctl IsNot Nothing Then
                If sType Like "argent*" Or sType Like "nombre*" Then
                    sValEnCours(i) = FormatValMoneyDBase(ctl.Text)
                Else
                    sValEnCours(i) = "'" & CheckApos(ctl.Text) & "'"
                End If
                Continue For
            End If
            Dim dtp As DateTimePicker = TryCast(RetControle(frm, "DateTimePicker" & i.ToString), DateTimePicker)
            If dtp IsNot Nothing Then
                If dtp.ShowCheckBox And Not dtp.Checked Then
                    sValEnCours(i) = "NULL"
                ElseIf sType = "heure" Then
                    sValEnCours(i) = "'" & Format(dtp.Value, "HH:mm") & "'"
                ElseIf sType = "heure:ss" Then
                    sValEnCours(i) = "'" & Format(dtp.Value, "HH:mm:ss") & "'"
                ElseIf sType = "date" Then
                    sValEnCours(i) = FormatDateDBase(dtp.Value, "d")
                Else
                    sValEnCours(i) = FormatDateDBase(dtp.Value, "")
                End If
                Continue For
            End If
            Dim cb As ComboBox = TryCast(RetControle(frm, "ComboBox" & i.ToString), ComboBox)
            If cb IsNot Nothing Then
                If isPieceSel(cb) Then
                    sValEnCours(i) = FormatValMoneyDBase(CType(cb.SelectedItem, ValueDescriptionPair).Value)
                Else
                    sValEnCours(i) = "0"
                End If
                Continue For
            End If
            Dim chk As CheckBox = TryCast(RetControle(frm, "ChkBox" & i.ToString), CheckBox)
            If chk IsNot Nothing Then
                sValEnCours(i) = If(chk.Checked, "1", "0")
                Continue For
            End If
            Dim grp As Control = RetControle(frm, "GroupBox" & i.ToString)
            If grp IsNot Nothing Then
                For Each rb As Control In grp.Controls
                    If TypeOf rb Is RadioButton AndAlso CType(rb, RadioButton).Checked AndAlso rb.Name Like "RadioButton" & i.ToString & "_*" Then
                        sValEnCours(i) = Mid(rb.Name, Len("RadioButton" & i.ToString & "_") + 1)
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Liste des valeurs d'un INSERT, dans l'ordre de RetListeChamps: les nb valeurs lues dans les
    ''' contrôles de frm (gardées dans sValEnCours), puis les nbSpec valeurs spéciales.
    ''' </summary>
    Public Function RetListeValuesINSERT(ByVal frm As Form, ByVal nb As Integer, ByVal nbSpec As Integer, ByVal sTypeChamps() As String, ByVal sValEnCours() As String, ByVal sValSpeciaux() As String) As String
        RemplirValeursEditables(frm, nb, sTypeChamps, sValEnCours)
        Dim s As String = ""
        For i As Integer = 0 To nb - 1
            If s <> "" Then s &= ", "
            s &= sValEnCours(i)
        Next
        For i As Integer = 0 To nbSpec - 1
            If s <> "" Then s &= ", "
            s &= sValSpeciaux(i)
        Next
        Return s
    End Function

    ''' <summary>
    ''' Liste "f0 = v0, f1 = v1, ..." d'un UPDATE ... SET: les nb champs lus dans les contrôles de
    ''' frm, puis les nbSpec champs spéciaux.
    ''' </summary>
    Public Function RetListeValuesUPDATE(ByVal frm As Form, ByVal sChamps() As String, ByVal nb As Integer, ByVal nbSpec As Integer, ByVal sTypeChamps() As String, ByVal sValEnCours() As String, ByVal sValSpeciaux() As String, ByVal sNomSpeciaux() As String) As String
        RemplirValeursEditables(frm, nb, sTypeChamps, sValEnCours)
        Dim s As String = ""
        For i As Integer = 0 To nb - 1
            If s <> "" Then s &= ", "
            s &= sChamps(i) & " = " & sValEnCours(i)
        Next
        For i As Integer = 0 To nbSpec - 1
            If s <> "" Then s &= ", "
            s &= sNomSpeciaux(i) & " = " & sValSpeciaux(i)
        Next
        Return s
    End Function

    ''' <summary>
    ''' Remet en forme le texte d'une case selon son type à la sortie du champ: "argentN" en
    ''' monnaie et "nombreN" en nombre à N décimales, "date" et "heure" selon la culture. Une case
    ''' vide le reste.
    ''' </summary>
    Public Sub FormatString(ByVal Txt As TextBox, ByVal sType As String)
        If Trim(Txt.Text) = "" Then Exit Sub
        If sType Like "argent*" Then
            Txt.Text = Format(RetValeurNumerique(Txt.Text), "c" & Mid(sType, 7, 1))
        ElseIf sType Like "nombre*" Then
            Txt.Text = Format(RetValeurNumerique(Txt.Text), "n" & Mid(sType, 7, 1))
        ElseIf IsDate(Txt.Text) Then
            Select Case sType
                Case "date" : Txt.Text = Format(CDate(Txt.Text), "d")
                Case "heure" : Txt.Text = Format(CDate(Txt.Text), "t")
                Case "heure:ss" : Txt.Text = Format(CDate(Txt.Text), "T")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Au bouton droit, sélectionne la ligne sous le curseur, pour que le menu contextuel agisse
    ''' sur elle.
    ''' </summary>
    Public Sub dgvRightClickSel(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal dgv As DataGridView)
        If e.Button <> MouseButtons.Right Then Exit Sub
        Dim hti As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)
        If hti.RowIndex < 0 Then Exit Sub
        dgv.ClearSelection()
        dgv.Rows(hti.RowIndex).Selected = True
        If hti.ColumnIndex >= 0 Then dgv.CurrentCell = dgv.Rows(hti.RowIndex).Cells(hti.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Vrai quand un élément de la liste est choisi dans la boîte.
    ''' </summary>
    Public Function isPieceSel(ByVal cb As ComboBox) As Boolean
        Return cb.SelectedIndex >= 0
    End Function

End Module
