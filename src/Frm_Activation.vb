Imports System.Data.OleDb

''' <summary>
''' Activation dialog: derives the expected activation code from the identifier in ReglesCompil,
''' checks the typed code against it to choose a licence tier, and, when bVersionEchue is set, also
''' lets the user change the database server name.
''' </summary>
Public Class Frm_Activation
    ''' <summary>
    ''' Untyped, so it holds the nine-character string from Load; the click handler compares text
    ''' against it and adds numeric offsets to it through late-bound conversion.
    ''' </summary>
    Dim CodeActivation
    Dim FBReader As OleDbDataReader
    Public bCopieActive As Boolean
    ''' <summary>
    ''' Form-level counter, used only by the employee deletion loop in VerifNombreEmployeVSVersion.
    ''' </summary>
    Dim X As Integer
    ''' <summary>
    ''' Set by the caller before the form is shown; VisibleChanged reads it to choose the tall
    ''' layout with the server buttons.
    ''' </summary>
    Public bVersionEchue As Boolean

    Private Sub Frm_Activation_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    ''' <summary>
    ''' Needs at least one ReglesCompil row: if there is none, Read returns False and GetString
    ''' throws. The identifier is shown to the user and also hashed into CodeActivation.
    ''' </summary>
    Private Sub Frm_Activation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CodeIdentifiant, Caractere
        Dim TestCalcul As Long, i, j As Integer
        LectureFBReader(FBReader, "SELECT rcZalteLinID FROM ReglesCompil", Nothing)
        FBReader.Read()
        CodeIdentifiant = FBReader.GetString(0)
        Txt_CodeIdentification.Text = FBReader.GetString(0)
        FBReader.Close()
        i = 0
        TestCalcul = 0
        ' Each digit maps to a table value i, and TestCalcul becomes TestCalcul*3 plus characters
        ' 2 to 4 of i*724. For example, digit "3" gives i=2, 2*724=1448, then "448", so TestCalcul
        ' becomes TestCalcul*3+448. A non-digit multiplies by 64. A long identifier with many
        ' letters can exceed Long and throw.
        For j = 1 To Len(CodeIdentifiant)
            Caractere = Mid$(CodeIdentifiant, j, 1)
            If IsNumeric(Caractere) Then
                If Caractere = 0 Then i = 8
                If Caractere = 1 Then i = 3
                If Caractere = 2 Then i = 6
                If Caractere = 3 Then i = 2
                If Caractere = 4 Then i = 6
                If Caractere = 5 Then i = 9
                If Caractere = 6 Then i = 9
                If Caractere = 7 Then i = 7
                If Caractere = 8 Then i = 5
                If Caractere = 9 Then i = 6
                Dim tmp1, tmp2
                tmp1 = i * 724
                tmp2 = Mid$(tmp1, 2, 3)
                TestCalcul = TestCalcul * 3 + tmp2
            Else
                TestCalcul = TestCalcul * 64
            End If
        Next
        ' Lengthens short results until they have at least nine digits, for example 448 becomes
        ' (448+1)*12 = 5388, then repeats.
        Do
            If (TestCalcul.ToString.Length >= 9) Then Exit Do
            TestCalcul = (TestCalcul + 1) * 12
        Loop While Len(TestCalcul) < 9

        ' Keeps only the first nine characters, so longer results are truncated rather than
        ' rejected.
        CodeActivation = Mid(TestCalcul, 1, 9)
    End Sub

    ''' <summary>
    ''' The typed code is compared untrimmed, but the trimmed text is stored. Each accepted form
    ''' (the base code, the base plus or minus an offset, or one of the fixed literals) selects the
    ''' rcVISION tier. Every tier except "P" must first pass the employee-count check.
    ''' </summary>
    Private Sub btnActiverGestionFlotte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActiverGestionFlotte.Click
        If Txt_CodeActivation.Text = CodeActivation Then
            ExecuteQuery("UPDATE ReglesCompil SET rcCodeActivation = '" & Txt_CodeActivation.Text.Trim & "', rcAction = 'Poulet', rcVISION = 'P'")
            MsgBox(ml_string(551, "Félicitation!  SelsaTor Pro Edition a été activée avec succès."), MsgBoxStyle.Information, ml_string(552, "Copie activée!"))
        ElseIf Txt_CodeActivation.Text = CStr(Val(CodeActivation) + 1) Then
            If VerifNombreEmployeVSVersion("PRO3") = False Then
                Exit Sub
            End If
            ExecuteQuery("UPDATE ReglesCompil SET rcCodeActivation = '" & Txt_CodeActivation.Text.Trim & "', rcAction = 'Poulet', rcVISION = 'PRO3'")
            MsgBox(ml_string(553, "Félicitation!  SelsaTor PRO 3 Edition a été activée avec succès."), MsgBoxStyle.Information, ml_string(552, "Copie activée!"))
        ElseIf Txt_CodeActivation.Text = CStr(Val(CodeActivation) - 22158) Then
            If VerifNombreEmployeVSVersion("PRO10") = False Then
                Exit Sub
            End If
            ExecuteQuery("UPDATE ReglesCompil SET rcCodeActivation = '" & Txt_CodeActivation.Text.Trim & "', rcAction = 'Poulet', rcVISION = 'PRO10'")
            MsgBox(ml_string(554, "Félicitation!  SelsaTor PRO 10 Edition a été activée avec succès."), MsgBoxStyle.Information, ml_string(552, "Copie activée!"))
        ElseIf Txt_CodeActivation.Text = CStr(Val(CodeActivation + 25)) Or Txt_CodeActivation.Text = "257234144" Then
            If VerifNombreEmployeVSVersion("PRO25") = False Then
                Exit Sub
            End If
            ExecuteQuery("UPDATE ReglesCompil SET rcCodeActivation = '" & Txt_CodeActivation.Text.Trim & "', rcAction = 'Poulet', rcVISION = 'PRO25'")
            MsgBox(ml_string(555, "Félicitation!  SelsaTor PRO 25 Edition a été activée avec succès."), MsgBoxStyle.Information, ml_string(556, "Copie activée"))
        ElseIf Txt_CodeActivation.Text = CStr(Val(CodeActivation + 18)) Or Txt_CodeActivation.Text = "355798144" Then
            If VerifNombreEmployeVSVersion("PRO50") = False Then
                Exit Sub
            End If
            ExecuteQuery("UPDATE ReglesCompil SET rcCodeActivation = '" & Txt_CodeActivation.Text.Trim & "', rcAction = 'Poulet', rcVISION = 'PRO50'")
            MsgBox(ml_string(557, "Félicitation!  SelsaTor PRO 50 Edition a été activée avec succès."), MsgBoxStyle.Information, ml_string(556, "Copie activée"))
        ElseIf Txt_CodeActivation.Text = CStr(Val(CodeActivation + 25 + 15196846)) Or Txt_CodeActivation.Text = "518155144" Then
            If VerifNombreEmployeVSVersion("PROUNL") = False Then
                Exit Sub
            End If
            ExecuteQuery("UPDATE ReglesCompil SET rcCodeActivation = '" & Txt_CodeActivation.Text.Trim & "', rcAction = 'Poulet', rcVISION = 'PROUNL'")
            MsgBox(ml_string(558, "Félicitation!  SelsaTor PRO UNLIMITED Edition a été activée avec succès."), MsgBoxStyle.Information, ml_string(556, "Copie activée"))
        Else
            ' A wrong code records rcAction 'Marteau' and rcVISION 'D', then leaves the form open
            ' so the user can retry.
            MsgBox(ml_string(559, "Le code d'activation entré est incorrect.  Assurez-vous que vous avez bien inscrit votre code d'activation.  Pour plus de renseignements, vous pouvez nous contacter par courriel à l'adresse suivante '") & Trim(gEmailSupport) & "'.", MsgBoxStyle.Exclamation, ml_string(560, "Code d'activation non valide!"))
            ExecuteQuery("UPDATE ReglesCompil SET rcAction = 'Marteau', rcVISION = 'D'")
            Exit Sub
        End If

        Dim DBReaderLocal As OleDbDataReader = Nothing
        Dim ActionCode, GrandeurBase As String

        'Permet de mettre la valeur du starter ou demo home à la variable Starter Home.
        LectureFBReader(DBReaderLocal, "SELECT rcVISION, rcACTION FROM ReglesCompil", Nothing)
        DBReaderLocal.Read()
        GrandeurBase = DBReaderLocal.GetString(0)
        ActionCode = DBReaderLocal.GetString(1)
        DBReaderLocal.Close()

        ' Any other rcAction value leaves VersionEssaiXJrs unchanged.
        If ActionCode = "Poulet" Then
            VersionEssaiXJrs = "0"
        ElseIf ActionCode = "Marteau" Then
            VersionEssaiXJrs = "1"
        End If
        Version_Pro_Home = GrandeurBase
        bCopieActive = True
        Frm_Main.MnuDemoActivationToolStripMenuItem.Visible = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False only when the user declines. Otherwise it returns True, after deleting the
    ''' newest employees if the count is over the tier's limit. An unrecognised sVersion leaves the
    ''' limit at 0.
    ''' </summary>
    Function VerifNombreEmployeVSVersion(ByVal sVersion As String) As Boolean

        Dim DBReaderLocal As OleDbDataReader = Nothing
        Dim sNoEmploye As String
        Dim sNombre
        Dim sReponse As String
        Dim iNbEmployeMaxAutorise As Integer
        Dim bAutorise As Boolean = True

        'PRO 3 = 3
        'PRO 10= 10
        'PRO 25 = 25
        'PRO 50 = 50
        'PRO UNLIMITED 999999 (Soit sensiblement illimité!!!!!)

        If sVersion = "PRO3" Then
            iNbEmployeMaxAutorise = 3
        ElseIf sVersion = "PRO10" Then
            iNbEmployeMaxAutorise = 10
        ElseIf sVersion = "PRO25" Then
            iNbEmployeMaxAutorise = 25
        ElseIf sVersion = "PRO50" Then
            iNbEmployeMaxAutorise = 50
        ElseIf sVersion = "PROUNL" Then
            iNbEmployeMaxAutorise = 999999
        End If

        'Permet de mettre la valeur du nombre d'employé inscrit dans la base de donnée.
        LectureFBReader(DBReaderLocal, "SELECT COUNT(emNoSeq) AS Tot FROM Employes", Nothing)
        DBReaderLocal.Read()
        ' For example, with PRO10 and 14 employees the count exceeds 10, and confirming deletes
        ' 14-10 = 4 employees.
        If DBReaderLocal.GetValue(0) > iNbEmployeMaxAutorise Then
            sNombre = DBReaderLocal.GetValue(0)
            DBReaderLocal.Close()
            sReponse = MsgBox(ml_string(561, "La version que vous possédez ne permet pas d'inscrire plus de ") & iNbEmployeMaxAutorise & ml_string(562, " employés!  Il y a présentement ") & sNombre & ml_string(563, " employés d'inscrits dans votre base de données.  Si vous continuez, ") & Val(sNombre) - iNbEmployeMaxAutorise & ml_string(564, " employés ainsi que toutes les données y étant lié seront supprimé.  Êtes-vous certain de vouloir continuer?"), MsgBoxStyle.Critical + vbQuestion + vbOKCancel + vbAbortRetryIgnore, ml_string(304, "Attention!"))

            ' Only vbYes deletes and only vbNo or vbCancel refuse. Any other answer falls through
            ' and returns True without deleting anything.
            Select Case sReponse
                Case vbYes
                    ' Descending emNoSeq order makes the loop remove the most recently numbered
                    ' employees first.
                    LectureFBReader(DBReaderLocal, "SELECT emNoSeq FROM Employes ORDER BY emNoSeq DESC", Nothing)
                    DBReaderLocal.Read()
                    For X = 1 To sNombre - iNbEmployeMaxAutorise
                        sNoEmploye = DBReaderLocal.GetValue(0).ToString
                        ' The employee's EnregTemps rows are deleted before the employee row, so
                        ' no time entry is left pointing at a removed employee.
                        ExecuteQuery("DELETE FROM EnregTemps WHERE etNoEmployes = " & sNoEmploye)
                        ExecuteQuery("DELETE FROM Employes WHERE emNoSeq = " & sNoEmploye)
                        DBReaderLocal.Read()
                    Next
                    DBReaderLocal.Close()
                Case vbNo
                    MsgBox(ml_string(565, "Vous pouvez vous procurer une version propre à vos besoins en nous contactant via notre site web (www.") & Trim(gURL_NomDomaine) & ml_string(566, ") ou à l'adresse suivante : ") & Trim(gEmailSupport) & "", MsgBoxStyle.Information + vbOKOnly)
                    bAutorise = False
                    Return bAutorise
                Case vbCancel
                    MsgBox(ml_string(565, "Vous pouvez vous procurer une version propre à vos besoins en nous contactant via notre site web (www.") & Trim(gURL_NomDomaine) & ml_string(566, ") ou à l'adresse suivante : ") & Trim(gEmailSupport) & "", MsgBoxStyle.Information + vbOKOnly)
                    bAutorise = False
                    Return bAutorise
            End Select
        End If
        ' The reader may already be closed by the branches above. When the count is within the
        ' limit it is still open from the COUNT query and is closed here.
        On Error Resume Next
        DBReaderLocal.Close()
        On Error GoTo 0
        Return bAutorise
    End Function

    ''' <summary>
    ''' Updates slot 14 of the config file array only after the whole file has been read into
    ''' gTablFichier, so the other entries are written back unchanged. End then terminates the
    ''' application, because the new server only applies after a restart.
    ''' </summary>
    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click

        If Len(Txt_NomServeur.Text) <= 100 Then
            ReadFile(sCheminApp & "\config.cfg", 0, False)
            gsServeurDBase = Txt_NomServeur.Text
            gTablFichier(14) = gsServeurDBase
            WriteFile((sCheminApp & "\config.cfg"), (gTablFichier))
        Else
            MsgBox(ml_string(567, "Nom de serveur de données trop long.  Nombre de caractères autorisés : 100."), MsgBoxStyle.Critical, ml_string(568, "Erreur"))
            Exit Sub
        End If
        MsgBox(ml_string(569, "Vous devrez redémarrer le logiciel pour que les modifications prennent effet."), MsgBoxStyle.Information, "SelsaTor")
        Me.Close()
        End

    End Sub

    ''' <summary>
    ''' End terminates the whole application, not just this dialog.
    ''' </summary>
    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        End
    End Sub

    ''' <summary>
    ''' The 341 height exposes the server-name controls and buttons, and the 173 height hides them
    ''' along with the buttons.
    ''' </summary>
    Private Sub Frm_Activation_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If bVersionEchue Then
            Me.Height = 341
            btnEnregistrer.Visible = True
            btnAnnuler.Visible = True
        Else
            Me.Height = 173
            btnEnregistrer.Visible = False
            btnAnnuler.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Opens the order page through the shared helper.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        GotoOrderPage()

    End Sub
End Class
