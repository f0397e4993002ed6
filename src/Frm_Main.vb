Imports SelsaTor.Services
Imports SelsaTor.ConnectionsBDD
Imports WinForm = System.Windows.Forms


Imports SelsaTor.Classes


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This field is Public, so code outside the form can read or set it. It starts False.
    ''' bFormLoadFini is private to this form and also starts False.
    ''' </summary>
    Public bPremiereOuverture As Boolean


    ''' <summary>
    ''' Because this is a Const, the value is fixed at build time and any If on it is settled then.
    ''' Switching it needs a rebuild, not a setting. It is False here.
    ''' </summary>
    Const bVersionLight As Boolean = False


    ''' <summary>
    ''' This two-dimensional array has no bounds yet. It stays Nothing until a ReDim or an
    ''' assignment, so reading it first throws NullReferenceException. ReDim Preserve on it can only
    ''' change the last dimension.
    ''' </summary>
    Dim TablEmpl(,) As String

    Dim NB_PicBoxParPage As Integer
    Dim NB_PicBoxLargeur As Integer
    Dim NB_PicBoxHauteur As Integer
    Dim NB_Empl As Integer
    Dim NB_PageNecessaire As Integer

    ''' <summary>
    ''' While this reader is open, its connection stays busy and cannot run another command, so it
    ''' must be closed before FbComm or any other command reuses that connection. Both fields start
    ''' as Nothing.
    ''' </summary>
    Dim FBReader As System.Data.OleDb.OleDbDataReader

    ''' <summary>
    ''' Durée de l'essai (VersionEssaiXJrs = "1"), en jours depuis la création de la base.
    ''' </summary>
    Const NB_JoursEssai As Integer = 30

    ''' <summary>
    ''' Démarrage: config.cfg et ses réglages, connexion à la base (Frm_InfoConnexion tant qu'elle
    ''' échoue; son Annuler quitte), réglages de ReglesCompil, licence (un essai échu ne continue
    ''' que par l'activation), ouverture de session quand la sécurité est active, droits d'accès et
    ''' mur des photos des employés.
    ''' </summary>
    Private Sub Frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ReadFile("config.cfg", 0, True)
        ResW = Screen.PrimaryScreen.Bounds.Width.ToString
        ResH = Screen.PrimaryScreen.Bounds.Height.ToString

        bProvLoadApp = True
        Do Until ConnexionEtablie()
            Frm_InfoConnexion.ShowDialog()
        Loop
        bProvLoadApp = False
        gConnexionOK = True
        ChargerReglesCompil()

        If VersionEssaiXJrs = "1" AndAlso EssaiEchu() Then
            Frm_Activation.bVersionEchue = True
            Frm_Activation.ShowDialog()
            Frm_Activation.bVersionEchue = False
            If VersionEssaiXJrs = "1" Then End
        End If
        MnuDemoActivationToolStripMenuItem.Visible = (VersionEssaiXJrs = "1")

        If bSecuriteActive Then
            ' Annuler quitte le programme; LoginForm1 remet TimerVerouillage en marche.
            bProvMainLogin = True
            LoginForm1.ShowDialog()
            bProvMainLogin = False
            TimerVerifActivite.Enabled = True
        End If
        CheckUserAccess()

        DisposePicBox()
        For Each pb As PictureBox In PicBoxes
            AddHandler pb.MouseClick, AddressOf PicBoxClick
            AddHandler pb.MouseHover, AddressOf PicBoxMouseHover
        Next
        bFormLoadFini = True
    End Sub

    ''' <summary>Vrai quand la base de ConnStr s'ouvre.</summary>
    Private Function ConnexionEtablie() As Boolean
        Try
            Dim cn As New System.Data.OleDb.OleDbConnection(ConnStr)
            cn.Open()
            cn.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Vrai quand la base a été créée il y a plus de NB_JoursEssai jours.</summary>
    Private Function EssaiEchu() As Boolean
        LectureFBReader(FBReader, "SELECT MON$CREATION_DATE FROM MON$DATABASE")
        FBReader.Read()
        EssaiEchu = (Date.Now > FBReader.GetDateTime(0).AddDays(NB_JoursEssai))
        FBReader.Close()
    End Function
End Class
