''' <summary>
''' Edits a note with an on-screen keyboard. On load, letter and digit buttons inside
''' GroupBoxClavier get click handlers that append their captions to txtNote, up to 500 characters,
''' and any pending gNoteEnCours text is preloaded. Holding the erase button starts Timer5; its tick
''' sets tim5 and starts Timer3, which then deletes one character per tick until mouse-up stops both
''' timers. OK copies the text to gNoteEnCours and clears gbAnnulationAjoutFeuilleTemps, while
''' Cancel sets that flag.
''' </summary>
Public Class Frm_ModifNote

    Dim ListeBtnLettre As New List(Of Button)
    Dim ListeBtnChiffre As New List(Of Button)

    ''' <summary>
    ''' tim5 becomes True on Timer5's first tick, marking a long press, and btnEfface_MouseUp resets
    ''' it.
    ''' </summary>
    Dim tim5 As Boolean
    Dim tim6 As Boolean
    Dim CmdM1 As Boolean
    Dim CmdP1 As Boolean


    Private Sub Frm_ModifNote_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtNote.Focus()
    End Sub

    Private Sub Frm_ModifNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNote.Text = ""

        ' création de la liste des boutons du clavier virtuel
        For Each ctrl1 As Control In Me.Controls
            If TypeOf ctrl1 Is GroupBox Then
                If ctrl1.Name = "GroupBoxClavier" Then
                    For Each ctrl As Control In ctrl1.Controls
                        If ctrl.Name Like "btnLettre*" Then
                            ListeBtnLettre.Add(CType(ctrl, Button))
                        End If
                        If ctrl.Name Like "btnChiffre*" Then
                            ListeBtnChiffre.Add(CType(ctrl, Button))
                        End If
                    Next
                End If
            End If
        Next

        Dim indice As Integer

        ' These loops need at least 28 letter and 10 digit buttons in the lists. The list order
        ' follows the Controls collection, not the button names.
        For indice = 0 To 27 Step 1
            AddHandler ListeBtnLettre(indice).Click, AddressOf btnLettreClick
        Next


        For indice = 0 To 9 Step 1
            AddHandler ListeBtnChiffre(indice).Click, AddressOf btnChiffreClick
        Next
        ' This runs after the text was cleared, so a note left in gNoteEnCours is edited rather
        ' than started fresh.
        If gNoteEnCours <> "" Then
            txtNote.Text = gNoteEnCours
        End If
    End Sub

    Public Sub cmd1_mousedown()
        Timer5.Enabled = True
        If tim5 Then
            Timer3.Enabled = True
        End If
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        BackSpace()
    End Sub
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        tim5 = True
        cmd1_mousedown()
    End Sub
    ''' <summary>
    ''' A short press still deletes one character through btnEfface_Click. Holding longer than
    ''' Timer5's interval turns on auto-repeat through Timer3.
    ''' </summary>
    Private Sub btnEfface_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEfface.MouseDown
        Timer5.Enabled = True
        If tim5 Then
            Timer3.Enabled = True
        End If
    End Sub
    Private Sub btnEfface_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEfface.MouseUp
        Timer3.Enabled = False
        Timer5.Enabled = False
        tim5 = False
        CmdP1 = False
    End Sub

    Public Sub btnLettreClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Index As Integer
        ' The sender's position in the list selects which caption to append.
        Index = ListeBtnLettre.IndexOf(CType(sender, Button))
        ' A note of 499 characters accepts one more click. At 500, the click only beeps.
        If txtNote.Text.Length < 500 Then
            txtNote.Text = txtNote.Text & ListeBtnLettre.Item(Index).Text
        Else
            Beep()
        End If
    End Sub
    Public Sub btnChiffreClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Index As Integer
        Index = ListeBtnChiffre.IndexOf(CType(sender, Button))
        If txtNote.Text.Length < 500 Then
            txtNote.Text = txtNote.Text & ListeBtnChiffre.Item(Index).Text
        Else
            Beep()
        End If
    End Sub
    Public Sub btnEfface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEfface.Click
        BackSpace()
    End Sub

    Public Sub BackSpace()
        ' Mid$ keeps the first Len-1 characters, so "abc" becomes "ab". Empty text is left
        ' unchanged.
        If Len(txtNote.Text) > 0 Then txtNote.Text = Mid$(txtNote.Text, 1, (Len(txtNote.Text) - 1))
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        ' Setting the flag tells the caller the edit was abandoned, and gNoteEnCours keeps its
        ' previous value.
        gbAnnulationAjoutFeuilleTemps = True
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        gbAnnulationAjoutFeuilleTemps = False
        ' After the form closes, the caller reads the edited note from gNoteEnCours.
        gNoteEnCours = txtNote.Text
        Me.Close()
    End Sub

    Private Sub txtNote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNote.TextChanged
    End Sub


End Class
