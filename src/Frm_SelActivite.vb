' Lets the user pick one of 30 activity types for the current project before a time sheet entry is
' added. On load, the RadioButtons named RadBtnActivite0 to RadBtnActivite29 are gathered into a
' list ordered by their number. A single query then reads the 30 description columns of the
' project's type, and each button is enabled and labelled only when its column is non-empty. The
' list index is the key shared by button, column and result: OK writes the checked button's index
' to gNoCodeActiviteEnCours. OK and Cancel both set gbAnnulationAjoutFeuilleTemps before closing,
' so the outcome is passed back through those globals.
Imports System.Data
Imports System.Data.OleDb
Imports System

Public Class Frm_SelActivite

    ''' <summary>
    ''' Activity buttons where the index equals the number in the control name; filled once in Load
    ''' and read by the OK handler.
    ''' </summary>
    Private ListeBtnActivite As New List(Of System.Windows.Forms.RadioButton)
    Private btn As RadioButton
    ''' <summary>
    ''' Project number copied from gNoProjetEnCours at load; it is the key of the query.
    ''' </summary>
    Private NoProjetEnCours As Integer

    ''' <summary>
    ''' Orders the buttons first and then reads the project's allowed types, because the second step
    ''' addresses buttons by list index.
    ''' </summary>
    Private Sub Frm_SelActivite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Création de la liste recevant les RadioButtons des types d'activites, dans l'ordre de leurs numeros

        Dim x As Integer = 0
        Dim y As Integer = 0

' Each pass over Me.Controls looks for the one button numbered x. Example: with x = 0, a
' RadBtnActivite3 met first is skipped, then RadBtnActivite0 is added, x becomes 1 and the scan
' restarts. The loop ends on the first pass that finds no button for x, e.g. x = 30 once all 30
' are taken.
Recommencer:
        ' Me.Controls holds only the form's direct children, so the buttons must sit on the form
        ' itself and not inside a container.
        For Each ctl As Control In Me.Controls

            If TypeOf (ctl) Is System.Windows.Forms.RadioButton AndAlso ctl.Name Like "RadBtnActivite*" Then

                ' Each of these skips a button whose number differs from x, so only the button for
                ' the current x gets past them.
                If ctl.Name = "RadBtnActivite0" And Not (x = 0) Then Continue For
                If ctl.Name = "RadBtnActivite1" And Not (x = 1) Then Continue For
                If ctl.Name = "RadBtnActivite2" And Not (x = 2) Then Continue For
                If ctl.Name = "RadBtnActivite3" And Not (x = 3) Then Continue For
                If ctl.Name = "RadBtnActivite4" And Not (x = 4) Then Continue For
                If ctl.Name = "RadBtnActivite5" And Not (x = 5) Then Continue For
                If ctl.Name = "RadBtnActivite6" And Not (x = 6) Then Continue For
                If ctl.Name = "RadBtnActivite7" And Not (x = 7) Then Continue For
                If ctl.Name = "RadBtnActivite8" And Not (x = 8) Then Continue For
                If ctl.Name = "RadBtnActivite9" And Not (x = 9) Then Continue For

                If ctl.Name = "RadBtnActivite10" And Not (x = 10) Then Continue For
                If ctl.Name = "RadBtnActivite11" And Not (x = 11) Then Continue For
                If ctl.Name = "RadBtnActivite12" And Not (x = 12) Then Continue For
                If ctl.Name = "RadBtnActivite13" And Not (x = 13) Then Continue For
                If ctl.Name = "RadBtnActivite14" And Not (x = 14) Then Continue For
                If ctl.Name = "RadBtnActivite15" And Not (x = 15) Then Continue For
                If ctl.Name = "RadBtnActivite16" And Not (x = 16) Then Continue For
                If ctl.Name = "RadBtnActivite17" And Not (x = 17) Then Continue For
                If ctl.Name = "RadBtnActivite18" And Not (x = 18) Then Continue For
                If ctl.Name = "RadBtnActivite19" And Not (x = 19) Then Continue For

                If ctl.Name = "RadBtnActivite20" And Not (x = 20) Then Continue For
                If ctl.Name = "RadBtnActivite21" And Not (x = 21) Then Continue For
                If ctl.Name = "RadBtnActivite22" And Not (x = 22) Then Continue For
                If ctl.Name = "RadBtnActivite23" And Not (x = 23) Then Continue For
                If ctl.Name = "RadBtnActivite24" And Not (x = 24) Then Continue For
                If ctl.Name = "RadBtnActivite25" And Not (x = 25) Then Continue For
                If ctl.Name = "RadBtnActivite26" And Not (x = 26) Then Continue For
                If ctl.Name = "RadBtnActivite27" And Not (x = 27) Then Continue For
                If ctl.Name = "RadBtnActivite28" And Not (x = 28) Then Continue For
                If ctl.Name = "RadBtnActivite29" And Not (x = 29) Then Continue For

                ' Reached by the button numbered x, which is appended at list index x.
                If ctl.Name = "RadBtnActivite0" And x = 0 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite1" And x = 1 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite2" And x = 2 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite3" And x = 3 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite4" And x = 4 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite5" And x = 5 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite6" And x = 6 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite7" And x = 7 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite8" And x = 8 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite9" And x = 9 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite10" And x = 10 Then
                    ListeBtnActivite.Add(ctl)


                ElseIf ctl.Name = "RadBtnActivite11" And x = 11 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite12" And x = 12 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite13" And x = 13 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite14" And x = 14 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite15" And x = 15 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite16" And x = 16 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite17" And x = 17 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite18" And x = 18 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite19" And x = 19 Then
                    ListeBtnActivite.Add(ctl)


                ElseIf ctl.Name = "RadBtnActivite20" And x = 20 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite21" And x = 21 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite22" And x = 22 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite23" And x = 23 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite24" And x = 24 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite25" And x = 25 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite26" And x = 26 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite27" And x = 27 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite28" And x = 28 Then
                    ListeBtnActivite.Add(ctl)

                ElseIf ctl.Name = "RadBtnActivite29" And x = 29 Then
                    ListeBtnActivite.Add(ctl)

                End If
                ' Jumping out of the For Each restarts the enumeration from the first control.
                ' Without this jump, the scan would go on with the new x and would miss any
                ' lower-numbered button it had already passed.
                x += 1
                GoTo Recommencer

            End If
        Next

        'Un projet etant choisi, Je selectionne ses types d'activites permis
        NoProjetEnCours = gNoProjetEnCours
        Dim DRTypesActivites As OleDbDataReader = Nothing
        ' Joins the project to its type on pjNoTypeProjet = tpNoSeq. Columns tpDescrCode0 to
        ' tpDescrCode29 come back in that order, so reader ordinal j matches list index j below.
        Call LectureFBReader(DRTypesActivites, "SELECT tpDescrCode0, tpDescrCode1, tpDescrCode2, tpDescrCode3, tpDescrCode4, " & _
                             "tpDescrCode5, tpDescrCode6, tpDescrCode7 , tpDescrCode8, tpDescrCode9, tpDescrCode10, tpDescrCode11," & _
                             " tpDescrCode12, tpDescrCode13, tpDescrCode14, tpDescrCode15,  tpDescrCode16, tpDescrCode17, tpDescrCode18, " & _
                             "tpDescrCode19, tpDescrCode20, tpDescrCode21, tpDescrCode22, tpDescrCode23, " & _
                             " tpDescrCode24, tpDescrCode25, tpDescrCode26, tpDescrCode27, tpDescrCode28, tpDescrCode29 FROM Projets" & _
                             " JOIN TypeProjets " & " ON pjNoTypeProjet = tpNoSeq WHERE pjNoSeq = " & NoProjetEnCours.ToString, Nothing)
        ' Only the first row is used, since the WHERE selects a single pjNoSeq.
        DRTypesActivites.Read() 'Pointer vers le premier resultat

        ' Assumes the list holds exactly 30 buttons, one per description column.
        For j As Integer = 0 To 29
            ListeBtnActivite.Item(j).Enabled = False

            ' An empty description marks a type this project does not allow, so its button stays
            ' disabled with no text.
            If Not (DRTypesActivites.GetString(j) = "") Then
                ListeBtnActivite.Item(j).Enabled = True
                ' Labels are 1-based for display: j = 4 shows "5 - " followed by the description.
                ListeBtnActivite.Item(j).Text = (j + 1).ToString & " - " & DRTypesActivites.GetString(j)

            Else
                ListeBtnActivite.Item(j).Enabled = False
                ListeBtnActivite.Item(j).Text = ""
            End If
        Next
        ' Closed only after all 30 columns have been read.
        DRTypesActivites.Close()
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        ' Flags the time sheet addition as cancelled, the same result OK gives when nothing is
        ' checked.
        gbAnnulationAjoutFeuilleTemps = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter usually lands here as well, through AcceptButton. If no button is checked,
    ''' gNoCodeActiviteEnCours keeps its earlier value and the addition is flagged as cancelled.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim bChoisi As Boolean = False
        ' Stops at the first checked button. Auto-check radio buttons on the same form allow only
        ' one to be checked at a time.
        For cpt As Integer = 0 To 29
            If ListeBtnActivite.Item(cpt).Checked = True Then
                ' The stored code is the 0-based index, one less than the number shown: the button
                ' labelled "5 - ..." stores 4.
                gNoCodeActiviteEnCours = cpt 'Le Compteur qui est donc l'indice dans la liste des activites correspond au type d'activite choisi
                bChoisi = True
                Exit For
            End If
        Next
        ' False only when a code was stored above in this call.
        gbAnnulationAjoutFeuilleTemps = Not bChoisi
        Me.Close()
    End Sub
End Class
