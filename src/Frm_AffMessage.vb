Imports System.Data.OleDb

''' <summary>
''' Messages non lus de l'employé en cours (gNoEmplEnCours), affichés avant sa feuille de temps,
''' du plus ancien au plus récent; chacun est marqué lu (mempLu, mempDateLu) une fois affiché.
''' </summary>
Public Class Frm_AffMessage

    ''' <summary>
    ''' Holds the mempNoSeq of each message that Load shows, so that Shown can mark exactly those
    ''' rows as read.
    ''' </summary>
    Private ListeNoSeq As New List(Of Integer)

    Public Sub New()

        InitializeComponent()

        ' The handler is removed again in Frm_AffMessage_Disposed.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub Frm_AffMessage_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Frm_AffMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim FBReader As OleDbDataReader

        ml_UpdateControls()

        ' Only unread rows for the current employee are read, oldest first; mesNoSeq keeps
        ' messages with the same creation date in a fixed order.
        FBReader = LectureParam("SELECT mesDateCreation, mesMessage, mempNoSeq FROM MessagesEmpl JOIN Messages ON mempNoMessage = mesNoSeq " &
                                "WHERE mempNoEmpl = ? AND mempLu = 0 ORDER BY mesDateCreation, mesNoSeq", gNoEmplEnCours)
        txtMessage.Text = ""
        While FBReader.Read()
            ' A message with no creation date is shown without a date line.
            If Not FBReader.IsDBNull(0) Then txtMessage.AppendText(Format(FBReader.GetDateTime(0), "g") & vbCrLf)
            txtMessage.AppendText(FBReader.GetString(1) & vbCrLf & vbCrLf)
            ListeNoSeq.Add(FBReader.GetInt32(2))
        End While
        FBReader.Close()
        txtMessage.SelectionStart = 0

    End Sub

    ''' <summary>
    ''' Load has already filled ListeNoSeq; an empty list means nothing is updated.
    ''' </summary>
    Private Sub Frm_AffMessage_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'Les messages affichés sont marqués lus
        For Each NoSeq As Integer In ListeNoSeq
            ' Each row gets its own committed UPDATE; the values fill the "?" placeholders in
            ' order, so the timestamp comes first and the key second.
            ExecuteQuery("UPDATE MessagesEmpl SET mempLu = 1, mempDateLu = ? WHERE mempNoSeq = ?", DateTime.Now, NoSeq)
        Next

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub ml_UpdateControls()
        Me.Text = ml_string(839, "Message")
        Me.LblAff_Message.Text = ml_string(840, "Message :")
    End Sub

End Class
