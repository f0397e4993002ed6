Imports System.Windows.Forms.DataGridView
Imports System.Drawing
Imports TenTec.Windows.iGridLib

Partial Public Class Frm_FeuilleTemps

    Public EtatRecordsetMan As Integer
    Public ModeInsertionTempsEnCours As Integer = 2 'Stocke le mode d'insertion de temps couramment utilisé (par pourcent ou par projets) ==> par projets par défaut
    Private NbreHeureJourSelonQuart As Double 'Variable calculée à partir de l'âge de l'empl et de ses HresPerJrSelonEmpl ds l'Emplmt et utilisée pour l'affichage du nbre d'hres par jour dans la pleine prochaine semaine
    Private NbreHeureSemSelonQuart As Double 'Variable calculée à partir de NbreHeureJourSelonQuart et utilisée pour l'affichage du nbre d'hres par semaine dans la pleine prochaine semaine
    ''' <summary>
    ''' In VB, Nothing assigned to a DateTime is DateTime.MinValue, not a null, so the uninitialized
    ''' state is tested by comparing with Nothing or MinValue.
    ''' </summary>
    Private MomentDebutQuart As DateTime = Nothing 'Mis à nothing indique un état non initialisé
    Private MomentDebutJourSelonQuart As DateTime = Nothing 'Variable calculée à partir de l'âge de l'empl et de ses HresPerJrSelonEmpl ds l'Emplmt et utilisée pour l'affichage du début du premier jour dans la pleine prochaine semaine
    Private sReqEnCours As String = "" 'Stocke le texte de la requête de sélection qui sera utilisée pour la génération du rapport grid-tables
    ''' <summary>
    ''' The bound 200 gives 201 slots, indices 0 through 200.
    ''' </summary>
    Private TablTempsChevauche(200) As Object 'Stocke les temps existants durant une période où le empl voudrait insérer une nouvelle activité
    Private LigneEnCoursPourModif As Integer 'Stocke le vidx0 dans le FsetTemps de la ligne de grille que empl a choisi pour modif
    Private tim5 As Boolean = False
    Private tim6 As Boolean = False
    Private CmdM1 As Boolean 'Un appui sur btnMoins1 set cette variable à TRUE
    Private CmdP1 As Boolean 'Un appui sur btnPlus1 set cette variable à TRUE
    Private CtrDate As Integer 'Ctr qui est utilisé par les timers 3 et 4 pour déterminer le rythme d'incrémentation de l'heure de début
    Public ModifCode As Boolean 'Utilisée pour que la detection de changement sur les CheckBoxes de taches ne soit pas utilisée lorsque le check est le résultat d'un changement de Activité affichée plutôt que du résultat d'un clic du User sur le contrôle su grid
    Private VTimUpDwn5 As Boolean
    Private VTimUpDwn6 As Boolean

    Dim ListeBtnJour As New List(Of Button)
    Dim ListeLblDate As New List(Of Label)
    ''' <summary>
    ''' btn, lbl and i are form-level fields, so their values persist between calls and are shared
    ''' by every method that uses them.
    ''' </summary>
    Dim btn As Button
    Dim lbl As Label
    Dim i As Integer
    Dim CouleurBtnJour As Color = Color.PaleGoldenrod
    Dim CouleurRougePale As Color = Color.IndianRed
    Private NoJourEnCours As Integer
    Private NoSemaineEnCours As Integer = 0
    ''' <summary>
    ''' Nothing here also means DateTime.MinValue, as for DateLaPlusLoinPermise below.
    ''' </summary>
    Private DateEnCours As DateTime = Nothing
    Private DateLaPlusLoinPermise As DateTime = Nothing
    Private NoSeqEnregTempsEnCours As Integer = 0 'Key ds MtrsBase ==> Ne varie pas avec le code de projet
    Private NoProjetEnCoursModif As Integer = 0
    Private NoActiviteEnCoursModif As Integer = 0
    Private NoteEnCoursModif As String = ""
    Private dblFacteurEnCoursModif As Double = 1.0
    Private NoRefEnCoursModif As String = ""
    Public NoEmplEnCours As Integer = 0

    Private FbReaderLOC As OleDb.OleDbDataReader

    ''' <summary>
    ''' Controls exist only after InitializeComponent, so any code touching them must follow this
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
