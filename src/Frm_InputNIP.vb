' On-screen keypad for typing a code of up to 25 characters into txtRef. Letter and digit buttons
' append their caption. Holding the erase button repeats deletion through two timers. OK stores
' the text in gNIPEnCours and clears gbAnnulationEntreeFeuilleTemps, Cancel sets that flag, and
' both close the form.
Option Strict Off
Option Explicit On

Public Class Frm_InputNIP
  Private ListeBtnLettre As New List(Of Windows.Forms.Button)
  Private ListeBtnChiffre As New List(Of Windows.Forms.Button)

  Private Sub Frm_InputNIP_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    txtRef.Focus()
  End Sub

  Private Sub Frm_InputNIP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    txtRef.Text = ""
    ' Buttons are gathered in the order GroupBoxClavier lists them, and the click handlers find
    ' each button again by that list position.
    For Each ctl As Windows.Forms.Control In Me.Controls
      If (TypeOf (ctl) Is Windows.Forms.GroupBox) AndAlso (ctl.Name = "GroupBoxClavier") Then
        For Each bb As Windows.Forms.Control In ctl.Controls
          If bb.Name Like "btnLettre*" Then ListeBtnLettre.Add(CType(bb, Windows.Forms.Button))
          If bb.Name Like "btnChiffre*" Then ListeBtnChiffre.Add(CType(bb, Windows.Forms.Button))
        Next bb
      End If
    Next ctl

    ' Needs at least 28 letter and 10 digit buttons, or indexing throws. Any extra buttons get no
    ' handler.
    For i As Integer = 0 To 27
      AddHandler ListeBtnLettre(i).Click, AddressOf btnLettreClick
    Next i
    For i As Integer = 0 To 9
      AddHandler ListeBtnChiffre(i).Click, AddressOf btnChiffreClick
    Next i


    ' Pre-fills the field with gRefEnCours when it is not empty.
    If gRefEnCours <> "" Then txtRef.Text = gRefEnCours

  End Sub

  Public Sub cmd1_mousedown()
    Timer5.Enabled = True
    If tim5 = True Then Timer3.Enabled = True
  End Sub

  Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
    BackSpace()
  End Sub

  Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
    tim5 = True
    cmd1_mousedown()
  End Sub


  Private tim5 As Boolean, tim6 As Boolean
  Private CmdM1 As Boolean
  Private CmdP1 As Boolean

  ''' <summary>
  ''' The first press only starts Timer5. Its tick sets tim5 and enables Timer3, whose ticks then
  ''' each delete one character.
  ''' </summary>
  Private Sub btnEfface_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEfface.MouseDown
    Timer5.Enabled = True
    If tim5 = True Then Timer3.Enabled = True
  End Sub

  Private Sub btnEfface_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEfface.MouseUp
    ' Releasing stops both timers and resets tim5, so the next hold waits for Timer5 again.
    Timer3.Enabled = False
    Timer5.Enabled = False
    tim5 = False
    CmdP1 = False
  End Sub

  Public Sub btnLettreClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Dim Index As Integer = ListeBtnLettre.IndexOf(CType(sender, windows.Forms.Button))
    ' At 24 characters one more is appended to reach 25. Every later click only beeps.
    If txtRef.Text.Length < 25 Then txtRef.Text = txtRef.Text + ListeBtnLettre(Index).Text Else Beep()
  End Sub

  Public Sub btnChiffreClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Dim Index As Integer = ListeBtnChiffre.IndexOf(CType(sender, windows.Forms.Button))
    If txtRef.Text.Length < 25 Then txtRef.Text = txtRef.Text + ListeBtnChiffre(Index).Text Else Beep()
  End Sub

  Public Sub btnEfface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEfface.Click
    BackSpace()
  End Sub

  Public Sub BackSpace()
    ' Removes the last character. Empty text is left as it is.
    If Len(txtRef.Text) > 0 Then txtRef.Text = Mid(txtRef.Text, 1, Len(txtRef.Text) - 1)
  End Sub

  Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
    gbAnnulationEntreeFeuilleTemps = True
    Me.Close()
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Valider()
  End Sub

  Public Sub Valider()
    gbAnnulationEntreeFeuilleTemps = False
    gNIPEnCours = txtRef.Text
    Me.Close()
  End Sub

  Private Sub Frm_InputNIP_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
    If Me.Visible Then

    Else

    End If
  End Sub

End Class
