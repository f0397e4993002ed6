Imports System.Reflection

''' <summary>
''' Answers the message boxes and modal dialogs that the program opens during a test: a WinForms timer
''' ticks inside their modal loop on the test's thread. Message boxes get the answers given, in order, then
''' Yes or OK; each text shown is kept in Messages. A dialog named with Sur gets its action.
''' </summary>
Friend NotInheritable Class Repondeur
    Implements IDisposable

    Private ReadOnly minuterie As New Timer With {.Interval = 50}
    Private ReadOnly reponses As Queue(Of DialogResult)
    Private ReadOnly actions As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly vus As New HashSet(Of Form)
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ParamArray reponsesMsgBox() As DialogResult)
        reponses = New Queue(Of DialogResult)(reponsesMsgBox)
        AddHandler minuterie.Tick, AddressOf Repondre
        minuterie.Start()
    End Sub

    ''' <summary>Runs the action once each time a modal dialog of that name (Form.Name) opens.</summary>
    Public Function Sur(nomForm As String, action As Action(Of Form)) As Repondeur
        actions(nomForm) = action
        Return Me
    End Function

    Private Sub Repondre(sender As Object, e As EventArgs)
        ' A dialog closed and shown again (a default instance) is acted on again.
        vus.RemoveWhere(Function(f) Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                If Not f.Visible OrElse vus.Contains(f) Then Continue For
                vus.Add(f)
                Dim champ = Function(nom As String) f.GetType().GetField(nom, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                Messages.Add(CStr(champ("msgbox_text")))
                Dim boutons = CType(champ("msgbox_buttons"), MessageBoxButtons)
                f.DialogResult = If(reponses.Count > 0, reponses.Dequeue(), If(boutons = MessageBoxButtons.YesNo OrElse boutons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK))
                f.Close()
            ElseIf f.Modal AndAlso f.Visible AndAlso Not vus.Contains(f) AndAlso actions.ContainsKey(f.Name) Then
                vus.Add(f)
                actions(f.Name)(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        minuterie.Stop()
        minuterie.Dispose()
    End Sub

End Class
