Imports System.Data.OleDb

Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns how many picture boxes fit across the window. A margin of one spacing is kept on
    ''' each side, and each box takes its width plus one spacing plus 2. For example, window 1000,
    ''' spacing 10 and width 120 give (1000 - 20) / 132 = 7.42 before roundDown.
    ''' </summary>
    Public Function CalculEmplacementPicBoxDisponiblesLargeur(ByVal LargeurPicBox As Integer, ByVal LargeurFenetre As Integer, ByVal EspacementEntrePicBox As Integer) As Integer

        'calcul du nombre de PicBox pouvant etre affichees dans une page
        Dim EmplPicBoxDisponibles As Integer = CInt(roundDown((LargeurFenetre - (EspacementEntrePicBox * 2)) / (LargeurPicBox + EspacementEntrePicBox + 2)))

        Return EmplPicBoxDisponibles

    End Function

    ''' <summary>
    ''' Same formula as the width version, applied to the window height and the box height.
    ''' </summary>
    Public Function CalculEmplacementPicBoxDisponiblesHauteur(ByVal HauteurPicBox As Integer, ByVal HauteurFenetre As Integer, ByVal EspacementEntrePicBox As Integer) As Integer

        Dim EmplPicBoxDisponibles As Integer = CInt(roundDown((HauteurFenetre - (EspacementEntrePicBox * 2)) / (HauteurPicBox + EspacementEntrePicBox + 2)))

        Return EmplPicBoxDisponibles

    End Function

    Public Sub FilTablEmpl()

        'on charge les noms et photos
        LectureFBReader(FBReader, "SELECT COUNT(emNoSeq) FROM Employes WHERE emInactif = 0", Nothing)
        FBReader.Read()

        ' The count uses the same filter as the second query, and it sets how many rows the loop
        ' below reads.
        NB_Empl = CInt(FBReader.GetValue(0))
        ' The upper bounds are inclusive, so this gives rows 0 to 3 (sequence number, full name,
        ' employee number, photo) and columns 0 to NB_Empl.
        ReDim TablEmpl(3, NB_Empl)
        Array.Clear(TablEmpl, 0, NB_Empl)

        ' Columns are filled in employee-number order, not sequence order.
        LectureFBReader(FBReader, "SELECT emNoSeq, emPrenom || ' ' || emNom, emNoEmpl, emPhoto FROM Employes WHERE emInactif = 0 ORDER BY emNoEmpl", Nothing)
        FBReader.Read()

        With Me

            For I As Integer = 0 To NB_Empl - 1

                TablEmpl(0, I) = CStr(FBReader.GetValue(0))
                TablEmpl(1, I) = FBReader.GetString(1)
                TablEmpl(2, I) = FBReader.GetString(2)
                TablEmpl(3, I) = FBReader.GetString(3)
                ' Moves to the next row only after the current one is stored. The first row was
                ' read before the loop.
                FBReader.Read()

            Next I

        End With

        'fermeture du FBReader
        FBReader.Close()

    End Sub

    Public Sub SetDimensionImages()

        'affichage de la boite de dialogue de saisie de la largeur des PicBoxes
        Dialog1.ShowDialog()

        'si accept
        If Dialog1.DialogResult = DialogResult.OK Then

            'lecture des 2 parametres de retour
            LargeurPicBox = CInt(Val(gDialogResult1))
            ' Val returns 0 for text that does not start with a number, so a width or spacing of 0
            ' can reach the layout code.
            EspaceEntrePicBox = CInt(Val(gDialogResult2))
            ' Keeps a 4:3 ratio. A width of 160 gives 120. A width of 150 gives 112.5, which CInt
            ' rounds to 112.
            HauteurPicBox = CInt((LargeurPicBox * 3) / 4)

            'retour a la 1ere page affichee
            PageEnCours = 1

            'reaffichage des PicBoxes
            DisposePicBox()

        End If

    End Sub

    Public Sub InitPicBoxes()

        Dim NoEmplMax As Integer = 0
        Dim NoEmplMin As Integer = 0
        Dim NoEmpl As Integer = 0

        For I As Integer = 0 To NB_PicBoxParPage - 1

            For Each TARGET As PictureBox In PicBoxes

                If TARGET.Name = "PicBox" & (I - ((NB_PicBoxParPage * PageEnCours) - NB_PicBoxParPage)) Then

                    'modif des dimensions de la PicBox
                    TARGET.Margin = New Padding(EspaceEntrePicBox, EspaceEntrePicBox, EspaceEntrePicBox, 3)
                    TARGET.Size = New Size(LargeurPicBox, HauteurPicBox)
                    TARGET.SizeMode = PictureBoxSizeMode.Zoom

                    'on sort de la boucle si PicBox x trouvee
                    Exit For
                End If

            Next

            For Each TARGET As Label In LabelsEmpl

                If TARGET.Name = "Lbl_Empl" & (I - ((NB_PicBoxParPage * PageEnCours) - NB_PicBoxParPage)) Then

                    'modif des dimensions du Label
                    TARGET.Size = New Size(LargeurPicBox, 20)
                    ' With AutoSize off, the label keeps the box width and a height of 20 whatever
                    ' the name length.
                    TARGET.AutoSize = False
                    TARGET.TextAlign = ContentAlignment.MiddleCenter
                    TARGET.Margin = New Padding(EspaceEntrePicBox, 0, EspaceEntrePicBox, EspaceEntrePicBox)
                    TARGET.Font = New Font(TARGET.Font, FontStyle.Bold)
                    ' This must come after the bold change, because it copies the current style
                    ' and only changes the size to 10.
                    TARGET.Font = New Font(TARGET.Font.Name, 10, TARGET.Font.Style, TARGET.Font.Unit)

                    'on sort de la boucle si Label x trouve
                    Exit For
                End If

            Next

        Next

    End Sub

    Public Sub PicBoxMouseHover(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub PicBoxClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        'determination du no de l'empl ayant ete clique
        Dim _index As Integer = PicBoxes.IndexOf(CType(sender, PictureBox))
        ' The Tag holds the employee sequence number as text. A value of 0 or less skips
        ' everything below.
        gNoEmplEnCours = CInt(PicBoxes(_index).Tag.ToString())

        'verif de ses droits d'acces
        If gNA_FeuilleTemps = 1 Then
            MsgBox(MLString.ml_string(653, "Vous n'avez pas les droits d'accès aux feuilles de temps!"), MsgBoxStyle.Critical, MLString.ml_string(654, "SelsaTor"))
            Exit Sub
        End If

        If gNoEmplEnCours > 0 Then

            Dim FBReader As OleDbDataReader = Nothing
            Dim NIPEmpl As String

            LectureFBReader(FBReader, "SELECT emNIP FROM Employes WHERE emNoSeq = " & gNoEmplEnCours.ToString, mConn)
            FBReader.Read()
            ' The stored PIN is compared in upper case, and the entered value is compared as it
            ' stands.
            NIPEmpl = UCase(FBReader.GetString(0))
            FBReader.Close()
            mConn.Close()

            ' An employee with no PIN goes straight to the messages and the timesheet.
            If NIPEmpl.ToString.Length > 0 Then

                If gNA_FeuilleTemps = 2 Then

                    'boucle tant que NIP non ok
                    Do While Not (gNIPEnCours = NIPEmpl)

                        'affichage de la demande du NIP
                        Frm_InputNIP = Nothing
                        ' Clearing the reference first makes each prompt open a new form instead
                        ' of reusing the last one.
                        Frm_InputNIP.ShowDialog()

                        'on sort si l'utilisateur annule
                        If gbAnnulationEntreeFeuilleTemps = True Then

                            ' The globals are reset so the next click starts with no PIN and no
                            ' cancel flag.
                            gNIPEnCours = ""
                            gbAnnulationEntreeFeuilleTemps = False
                            Exit Sub

                        Else

                            'si NIP incorrect affichage du message
                            If gNIPEnCours <> NIPEmpl Then
                                MsgBox(MLString.ml_string(655, "Le NIP saisi est invalide!"), MsgBoxStyle.OkOnly, MLString.ml_string(648, "Erreur!"))
                            End If

                        End If

                    Loop

                End If

                'tout est OK on affiche la Frm
                gNIPEnCours = ""
                gbAnnulationEntreeFeuilleTemps = False

                'on recupere et affiche les messages non lu
                LectureFBReader(FBReader, "SELECT COUNT(mesMessage) FROM MessagesEmpl JOIN Messages ON mempNoMessage = mesNoSeq WHERE mempNoEmpl = " & gNoEmplEnCours.ToString & " AND mempLu = 0", mConn)

                FBReader.Read()

                'affichage des messages s'il y en a
                If FBReader.GetValue(0) > 0 Then

                    Frm_AffMessage = Nothing
                    Frm_AffMessage.ShowDialog(Me)

                End If

                FBReader.Close()
                mConn.Close()

                'affichage de la feuille de temps
                Frm_FeuilleTemps = Nothing
                ' ShowDialog blocks, so the main window waits until the timesheet is closed.
                Frm_FeuilleTemps.ShowDialog(Me)

            Else

                'on recupere et affiche les messages non lu
                LectureFBReader(FBReader, "SELECT COUNT(mesMessage) FROM MessagesEmpl JOIN Messages ON mempNoMessage = mesNoSeq WHERE mempNoEmpl = " & gNoEmplEnCours.ToString & " AND mempLu = 0", mConn)

                FBReader.Read()

                'affichage des messages s'il y en a
                If FBReader.GetValue(0) > 0 Then

                    Frm_AffMessage = Nothing
                    Frm_AffMessage.ShowDialog(Me)

                End If

                FBReader.Close()
                mConn.Close()

                'affichage de la feuille de temps
                Frm_FeuilleTemps = Nothing
                Frm_FeuilleTemps.ShowDialog(Me)

            End If

        End If

    End Sub

End Class
