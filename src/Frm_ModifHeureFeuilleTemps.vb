Option Explicit On
''' <summary>
''' Holds a time-of-day choice: TempsInitial seeds the picker each time the form becomes visible,
''' and TempsFinal receives the picked value when Valider closes the form.
''' </summary>
Public Class Frm_ModifHeureFeuilleTemps
    Public TempsTest As DateTime
    Public TempsInitial As DateTime
    Public TempsFinal As DateTime

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Valider()
    End Sub

    ''' <summary>
    ''' Copies the picker value into TempsFinal and then closes; if the form closes any other way,
    ''' TempsFinal keeps whatever it held before.
    ''' </summary>
    Public Sub Valider()
        TempsFinal = DateTimePicker1.Value()
        Me.Close()
    End Sub

    Private Sub Frm_ModifHeureFeuilleTemps_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        DateTimePicker1.Focus()
    End Sub

    Private Sub Frm_ModifHeureFeuilleTemps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Links the KeyPress and Validated handlers: Enter sets it to 1 so that the picker losing
    ''' focus confirms the time.
    ''' </summary>
    Dim iPressEnter As Integer = 0
    Private Sub DateTimePicker1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateTimePicker1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            iPressEnter = 1
            ' Moving focus to btnOK makes the picker validate; DateTimePicker1_Validated then sees
            ' the flag and calls Valider, so Enter confirms without a click.
            Me.btnOK.Focus()
        End If
    End Sub

    Private Sub DateTimePicker1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.Validated
        If iPressEnter = 1 Then
            Valider()
        End If
    End Sub

    Private Sub Frm_ModifHeureFeuilleTemps_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible = True Then
            ' The custom format shows 24-hour hours and minutes, e.g. 14:05; the date part of the
            ' value is kept but not displayed.
            DateTimePicker1.CustomFormat = "HH:mm"
            DateTimePicker1.Format = DateTimePickerFormat.Custom

            ' A value outside the picker's MinDate/MaxDate range, such as an unset DateTime,
            ' throws; the empty Catch leaves the picker at its previous value.
            Try
                DateTimePicker1.Value = TempsInitial
            Catch
            End Try
        End If
    End Sub
End Class
