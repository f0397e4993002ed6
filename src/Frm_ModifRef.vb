' Lets the user enter a reference of up to 25 characters on an on-screen keyboard and hands it
' back through the shared variables gRefEnCours and gbAnnulationAjoutFeuilleTemps. Load gathers
' the letter and digit buttons from GroupBoxClavier and attaches one shared click handler per
' group, each appending the clicked button's caption to txtRef. Holding the erase button down
' enables Timer5; its tick sets tim5 and enables Timer3, whose ticks keep deleting characters
' until MouseUp turns both timers off.
Option Strict Off
Option Explicit On
Public Class Frm_ModifRef
    Dim ListeBtnLettre As New List(Of Button)
    Dim ListeBtnChiffre As New List(Of Button)

    Dim tim5 As Boolean
    Dim tim6 As Boolean
    Dim CmdM1 As Boolean
    Dim CmdP1 As Boolean

    Private Sub Frm_ModifRef_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'Affecte le focus sur le textbox de référence
        txtRef.Focus()

    End Sub

    Private Sub Frm_ModifRef_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Initialise le texte de la fabrication
        txtRef.Text = ""

        'On constitue la liste de bouton lettres
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is GroupBox AndAlso ctrl.Name = "GroupBoxClavier" Then
                For Each ctrl2 As Control In ctrl.Controls
                    If ctrl2.Name Like "btnLettre*" Then
                        ListeBtnLettre.Add(CType(ctrl2, Button))
                    End If
                    If ctrl2.Name Like "btnChiffre*" Then
                        ListeBtnChiffre.Add(CType(ctrl2, Button))
                    End If
                Next
            End If
        Next

        ' Indexes 0 to 27 and 0 to 9 require at least 28 letter buttons and 10 digit buttons, or
        ' an out-of-range exception is thrown.
        For I As Integer = 0 To 27
            AddHandler ListeBtnLettre(I).Click, AddressOf btnLettreClick
        Next

        For I As Integer = 0 To 9
            AddHandler ListeBtnChiffre(I).Click, AddressOf btnChiffreClick
        Next

        ' An existing reference is pre-filled so it can be edited rather than retyped.
        If Not gRefEnCours = "" Then
            txtRef.Text = gRefEnCours
        End If
    End Sub

    Sub cmd1_mousedown()
        Timer5.Enabled() = True
        If tim5 = True Then
            Timer3.Enabled() = True
        End If
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        BackSpace()
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' Once the first delay has passed, tim5 stays True until MouseUp, so the call below
        ' enables the repeating Timer3.
        tim5 = True
        cmd1_mousedown()

    End Sub

    Private Sub btnEfface_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEfface.MouseDown
        Timer5.Enabled = True
        If tim5 = True Then
            Timer3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Click still fires after this MouseUp, so every press deletes one more character through
    ''' btnEfface_Click, even after the repeat has run.
    ''' </summary>
    Private Sub btnEfface_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEfface.MouseUp
        Timer3.Enabled = False
        Timer5.Enabled = False
        tim5 = False
        CmdP1 = False
    End Sub

    Sub btnLettreClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Remplace le clic de tous les boutons lettres
        Dim NumBtn As Integer = ListeBtnLettre.IndexOf(CType(sender, Button))

        ' The limit is checked before appending, so a text of 24 characters still accepts a
        ' caption, and a text of 25 only beeps.
        If txtRef.Text.Length < 25 Then
            txtRef.Text = txtRef.Text & ListeBtnLettre(NumBtn).Text
        Else
            Beep()
        End If
    End Sub

    Sub btnChiffreClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Remplace le clic de tous les boutons chiffres
        Dim NumBtn As Integer = ListeBtnChiffre.IndexOf(CType(sender, Button))

        If txtRef.Text.Length < 25 Then
            txtRef.Text = txtRef.Text & ListeBtnChiffre(NumBtn).Text
        Else
            Beep()
        End If
    End Sub

    Sub btnEfface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEfface.Click
        BackSpace()
    End Sub

    Sub BackSpace()
        ' Empty text is left alone; "AB12" becomes "AB1".
        If Len(txtRef.Text) > 0 Then
            ' tronque la chaine contenue dans le textbox pour enlever 
            ' la dernière lettre 
            txtRef.Text = Mid(txtRef.Text, 1, Len(txtRef.Text) - 1)
        End If
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        ' Setting this flag tells the caller the entry was abandoned, while gRefEnCours keeps its
        ' previous value.
        gbAnnulationAjoutFeuilleTemps = True
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call Valider()
    End Sub

    Sub Valider()
        ' Clearing the flag before closing marks txtRef's text, stored next, as the accepted
        ' reference.
        gbAnnulationAjoutFeuilleTemps = False
        gRefEnCours = txtRef.Text
        Me.Close()
    End Sub

End Class
