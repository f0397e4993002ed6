' Handles the main window's menu and toolbar clicks, which open other forms as children owned by
' this window and report any error in a message box. It also pages through a grid of picture boxes
' and captioned labels held in fixed fields and lists. CheckUserAccess turns menu and toolbar
' items on or off from access levels kept in shared variables. Two timers work together through
' the shared counter g_TempsVerrouil: one counts up toward a lock timeout, and the other resets
' the count on mouse or keyboard activity. One menu item copies the database file, with an
' external nbackup step run before and after the copy.
Imports TenTec.Windows.iGridLib
Imports System.Data.OleDb
Imports System.Windows
Imports System.ComponentModel
Imports System.IO

Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form


    Private Sub DepartementsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartementsToolStripMenuItem.Click
        Try
            ' Passing Me as owner keeps the child form above this window and minimises it with it.
            ' Any error while showing is reported in a message box.
            Frm_Departements.Show(Me)
            Frm_Departements.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Each dimension is checked on its own, so on a 1024x600 screen only the width becomes 1000
    ''' and the height keeps whatever value the form already had.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        '26 novembre 2012
        If ResW >= 1024 Then Frm_Clients.Width = 1000
        If ResH >= 768 Then Frm_Clients.Height = 725

        Try
            Frm_Clients.Show(Me)
            Frm_Clients.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as ToolStripButton2_Click, so the menu item and the toolbar button open the
    ''' clients form at the same size; change both together.
    ''' </summary>
    Private Sub ClientsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientsToolStripMenuItem.Click
        '26 novembre 2012
        If ResW >= 1024 Then Frm_Clients.Width = 1000
        If ResH >= 768 Then Frm_Clients.Height = 725

        Try
            Frm_Clients.Show(Me)
            Frm_Clients.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub QuartsDeTravailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuartsDeTravailToolStripMenuItem.Click
        Try
            Frm_Quarts.Show(Me)
            Frm_Quarts.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same screen-size rule as the clients form: width becomes 1000 only if ResW is at
    ''' least 1024, and height becomes 725 only if ResH is at least 768.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        '26 novembre 2012
        If ResW >= 1024 Then Frm_Employes.Width = 1000
        If ResH >= 768 Then Frm_Employes.Height = 725

        Try
            Frm_Employes.Show(Me)
            Frm_Employes.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Menu twin of ToolStripButton1_Click; keep the two in step.
    ''' </summary>
    Private Sub EmployesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployesToolStripMenuItem1.Click
        '26 novembre 2012
        If ResW >= 1024 Then Frm_Employes.Width = 1000
        If ResH >= 768 Then Frm_Employes.Height = 725

        Try
            Frm_Employes.Show(Me)
            Frm_Employes.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub NiveauxAccesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NiveauxAccesToolStripMenuItem.Click
        Try
            Frm_NiveauxAcces.Show(Me)
            Frm_NiveauxAcces.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub UsagersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsagersToolStripMenuItem.Click
        Try
            Frm_Usagers.Show(Me)
            Frm_Usagers.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves one page forward and redraws through FillPicBoxes, which receives both the page count
    ''' and the new page number; no bound is checked here, so any limit on the page number is left
    ''' to FillPicBoxes.
    ''' </summary>
    Private Sub ToolStripButtonFwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFwd.Click

        PageEnCours = PageEnCours + 1
        FillPicBoxes(NB_PageNecessaire, PageEnCours)
    End Sub

    ''' <summary>
    ''' Moves one page back and redraws in the same way as the forward button.
    ''' </summary>
    Private Sub ToolStripButtonRwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRwd.Click

        PageEnCours = PageEnCours - 1
        FillPicBoxes(NB_PageNecessaire, PageEnCours)
    End Sub


    ''' <summary>
    ''' Hands the picture sizing to SetDimensionImages.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        SetDimensionImages()
    End Sub

    Private Sub TypesDeProjetsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypesDeProjetsToolStripMenuItem.Click
        Try
            Frm_TypeProjets.Show(Me)
            Frm_TypeProjets.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Frm_Main As Frm_Main
    ''' <summary>
    ''' Starts False, so FlowLayoutPanel1_Resize skips DisposePicBox for any resize event that
    ''' arrives before this flag is set to True.
    ''' </summary>
    Dim bFormLoadFini As Boolean = False

    ''' <summary>
    ''' MyBase.New must run before InitializeComponent so that the form exists before the designer
    ''' adds its controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Seventy picture boxes, numbered 0 to 69, are created along with the form, so the grid never
    ''' holds more than seventy pictures at once.
    ''' </summary>
    Private PicBox0 As PictureBox = New PictureBox
    Private PicBox1 As PictureBox = New PictureBox
    Private PicBox2 As PictureBox = New PictureBox
    Private PicBox3 As PictureBox = New PictureBox
    Private PicBox4 As PictureBox = New PictureBox
    Private PicBox5 As PictureBox = New PictureBox
    Private PicBox6 As PictureBox = New PictureBox
    Private PicBox7 As PictureBox = New PictureBox
    Private PicBox8 As PictureBox = New PictureBox
    Private PicBox9 As PictureBox = New PictureBox
    Private PicBox10 As PictureBox = New PictureBox
    Private PicBox11 As PictureBox = New PictureBox
    Private PicBox12 As PictureBox = New PictureBox
    Private PicBox13 As PictureBox = New PictureBox
    Private PicBox14 As PictureBox = New PictureBox
    Private PicBox15 As PictureBox = New PictureBox
    Private PicBox16 As PictureBox = New PictureBox
    Private PicBox17 As PictureBox = New PictureBox
    Private PicBox18 As PictureBox = New PictureBox
    Private PicBox19 As PictureBox = New PictureBox
    Private PicBox20 As PictureBox = New PictureBox
    Private PicBox21 As PictureBox = New PictureBox
    Private PicBox22 As PictureBox = New PictureBox
    Private PicBox23 As PictureBox = New PictureBox
    Private PicBox24 As PictureBox = New PictureBox
    Private PicBox25 As PictureBox = New PictureBox
    Private PicBox26 As PictureBox = New PictureBox
    Private PicBox27 As PictureBox = New PictureBox
    Private PicBox28 As PictureBox = New PictureBox
    Private PicBox29 As PictureBox = New PictureBox
    Private PicBox30 As PictureBox = New PictureBox
    Private PicBox31 As PictureBox = New PictureBox
    Private PicBox32 As PictureBox = New PictureBox
    Private PicBox33 As PictureBox = New PictureBox
    Private PicBox34 As PictureBox = New PictureBox
    Private PicBox35 As PictureBox = New PictureBox
    Private PicBox36 As PictureBox = New PictureBox
    Private PicBox37 As PictureBox = New PictureBox
    Private PicBox38 As PictureBox = New PictureBox
    Private PicBox39 As PictureBox = New PictureBox
    Private PicBox40 As PictureBox = New PictureBox
    Private PicBox41 As PictureBox = New PictureBox
    Private PicBox42 As PictureBox = New PictureBox
    Private PicBox43 As PictureBox = New PictureBox
    Private PicBox44 As PictureBox = New PictureBox
    Private PicBox45 As PictureBox = New PictureBox
    Private PicBox46 As PictureBox = New PictureBox
    Private PicBox47 As PictureBox = New PictureBox
    Private PicBox48 As PictureBox = New PictureBox
    Private PicBox49 As PictureBox = New PictureBox
    Private PicBox50 As PictureBox = New PictureBox
    Private PicBox51 As PictureBox = New PictureBox
    Private PicBox52 As PictureBox = New PictureBox
    Private PicBox53 As PictureBox = New PictureBox
    Private PicBox54 As PictureBox = New PictureBox
    Private PicBox55 As PictureBox = New PictureBox
    Private PicBox56 As PictureBox = New PictureBox
    Private PicBox57 As PictureBox = New PictureBox
    Private PicBox58 As PictureBox = New PictureBox
    Private PicBox59 As PictureBox = New PictureBox
    Private PicBox60 As PictureBox = New PictureBox
    Private PicBox61 As PictureBox = New PictureBox
    Private PicBox62 As PictureBox = New PictureBox
    Private PicBox63 As PictureBox = New PictureBox
    Private PicBox64 As PictureBox = New PictureBox
    Private PicBox65 As PictureBox = New PictureBox
    Private PicBox66 As PictureBox = New PictureBox
    Private PicBox67 As PictureBox = New PictureBox
    Private PicBox68 As PictureBox = New PictureBox
    Private PicBox69 As PictureBox = New PictureBox

    ''' <summary>
    ''' Seventy labels, numbered 0 to 69, match the seventy picture boxes one for one.
    ''' </summary>
    Private Lbl_Empl0 As Label = New Label
    Private Lbl_Empl1 As Label = New Label
    Private Lbl_Empl2 As Label = New Label
    Private Lbl_Empl3 As Label = New Label
    Private Lbl_Empl4 As Label = New Label
    Private Lbl_Empl5 As Label = New Label
    Private Lbl_Empl6 As Label = New Label
    Private Lbl_Empl7 As Label = New Label
    Private Lbl_Empl8 As Label = New Label
    Private Lbl_Empl9 As Label = New Label
    Private Lbl_Empl10 As Label = New Label
    Private Lbl_Empl11 As Label = New Label
    Private Lbl_Empl12 As Label = New Label
    Private Lbl_Empl13 As Label = New Label
    Private Lbl_Empl14 As Label = New Label
    Private Lbl_Empl15 As Label = New Label
    Private Lbl_Empl16 As Label = New Label
    Private Lbl_Empl17 As Label = New Label
    Private Lbl_Empl18 As Label = New Label
    Private Lbl_Empl19 As Label = New Label
    Private Lbl_Empl20 As Label = New Label
    Private Lbl_Empl21 As Label = New Label
    Private Lbl_Empl22 As Label = New Label
    Private Lbl_Empl23 As Label = New Label
    Private Lbl_Empl24 As Label = New Label
    Private Lbl_Empl25 As Label = New Label
    Private Lbl_Empl26 As Label = New Label
    Private Lbl_Empl27 As Label = New Label
    Private Lbl_Empl28 As Label = New Label
    Private Lbl_Empl29 As Label = New Label
    Private Lbl_Empl30 As Label = New Label
    Private Lbl_Empl31 As Label = New Label
    Private Lbl_Empl32 As Label = New Label
    Private Lbl_Empl33 As Label = New Label
    Private Lbl_Empl34 As Label = New Label
    Private Lbl_Empl35 As Label = New Label
    Private Lbl_Empl36 As Label = New Label
    Private Lbl_Empl37 As Label = New Label
    Private Lbl_Empl38 As Label = New Label
    Private Lbl_Empl39 As Label = New Label
    Private Lbl_Empl40 As Label = New Label
    Private Lbl_Empl41 As Label = New Label
    Private Lbl_Empl42 As Label = New Label
    Private Lbl_Empl43 As Label = New Label
    Private Lbl_Empl44 As Label = New Label
    Private Lbl_Empl45 As Label = New Label
    Private Lbl_Empl46 As Label = New Label
    Private Lbl_Empl47 As Label = New Label
    Private Lbl_Empl48 As Label = New Label
    Private Lbl_Empl49 As Label = New Label
    Private Lbl_Empl50 As Label = New Label
    Private Lbl_Empl51 As Label = New Label
    Private Lbl_Empl52 As Label = New Label
    Private Lbl_Empl53 As Label = New Label
    Private Lbl_Empl54 As Label = New Label
    Private Lbl_Empl55 As Label = New Label
    Private Lbl_Empl56 As Label = New Label
    Private Lbl_Empl57 As Label = New Label
    Private Lbl_Empl58 As Label = New Label
    Private Lbl_Empl59 As Label = New Label
    Private Lbl_Empl60 As Label = New Label
    Private Lbl_Empl61 As Label = New Label
    Private Lbl_Empl62 As Label = New Label
    Private Lbl_Empl63 As Label = New Label
    Private Lbl_Empl64 As Label = New Label
    Private Lbl_Empl65 As Label = New Label
    Private Lbl_Empl66 As Label = New Label
    Private Lbl_Empl67 As Label = New Label
    Private Lbl_Empl68 As Label = New Label
    Private Lbl_Empl69 As Label = New Label

    ''' <summary>
    ''' Default picture box width, height and gap in pixels; 300 by 225 gives a 4:3 ratio.
    ''' </summary>
    Dim LargeurPicBox As Integer = 300
    Dim HauteurPicBox As Integer = 225
    Dim EspaceEntrePicBox As Integer = 10

    ''' <summary>
    ''' Starts at 1, so page numbers counted by the forward and back buttons are 1-based.
    ''' </summary>
    Public PageEnCours As Integer = 1
    Public FbComm As New OleDb.OleDbCommand
    ''' <summary>
    ''' Public lists, so other code can reach the picture boxes and labels as collections instead of
    ''' the numbered fields.
    ''' </summary>
    Public PicBoxes As New List(Of PictureBox)
    Public LabelsEmpl As New List(Of Label)

    ''' <summary>
    ''' A new SelectLanguage form is made on each click and disposed as soon as LoadSettingsAndShow
    ''' returns, so nothing from one use carries over to the next.
    ''' </summary>
    Private Sub LangueToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LangueToolStripMenuItem1.Click
        Dim Frm As New SelectLanguage
        Frm.LoadSettingsAndShow(True)
        Frm.Dispose()
        Frm = Nothing
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            Frm_Projets.Show(Me)
            Frm_Projets.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FlowLayoutPanel1_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowLayoutPanel1.BindingContextChanged

    End Sub

    ''' <summary>
    ''' After loading is finished, every resize of the panel disposes the picture boxes through
    ''' DisposePicBox.
    ''' </summary>
    Private Sub FlowLayoutPanel1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles FlowLayoutPanel1.Resize
        If bFormLoadFini Then DisposePicBox()
    End Sub

    Private Sub ProjetsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjetsToolStripMenuItem.Click
        '19 nov 2012
        Try
            Frm_Projets.Show(Me)
            Frm_Projets.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ÀProposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÀProposToolStripMenuItem.Click
        Try
            Frm_About.Show(Me)
            Frm_About.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    '25 nov 2012
    Private Sub VerouillerMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerouillerMenuItem.Click
        ' The flag is True only while the modal login dialog is open, because ShowDialog blocks
        ' until it closes and the flag is then cleared.
        bProvMainLogin = True
        LoginForm1.ShowDialog(Me)  'ici, c'est Frm_Main
        bProvMainLogin = False
    End Sub
    ''' <summary>
    ''' Each area follows the same rule: level 1 disables its items and level 2 or higher enables
    ''' them. Any other value, such as 0, leaves the items in their current Enabled state. For
    ''' example, gNA_Clients = 1 turns off ToolStripButton2 and ClientsToolStripMenuItem, and
    ''' gNA_Clients = 3 turns both on.
    ''' </summary>
    Sub CheckUserAccess()
        If gNA_Employes = 1 Then
            ToolStripButton1.Enabled = False
            EmployesToolStripMenuItem1.Enabled = False   'était (edit)
        ElseIf gNA_Employes >= 2 Then
            ToolStripButton1.Enabled = True
            EmployesToolStripMenuItem1.Enabled = True  'Manage / edit
        End If

        If gNA_Facturation = 1 Then
            ToolStripButton8.Enabled = False
        ElseIf gNA_Facturation >= 2 Then
            ToolStripButton8.Enabled = True
        End If

        If gNA_Clients = 1 Then
            ToolStripButton2.Enabled = False
            ClientsToolStripMenuItem.Enabled = False  'lect seul
        ElseIf gNA_Clients >= 2 Then
            ToolStripButton2.Enabled = True
            ClientsToolStripMenuItem.Enabled = True
        End If

        If gNA_Projets = 1 Then
            ToolStripButton5.Enabled = False
            ProjetsToolStripMenuItem.Enabled = False  'lect seul
        ElseIf gNA_Projets >= 2 Then
            ToolStripButton5.Enabled = True
            ProjetsToolStripMenuItem.Enabled = True  'Manage / edit
        End If

        If gNA_TypeProjets = 1 Then
            TypesDeProjetsToolStripMenuItem.Enabled = False  'lect seul
        ElseIf gNA_TypeProjets >= 2 Then
            TypesDeProjetsToolStripMenuItem.Enabled = True '/ edit
        End If

        If gNA_Postes = 1 Then
            PostesTravailToolStripMenuItem.Enabled = False  'lect seul
        ElseIf gNA_Postes >= 2 Then
            PostesTravailToolStripMenuItem.Enabled = True '/ edit
        End If

        If gNA_Avertissements = 1 Then
            AvertissementsToolStripMenuItem1.Enabled = False  'lect seul et toolstrip
            ToolStripButton6.Enabled = False
        ElseIf gNA_Avertissements >= 2 Then
            AvertissementsToolStripMenuItem1.Enabled = True  'Manage canceled/ edit
            ToolStripButton6.Enabled = True
        End If

        '        ToolStripButton7, MessagerieToolStripMenuItem
        If gNA_Messagerie = 1 Then
            MessagerieToolStripMenuItem.Enabled = False  'lect seul et toolstrip
            ToolStripButton7.Enabled = False
        ElseIf gNA_Messagerie >= 2 Then
            MessagerieToolStripMenuItem.Enabled = True  'Manage canceled/ edit
            ToolStripButton7.Enabled = True
        End If

        If gNA_Departements = 1 Then
            DepartementsToolStripMenuItem.Enabled = False  'lect seul
        ElseIf gNA_Departements >= 2 Then
            DepartementsToolStripMenuItem.Enabled = True '/ edit
        End If

        If gNA_Quarts = 1 Then
            QuartsDeTravailToolStripMenuItem.Enabled = False  'lect seul
        ElseIf gNA_Quarts >= 2 Then
            QuartsDeTravailToolStripMenuItem.Enabled = True '/ edit
        End If

        ' Only the toolbar button is switched here, because no menu item is tied to gNA_Rapports
        ' in this method.
        If gNA_Rapports = 1 Then
            ToolStripButton4.Enabled = False  'lect seul et menu stripitem
        ElseIf gNA_Rapports >= 2 Then
            ToolStripButton4.Enabled = True '/ edit
        End If

        If gNA_NiveauxAcces = 1 Then
            NiveauxAccesToolStripMenuItem.Enabled = False  'lect seul
        ElseIf gNA_NiveauxAcces >= 2 Then
            NiveauxAccesToolStripMenuItem.Enabled = True '/ edit
        End If

        If gNA_GestionUsagers = 1 Then
            UsagersToolStripMenuItem.Enabled = False  'lect seul
        ElseIf gNA_GestionUsagers >= 2 Then
            UsagersToolStripMenuItem.Enabled = True '/ edit
        End If

        If gNA_GeneralSettings = 1 Then
            ParametresToolStripMenuItem.Enabled = False  'lect seul et toolstripitem
            ToolStripMenuItem9.Enabled = False
        ElseIf gNA_GeneralSettings >= 2 Then
            ParametresToolStripMenuItem.Enabled = True '/ edit
            ToolStripMenuItem9.Enabled = True
        End If

        ' One level controls four items: the suppliers and parts menu items and ToolStripButton9
        ' and ToolStripButton10.
        If gNA_Fournisseurs = 1 Then
            'FournisseursToolStripMenuItem1, PiècesToolStripMenuItem, ToolStripButton9Fournisseurs
            '   ToolStripButton10 Pièces
            FournisseursToolStripMenuItem.Enabled = False  'lect seul
            PiècesToolStripMenuItem.Enabled = False
            ToolStripButton9.Enabled = False
            ToolStripButton10.Enabled = False
        ElseIf gNA_Fournisseurs >= 2 Then
            FournisseursToolStripMenuItem.Enabled = True
            PiècesToolStripMenuItem.Enabled = True
            ToolStripButton9.Enabled = True
            ToolStripButton10.Enabled = True
        End If

        ' The personalisation menu and the language menu item share this one level.
        If gNA_Personalize = 1 Then
            'SELECT LANGUAGE
            'menu Paramètres | personnalisation
            PersonnalisationToolStripMenuItem.Enabled = False  'lect seul
            LangueToolStripMenuItem1.Enabled = False
        ElseIf gNA_Personalize >= 2 Then
            PersonnalisationToolStripMenuItem.Enabled = True
            LangueToolStripMenuItem1.Enabled = True
        End If

        If gNA_SecurityOptions = 1 Then
            ToolStripMenuItem2.Enabled = False
        ElseIf gNA_SecurityOptions >= 2 Then
            ToolStripMenuItem2.Enabled = True
        End If

    End Sub


    Private Sub ToolStripMenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            Frm_OptionsSecurite.Show(Me)
            Frm_OptionsSecurite.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each tick adds one to g_TempsVerrouil, and the lock dialog opens when the count reaches the
    ''' timeout. The tick exits early when there is no connection or when LoginForm1 is already
    ''' visible, so the count stays frozen while the lock screen is up.
    ''' </summary>
    Private Sub TimerVerouillage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerVerouillage.Tick
        If gConnexionOK = False Then Exit Sub
        If LoginForm1.Visible Then Exit Sub

        If g3DureeTimerAvantVerouillageParDefaut <> 0 And bSecuriteActive = True Then
            ' The timeout is gTablFichier(3) read as a number and multiplied by 60; for "5" the
            ' dialog opens when the count reaches 300. If Val returns 0, the test matches whenever
            ' the count is 0.
            If g_TempsVerrouil = Val(gTablFichier(3)) * 60 Then
                ' The count is reset before the dialog opens, so after unlocking the countdown
                ' starts again from zero.
                g_TempsVerrouil = 0
                bProvMainLogin = True
                LoginForm1.ShowDialog(Me)  'ici, c'est Frm_Main
                bProvMainLogin = False
            Else
                g_TempsVerrouil = g_TempsVerrouil + 1
            End If
        End If
    End Sub



    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        '14 déc 2012
        HelpFiles()

    End Sub

    ''' <summary>
    ''' Works alongside TimerVerouillage: any mouse move or key press between two ticks sets the
    ''' shared count back to 0, which delays the lock.
    ''' </summary>
    Private Sub TimerVerifActivite_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerVerifActivite.Tick
        If gConnexionOK = False Then Exit Sub

        ' Compares the cursor with its position on the previous tick and then saves the current
        ' position for the next comparison.
        If g_MemPositionSouris <> MousePosition Then g_TempsVerrouil = 0
        g_MemPositionSouris = MousePosition
        Dim iDEBUG As Integer
        ' Polls virtual key codes 1 through 256 with GetAsyncKeyState.
        For iDEBUG = 1 To 256
            Dim retval As Long = GetAsyncKeyState(iDEBUG)
            ' The high bit, &H8000, of the key state is set while that key is held down.
            If retval And &H8000 Then
                g_TempsVerrouil = 0
            End If
        Next
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            Frm_Rapports.Show(Me)
            Frm_Rapports.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
    End Sub

    ''' <summary>
    ''' Makes a copy of the database file in three steps that must stay in this order. nbackup -L is
    ''' run on the database file, the file is copied to the chosen path, and nbackup -N is run on
    ''' the same file. Because On Error Resume Next is in force, the -N step still runs when the
    ''' copy fails.
    ''' </summary>
    Private Sub SauvegardeBaseDeDonneesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SauvegardeBaseDeDonnéesToolStripMenuItem.Click
        Dim FsO As Object
        Dim sFichierSAvegarde As String, sNomFichierDefaut As String
        Dim s As String, sApp As String, sTemp As String, sTemp2 As String

        'déterminer la date et l'heure présente pour le nom de fichier.
        sFichierSAvegarde = "SelriroTimeSheet_" & DateTime.Now.Year & Format(DateTime.Now.Month, "00") & Format(DateTime.Now.Day, "00") & Format(DateTime.Now.Hour, "00") & Format(DateTime.Now.Minute, "00")
        ' The suggested name is built from the year and from the month, day, hour and minute, each
        ' padded to two digits, so month 3 becomes "03" and minute 5 becomes "05".
        SaveFileDialog1.Filter = "Copie de bases de données(*.gbk)|*.gbk"
        SaveFileDialog1.FileName = sFichierSAvegarde
        SaveFileDialog1.ShowDialog()
        sNomFichierDefaut = SaveFileDialog1.FileName
        ' The dialog's result is not read. After Cancel, FileName keeps the bare suggested name,
        ' but after OK it holds a full path, so an unchanged name means the user cancelled.
        If sNomFichierDefaut = sFichierSAvegarde Then Exit Sub  '5 avril - 2013

        'sur la boite de dialogue, ajouter le filtre relatif aux fichiers .gbk et fournir
        ' un suggestion de fichier pour enregistrer la sauvegarde avec la date en cours.

        '4 janv 2014
        'les spaces vont causer un pb de syntaxe => toujours mettre le champ sCheminapp entre guillemets
        sApp = sCheminApp & "\nbackup.exe "
        ' The data path is put in quotes so that a path with spaces reaches nbackup as one
        ' argument.
        sTemp = " -U SYSDBA -P " & gMotPDBase & " -L " & """" & Trim(sCheminData) & "/TS_DBASE.FDB" & """"
        sTemp2 = Nothing
        'on enregistre en .gbk
        '10 déc 2012
        Shell("""" & sCheminApp & "\nbackup.exe" & """" & " " & sTemp, AppWinStyle.NormalNoFocus, True) 'ne pas oublier de mettre le CD en chemin absolu
        '4 janv 2014
        FsO = CreateObject("Scripting.FileSystemObject")
        On Error Resume Next
        ' The copy reads the file straight from sCheminData, so it only works when that path can
        ' be reached from this machine.
        FsO.copyfile(Trim(sCheminData) & "/TS_DBASE.FDB", sNomFichierDefaut)
        ' Errors 76 (path not found) and 53 (file not found) mean the data file is not reachable
        ' from this machine. Any other error number is shown with its description.
        If Err.Number = 76 Or Err.Number = 53 Then
            MsgBox("Le serveur de données configuré actuellement n'est pas ''(local)''.  Pour effectuer une sauvegarde de la base de données sur le serveur, vous devez le faire à partir de celui-ci.")
        ElseIf Err.Number <> 0 Then
            MsgBox(Err.Description)
        End If
        ' Same command line as the first call except -N in place of -L, which undoes the -L step.
        sTemp = " -U SYSDBA -P " & gMotPDBase & " -N " & """" & Trim(sCheminData) & "/TS_DBASE.FDB" & """" 'return the DBase file in the right state.
        ' The True argument makes Shell wait for nbackup to exit, just as it did for the first
        ' call, before the method goes on.
        Shell("""" & sCheminApp & "\nbackup.exe" & """" & " " & sTemp, AppWinStyle.NormalNoFocus, True)
        ' Turns off the error suppression that was set before the copy, so errors after this line
        ' are raised again.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' The flag is True only during the modal ShowDialog call, so Frm_InfoConnexion can tell that
    ''' it was opened from this menu item.
    ''' </summary>
    Private Sub ToolStripMenuInfoConnexionDBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        bProvMenuInfoConnexion = True
        Frm_InfoConnexion.ShowDialog()
        bProvMenuInfoConnexion = False
    End Sub


End Class
