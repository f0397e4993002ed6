' Lets the user pick a project by typing a project-type prefix of up to two letters and a
' project-number prefix of up to six digits, on the physical keyboard or with on-screen letter and
' digit buttons. Each change moves down a fixed chain: RefreshGridTP filters the type grid,
' RefreshGridPJ lists projects of the selected type, and RefreshFeuille shows the selected project
' and enables OK. OK writes the choice to shared globals, may ask for an activity through
' Frm_SelActivite, and closes the form. Cancelling sets a shared flag instead. When shown, the
' form preselects the project of the current employee's latest time record.
Imports System.Data.OleDb

Public Class Frm_SelProjet
    ''' <summary>
    ''' On-screen letter buttons gathered from GroupBoxClavier when the form becomes visible; the
    ''' first 26 entries get btnLettreClick as their click handler.
    ''' </summary>
    Dim ListeBtnLettre As New List(Of Button)
    ''' <summary>
    ''' On-screen digit buttons gathered the same way; the first 10 entries get btnChiffreClick.
    ''' </summary>
    Dim ListeBtnChiffre As New List(Of Button)
    Dim btn As Button
    Dim lbl As Label

    ''' <summary>
    ''' Sends typed characters through the same handlers as the on-screen buttons, so the length
    ''' limits and grid refreshes are the same. Letters match in either case, Backspace and "." both
    ''' erase one character, and any other character is ignored.
    ''' </summary>
    Private Sub Frm_SelProjet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case "a"
                btnLettreClick(btnLettreA, Nothing)
            Case "A"
                btnLettreClick(btnLettreA, Nothing)
            Case "b"
                btnLettreClick(btnLettreB, Nothing)
            Case "B"
                btnLettreClick(btnLettreB, Nothing)
            Case "c"
                btnLettreClick(btnLettreC, Nothing)
            Case "C"
                btnLettreClick(btnLettreC, Nothing)
            Case "d"
                btnLettreClick(btnLettreD, Nothing)
            Case "D"
                btnLettreClick(btnLettreD, Nothing)
            Case "e"
                btnLettreClick(btnLettreE, Nothing)
            Case "E"
                btnLettreClick(btnLettreE, Nothing)
            Case "f"
                btnLettreClick(btnLettreF, Nothing)
            Case "F"
                btnLettreClick(btnLettreF, Nothing)
            Case "g"
                btnLettreClick(btnLettreG, Nothing)
            Case "G"
                btnLettreClick(btnLettreG, Nothing)
            Case "h"
                btnLettreClick(btnLettreH, Nothing)
            Case "H"
                btnLettreClick(btnLettreH, Nothing)
            Case "i"
                btnLettreClick(btnLettreI, Nothing)
            Case "I"
                btnLettreClick(btnLettreI, Nothing)
            Case "j"
                btnLettreClick(btnLettreJ, Nothing)
            Case "J"
                btnLettreClick(btnLettreJ, Nothing)
            Case "k"
                btnLettreClick(btnLettreK, Nothing)
            Case "K"
                btnLettreClick(btnLettreK, Nothing)
            Case "l"
                btnLettreClick(btnLettreL, Nothing)
            Case "L"
                btnLettreClick(btnLettreL, Nothing)
            Case "m"
                btnLettreClick(btnLettreM, Nothing)
            Case "M"
                btnLettreClick(btnLettreM, Nothing)
            Case "n"
                btnLettreClick(btnLettreN, Nothing)
            Case "N"
                btnLettreClick(btnLettreN, Nothing)
            Case "o"
                btnLettreClick(btnLettreO, Nothing)
            Case "O"
                btnLettreClick(btnLettreO, Nothing)
            Case "p"
                btnLettreClick(btnLettreP, Nothing)
            Case "P"
                btnLettreClick(btnLettreP, Nothing)
            Case "q"
                btnLettreClick(btnLettreQ, Nothing)
            Case "Q"
                btnLettreClick(btnLettreQ, Nothing)
            Case "r"
                btnLettreClick(btnLettreR, Nothing)
            Case "R"
                btnLettreClick(btnLettreR, Nothing)
            Case "s"
                btnLettreClick(btnLettreS, Nothing)
            Case "S"
                btnLettreClick(btnLettreS, Nothing)
            Case "t"
                btnLettreClick(btnLettreT, Nothing)
            Case "T"
                btnLettreClick(btnLettreT, Nothing)
            Case "u"
                btnLettreClick(btnLettreU, Nothing)
            Case "U"
                btnLettreClick(btnLettreU, Nothing)
            Case "v"
                btnLettreClick(btnLettreV, Nothing)
            Case "V"
                btnLettreClick(btnLettreV, Nothing)
            Case "w"
                btnLettreClick(btnLettreW, Nothing)
            Case "W"
                btnLettreClick(btnLettreW, Nothing)
            Case "x"
                btnLettreClick(btnLettreX, Nothing)
            Case "X"
                btnLettreClick(btnLettreX, Nothing)
            Case "y"
                btnLettreClick(btnLettreY, Nothing)
            Case "Y"
                btnLettreClick(btnLettreY, Nothing)
            Case "z"
                btnLettreClick(btnLettreZ, Nothing)
            Case "Z"
                btnLettreClick(btnLettreZ, Nothing)

            Case "0"
                btnChiffreClick(btnChiffre0, Nothing)
            Case "1"
                btnChiffreClick(btnChiffre1, Nothing)
            Case "2"
                btnChiffreClick(btnChiffre2, Nothing)
            Case "3"
                btnChiffreClick(btnChiffre3, Nothing)
            Case "4"
                btnChiffreClick(btnChiffre4, Nothing)
            Case "5"
                btnChiffreClick(btnChiffre5, Nothing)
            Case "6"
                btnChiffreClick(btnChiffre6, Nothing)
            Case "7"
                btnChiffreClick(btnChiffre7, Nothing)
            Case "8"
                btnChiffreClick(btnChiffre8, Nothing)
            Case "9"
                btnChiffreClick(btnChiffre9, Nothing)
            Case vbBack
                BackSpace()
            Case "."
                BackSpace()
        End Select
    End Sub
    Private Sub Frm_SelProjet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Finds the sender in ListeBtnLettre and appends that button's Text to the type prefix. The
    ''' prefix stops at two characters: with "AB" already typed, a third letter only beeps. After
    ''' each letter the type grid is refiltered, which also refreshes the project grid.
    ''' </summary>
    Public Sub btnLettreClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = ListeBtnLettre.IndexOf(sender)
        If txtTypeProjet.Text.Length < 2 Then
            txtTypeProjet.Text = txtTypeProjet.Text & ListeBtnLettre(index).Text
            RefreshGridTP()
        Else
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Appends the digit to the project-number prefix, capped at six characters. Only the project
    ''' grid is refreshed, because the type selection does not change.
    ''' </summary>
    Public Sub btnChiffreClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = ListeBtnChiffre.IndexOf(sender)
        If txtNoProjet.Text.Length < 6 Then
            txtNoProjet.Text = txtNoProjet.Text & ListeBtnChiffre(index).Text
            RefreshGridPJ()
        Else
            Beep()
        End If
    End Sub

    Public Sub btnEfface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEfface.Click
        BackSpace()
    End Sub

    ''' <summary>
    ''' Erases from the project number first and touches the type prefix only once the number is
    ''' empty, which reverses the typing order. Example: type "AB" with number "12" becomes "1",
    ''' then "", then type "A". Each step refreshes the grid whose filter changed. When both are
    ''' empty, nothing happens.
    ''' </summary>
    Public Sub BackSpace()
        If Len(txtNoProjet.Text) > 0 Then
            txtNoProjet.Text = Mid(txtNoProjet.Text, 1, Len(txtNoProjet.Text) - 1)
            RefreshGridPJ()
        ElseIf Len(txtNoProjet.Text) = 0 And Len(txtTypeProjet.Text) > 0 Then
            txtTypeProjet.Text = Mid(txtTypeProjet.Text, 1, Len(txtTypeProjet.Text) - 1)
            RefreshGridTP()
        End If
    End Sub

    ''' <summary>
    ''' Raises the shared cancel flag before closing. OK clears the same flag, so its value after
    ''' the form closes tells which way the form was dismissed.
    ''' </summary>
    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        gbAnnulationAjoutFeuilleTemps = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refills the project-type grid with types whose abbreviation starts with the typed prefix, in
    ''' tpPos order, then always refreshes the project grid. bMiseEnFormeVisuelle forces headers and
    ''' widths, and bPointeSurPremierEnreg selects the first row. A nonzero DernNoTypeProjet selects
    ''' the row whose hidden key matches it.
    ''' </summary>
    Public Sub RefreshGridTP(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal DernNoTypeProjet As Integer = 0)

        Dim dtsTPs As DataTable = New DataTable
        Dim i As Integer
        ' Doubling single quotes keeps a typed apostrophe inside the SQL string literal. The
        ' trailing % makes the text a prefix match, so an empty prefix lists every type.
        FillDataGrid(dtsTPs, "SELECT tpDescrAbr, tpDescription, tpNoSeq FROM TypeProjets WHERE tpDescrAbr LIKE '" & Replace(txtTypeProjet.Text, "'", "''") & "%' ORDER BY tpPos")
        With DataGridViewTP
            .DataSource = dtsTPs
            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle = True Or .Columns(2).Visible Then
                .Columns(0).HeaderText = ml_string(741, "Descr. abr.")
                .Columns(1).HeaderText = ml_string(43, "Description")
                .Columns(0).Width = 50
                .Columns(1).Width = 231
                .Columns(2).Visible = False
            End If
            If bPointeSurPremierEnreg = True And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If
            ' Searches the hidden tpNoSeq in column 2 and stops at the first match; if no row
            ' matches, the selection is not changed here. The row chosen here is the one
            ' RefreshGridPJ reads to filter projects.
            If DernNoTypeProjet > 0 Then
                For i = 0 To .Rows.Count - 1
                    If .Rows(i).Cells(2).Value = DernNoTypeProjet Then
                        .ClearSelection()
                        .Rows(i).Selected = True
                        Exit For
                    End If
                Next
            End If
        End With
        ' DernNoProjet here is the form field filled when the form was shown, not a parameter, so
        ' a preselected type also carries its last project down. Refreshes from typing pass 0 and
        ' take the other branch.
        If DernNoTypeProjet > 0 Then
            RefreshGridPJ(bMiseEnFormeVisuelle, bPointeSurPremierEnreg, DernNoProjet)
        Else
            RefreshGridPJ(bMiseEnFormeVisuelle, bPointeSurPremierEnreg)

        End If
    End Sub

    ''' <summary>
    ''' Type key used to filter the project grid: the tpNoSeq of the selected type row, or 0 when no
    ''' type row is selected.
    ''' </summary>
    Dim NoTypeProjetEnCours As Integer
    ''' <summary>
    ''' Refills the project grid with projects of the selected type whose number starts with the
    ''' typed digits, excluding pjEtat 2, sorted by client name, then updates the detail fields. The
    ''' optional arguments work as in RefreshGridTP, matching against pjNoSeq in column 3.
    ''' </summary>
    Public Sub RefreshGridPJ(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal DernNoProjet As Integer = 0)

        Dim Tbl As DataTable = New DataTable
        Dim i As Integer

        If DataGridViewTP.SelectedRows.Count > 0 Then
            NoTypeProjetEnCours = DataGridViewTP.Rows(DataGridViewTP.SelectedRows(0).Index).Cells(2).Value
        Else
            NoTypeProjetEnCours = 0
        End If

        ' Columns come out as sChampsProjet, clNom, pjDescription and pjNoSeq. The fixed indexes 0
        ' to 3 below, including the hidden key in column 3, hold only when sChampsProjet yields a
        ' single column. The inner joins drop projects that have no matching client or type.
        FillDataGrid(Tbl, "SELECT " & sChampsProjet & ", clNom, pjDescription, pjNoSeq FROM Projets JOIN Clients ON clNoSeq = pjNoClient JOIN TypeProjets ON tpNoSeq = pjNoTypeProjet WHERE pjEtat <> 2 AND pjNoTypeProjet = " & NoTypeProjetEnCours.ToString & " AND pjNoProjet LIKE '" & Replace(txtNoProjet.Text, "'", "''") & "%' ORDER BY clNom")
        With DataGridViewPJ
            .DataSource = Tbl
            ' As in the type grid, a visible key column means the columns were rebuilt, so the
            ' layout is applied again. The header height is fixed at 34 instead of being sized
            ' automatically.
            If bMiseEnFormeVisuelle = True Or .Columns(3).Visible Then
                .Columns(0).HeaderText = ml_string(587, "Projet")
                .Columns(1).HeaderText = ml_string(497, "Client")
                .Columns(2).HeaderText = ml_string(43, "Description")
                .Columns(0).Width = 70
                .Columns(1).Width = 150
                .Columns(2).Width = 263
                .Columns(3).Visible = False
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                .ColumnHeadersHeight = 34
            End If
            If bPointeSurPremierEnreg = True And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If
            If DernNoProjet > 0 Then
                For i = 0 To .Rows.Count - 1
                    If .Rows(i).Cells(3).Value = DernNoProjet Then
                        .ClearSelection()
                        .Rows(i).Selected = True
                        Exit For
                    End If
                Next
            End If
            ' Runs on every refill so the detail fields and the OK button follow whichever row is
            ' selected after the new data is bound.
            RefreshFeuille()
        End With
    End Sub
    ''' <summary>
    ''' pjNoSeq of the selected project, or 0 when none is selected; OK copies it to
    ''' gNoProjetEnCours.
    ''' </summary>
    Dim NoProjetEnCours As Integer
    ''' <summary>
    ''' Shows the selected project's number, client and description by reading that project again by
    ''' its key, and enables OK. With no selected row it clears the fields, disables OK and resets
    ''' NoProjetEnCours, so OK can run only with a project chosen.
    ''' </summary>
    Public Sub RefreshFeuille()

        Dim bReader As OleDbDataReader = Nothing

        If DataGridViewPJ.SelectedRows.Count > 0 Then
            NoProjetEnCours = DataGridViewPJ.Rows(DataGridViewPJ.SelectedRows(0).Index).Cells(3).Value
            ' Uses the same column list as the grid query, so GetString(0) to GetString(2) give
            ' the number, client and description.
            LectureFBReader(bReader, "SELECT " & sChampsProjet & ", clNom, pjDescription, pjNoSeq FROM Projets JOIN Clients ON clNoSeq = pjNoClient JOIN TypeProjets ON tpNoSeq = pjNoTypeProjet WHERE pjNoSeq = " & NoProjetEnCours.ToString, Nothing)
            bReader.Read()
            txtProjetSelectionne.Text = bReader.GetString(0)
            txtClientSelectionne.Text = bReader.GetString(1)
            txtDescrSelectionne.Text = bReader.GetString(2)
            bReader.Close()
            btnOK.Enabled = True
        Else
            txtProjetSelectionne.Text = ""
            txtClientSelectionne.Text = ""
            txtDescrSelectionne.Text = ""
            btnOK.Enabled = False
            NoProjetEnCours = 0

        End If
    End Sub

    Private Sub DataGridViewTP_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewTP.CellContentClick

    End Sub

    ''' <summary>
    ''' Mouse-up and key-up are used so the project grid is rebuilt after the click or arrow key has
    ''' already moved the type selection.
    ''' </summary>
    Private Sub DataGridViewTP_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewTP.CellMouseUp
        RefreshGridPJ()

    End Sub

    Private Sub DataGridViewTP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridViewTP.KeyUp
        RefreshGridPJ()

    End Sub

    Private Sub DataGridViewPJ_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewPJ.CellContentClick

    End Sub

    ''' <summary>
    ''' Double-clicking a project confirms it, but only when RefreshFeuille has enabled OK for a
    ''' selected row.
    ''' </summary>
    Private Sub DataGridViewPJ_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewPJ.CellDoubleClick
        If btnOK.Enabled Then OK()

    End Sub

    ''' <summary>
    ''' Keeps the detail fields in step with the project row reached by mouse or keyboard.
    ''' </summary>
    Private Sub DataGridViewPJ_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewPJ.CellMouseUp
        RefreshFeuille()
    End Sub

    Private Sub DataGridViewPJ_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridViewPJ.KeyUp
        RefreshFeuille()
    End Sub
    ''' <summary>
    ''' Clears the cancel flag, publishes the project key globally, then reads the project type's
    ''' tpCodeActif. A value of 1 opens Frm_SelActivite modally, with bProvFrm_SelProjets raised
    ''' only while that dialog is open. Any other value sets gNoCodeActiviteEnCours to 99999. The
    ''' form closes in every case.
    ''' </summary>
    Public Sub OK()
        gbAnnulationAjoutFeuilleTemps = False
        gNoProjetEnCours = NoProjetEnCours
        Dim bReader As OleDbDataReader = Nothing

        LectureFBReader(bReader, "SELECT tpCodeActif FROM Projets JOIN TypeProjets ON tpNoSeq = pjNoTypeProjet WHERE pjNoSeq = " & gNoProjetEnCours, Nothing)
        bReader.Read()

        ' If Read found no row, GetValue throws, and the catch gives the same 99999 fallback as a
        ' code other than 1.
        Try
            If bReader.GetValue(0) = 1 Then
                bProvFrm_SelProjets = True
                Frm_SelActivite.ShowDialog()
                bProvFrm_SelProjets = False
            Else
                gNoCodeActiviteEnCours = 99999
            End If
        Catch ex As Exception
            gNoCodeActiviteEnCours = 99999
        End Try
        bReader.Close()

        Me.Close()
    End Sub
    Public Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OK()

    End Sub

    Private Sub btnLettreF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLettreF.Click

    End Sub

    Private Sub btnLettreA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLettreA.Click

    End Sub

    ''' <summary>
    ''' Type and project keys of the current employee's most recent time record, set when the form
    ''' is shown and such a record is found.
    ''' </summary>
    Dim DernNoTypeProjet As Integer = 0
    Dim DernNoProjet As Integer = 0
    ' Each opening is a new form (Frm_FeuilleTemps clears it first), so the first opening is the form's own.
    Dim bPremierOuverture As Boolean = True
    ''' <summary>
    ''' Each time the form is shown, this collects the keyboard buttons, attaches their handlers
    ''' once, and then preselects the grids from the employee's history.
    ''' </summary>
    Private Sub Frm_SelProjet_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            ' List order follows the group box's Controls collection, not the alphabet; this works
            ' because the click handlers read each button's own Text.
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is GroupBox Then
                    If ctrl.Name = "GroupBoxClavier" Then
                        For Each ctrlgb As Control In ctrl.Controls
                            If ctrlgb.Name Like "btnLettre*" Then
                                ListeBtnLettre.Add(ctrlgb)
                            End If
                            If ctrlgb.Name Like "btnChiffre*" Then
                                ListeBtnChiffre.Add(ctrlgb)
                            End If
                        Next
                    End If
                End If
            Next

            ' Click handlers are attached only on the form's first opening, so one key press adds one
            ' character. The loops assume at least 26 letter buttons and 10 digit buttons were
            ' collected.
            If bPremierOuverture Then
                Dim i As Integer
                For i = 0 To 25
                    AddHandler ListeBtnLettre(i).Click, AddressOf btnLettreClick
                Next
                For i = 0 To 9
                    AddHandler ListeBtnChiffre(i).Click, AddressOf btnChiffreClick
                Next

                bPremierOuverture = False
            End If

            Dim bReader As OleDbDataReader = Nothing

            ' The innermost subquery takes the employee's highest etNoSeq, and the middle one
            ' takes that record's etNoProjets. The outer join then returns that project's key and
            ' its type key.
            LectureFBReader(bReader, "SELECT tpNoSeq, pjNoSeq FROM Projets JOIN TypeProjets ON tpNoSeq = pjNoTypeProjet WHERE pjNoSeq = (SELECT etNoProjets FROM EnregTemps WHERE etNoSeq = (SELECT MAX(etNoSeq) FROM EnregTemps WHERE etNoEmployes = " & Frm_FeuilleTemps.NoEmplEnCours.ToString & "))", Nothing)

            ' With a previous record, the type row is chosen by key, and RefreshGridTP passes
            ' DernNoProjet on to the project grid. Without one, the first row of each grid is
            ' selected. bMiseEnFormeVisuelle is True on both paths, so the first fill always gets
            ' its headers and widths.
            If bReader.Read() Then
                DernNoTypeProjet = bReader.GetValue(0)
                DernNoProjet = bReader.GetValue(1)
                bReader.Close()
                RefreshGridTP(True, False, DernNoTypeProjet)
            Else
                bReader.Close()
                RefreshGridTP(True, True)
            End If
        End If
    End Sub

End Class
