' Declares the report form's controls, its report state and per-table settings for shifts,
' employees and clients. The controls are WithEvents fields that pick a period for employees or
' for clients and a sort order. Each table gets a block of the same shape: a field count, parallel
' arrays for grid columns, the edit dialog and the search dialog, then the table names, key column
' and grouping clause used to build queries. The constructor creates the controls through
' InitializeComponent. Dispose releases the components container and then always defers to the
' base Form.
#Region "Requiert directives"
Option Explicit On

Imports System
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.Parameters
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Rapports
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field stays Nothing until InitializeComponent assigns it, and then it can
    ''' raise events to handlers that use Handles clauses on it.
    ''' </summary>
    Friend WithEvents btnShowEmpl As System.Windows.Forms.Button
    Friend WithEvents GroupBoxPeriodeEmpl As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPickPer2Empl As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSemAvEmpl As System.Windows.Forms.Button
    Friend WithEvents btnSemRecEmpl As System.Windows.Forms.Button
    Friend WithEvents txtSemEmpl As System.Windows.Forms.TextBox
    Friend WithEvents DTPickPer1Empl As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' These four radio buttons sit in the employee period group box beside the month and year
    ''' combos, the day picker and the two range pickers.
    ''' </summary>
    Friend WithEvents radbtnPer4Empl As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnPer3Empl As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnPer2Empl As System.Windows.Forms.RadioButton
    Friend WithEvents CmbMoisEmpl As System.Windows.Forms.ComboBox
    Friend WithEvents radbtnPer1Empl As System.Windows.Forms.RadioButton
    Friend WithEvents DTPickJourEmpl As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Employee and client controls come in matching pairs (year combos, sort group boxes, period
    ''' strings), so a change on one side usually needs the same change on the other.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents CmbAnneeEmpl As System.Windows.Forms.ComboBox
    Friend WithEvents CmbAnneeClient As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxTri As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The project and date sort buttons both live in GroupBoxTri, so they act as one exclusive
    ''' choice; the client pair in GroupBoxTriClient is a separate choice.
    ''' </summary>
    Friend WithEvents RadioButtonTriParProjet As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTriParDate As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxTriClient As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonClientTrierParProjet As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonClientTrierParDate As System.Windows.Forms.RadioButton

#Region "Declaration des variables"
    ' *************************************************************************************************************************
    ' *************************************************************************************************************************

    'Variables generiques publiques
    Private sCompanyName As String = ""
    ''' <summary>
    ''' These shared string fields start as empty strings rather than Nothing, so concatenating them
    ''' into query text works before any period or report type is chosen.
    ''' </summary>
    Private sCritPeriode As String = ""
    Private sTypeRapport As String = ""
    Private sReqEnCours As String = ""
    Private bShowOnly As Boolean = False

    ''' <summary>
    ''' Unlike the fields above, these strings have no initializer and stay Nothing until assigned.
    ''' </summary>
    Private sReqEmpl As String
    Private sReqActivite As String
    Private sReqPeriodeEmpl As String
    Private sReqPeriodeClient As String
    Private sTexteReqPeriodeEmpl As String
    Private sTexteReqPeriodeClient As String
    Private sTexteReqEmpl As String
    Private sTexteReqActivite As String
    Private sReqClient As String
    Private sTexteReqClient As String
    Private lNoQuartEnCours As Long
    ''' <summary>
    ''' Typed Integer even though the other s-prefixed fields here hold strings; sHreCoupFormatLong,
    ''' on the next line, is the string form.
    ''' </summary>
    Private sHreCoupureActif As Integer
    Private sHreCoupFormatLong As String
    Private sJrCrRappActif As String
    Private iJrCrRappActif As String    'Numerique, pour calculer le jour de depart des cycles de rapport

    'ParamRapports
    Private DateSem1Empl As Date
    Private DateSem2Empl As Date
    Private DatelimiteEmpl As Date
    Private DateSem1Client As Date
    Private DateSem2Client As Date
    Private DatelimiteClient As Date
    Private X As Integer

    ' *************************************************************************************************************************
    'Variables reliees au Grid Multi-Colonnes  :    QUARTS 
    ' *************************************************************************************************************************
    Private Const NB_ChampsGridQuart = 3
    ''' <summary>
    ''' These parallel arrays are declared without bounds and stay Nothing until ReDim sizes them,
    ''' so reading one earlier throws NullReferenceException. Entries at the same index describe the
    ''' same grid column: field, title, sort field, width and type.
    ''' </summary>
    Private sChampsGridQuart() As String
    Private sTitreChampsGridQuart() As String
    Private sChampsTriGridQuart() As String
    Private LargeurColGridQuart() As Double
    Private sTypeChampsGridQuart() As String

    ' *************************************************************************************************************************
    'Variables reliees a la Feuille ModalDialog de Saisie-Modif Quart 
    ' *************************************************************************************************************************
    Public Const NB_ChampsFeuilleQuart = 0
    Public sChampsFeuilleQuart() As String
    Public sTitreChampsFeuilleQuart() As String

    Public sTypeChampsFeuilleQuart() As String

    ' *************************************************************************************************************************
    'Variables reliees a la Feuille ModalDialog de Recherche  :    QUARTS 
    ' *************************************************************************************************************************
    Private Const NB_ChampsRechercheQuart = 0
    Private sChampsRechercheQuart() As String
    Private sTitreChampsRechercheQuart() As String
    Private sTypeChampsRechercheQuart() As String
    Private sMemChampsRechercheQuart() As String

    ' *************************************************************************************************************************
    'Variables reliees a la Feuille ModalDialog de Saisie-Modif et Recherche  :    QUARTS 
    ' *************************************************************************************************************************
    Public Const NB_GroupeOptionsQuart = 0
    Private NB_TotalRadioButtonsFeuilleQuart As Integer
    ''' <summary>
    ''' Two-dimensional Object array, so each cell can hold a control or a value; the paired String
    ''' array beside it holds the group definitions.
    ''' </summary>
    Public sListeRadioButtonsQuart(,) As Object
    Public sListeGroupeOptionsQuart(,) As String

    ''' <summary>
    ''' sTableQuart is the text placed in FROM, sTableSeuleQuart is the bare upper-case table name,
    ''' and sChampsRefQuart is the key column that identifies a row.
    ''' </summary>
    Public sTableQuart As String = "Quarts"
    Public sTableSeuleQuart As String = "QUARTS"
    Public sChampsRefQuart As String = "quNoSeq"
    ''' <summary>
    ''' An empty string means no GROUP BY is added for this table.
    ''' </summary>
    Public sClauseGroupByQuart As String = ""
    Private NB_SelectedRowsEnCoursQuart As Integer
    ''' <summary>
    ''' Holds selected grid rows in two dimensions; like the other arrays it is Nothing until sized.
    ''' </summary>
    Private sTablSelectedRowsQuart(,) As Integer
    ''' <summary>
    ''' Long matches the key-column numbering held in NoSeqEnCours fields for every table.
    ''' </summary>
    Public NoSeqEnCoursQuart As Long
    Public ActionEnCoursQuart As Integer

    ''' <summary>
    ''' Holds a reference to a separate modal form for adding or editing, kept in a field so it
    ''' outlives a single method call.
    ''' </summary>
    Private FeuilleAjoutModifQuart As System.Windows.Forms.Form
    Private sTxt_RechQuart() As String

    ' *************************************************************************************************************************
    'Variables reliees au Grid Multi-Colonnes  :    EMPLOYES 
    ' *************************************************************************************************************************
    Private Const NB_ChampsGridEmpl = 5
    Private sChampsGridEmpl() As String
    Private sTitreChampsGridEmpl() As String
    Private sChampsTriGridEmpl() As String
    Private LargeurColGridEmpl() As Double
    Private sTypeChampsGridEmpl() As String

    ' *************************************************************************************************************************
    'Variables reliees a la Feuille ModalDialog de Saisie-Modif Employe 
    ' *************************************************************************************************************************
    Public Const NB_ChampsFeuilleEmpl = 33
    Public sChampsFeuilleEmpl() As String
    Public sTitreChampsFeuilleEmpl() As String

    Public sTypeChampsFeuilleEmpl() As String

    ' *************************************************************************************************************************
    'Variables reliees a la Feuille ModalDialog de Recherche  :    EMPLOYES 
    ' *************************************************************************************************************************
    Private Const NB_ChampsRechercheEmpl = 6
    Private sChampsRechercheEmpl() As String
    Private sTitreChampsRechercheEmpl() As String
    Private sTypeChampsRechercheEmpl() As String
    Private sMemChampsRechercheEmpl() As String

    ' *************************************************************************************************************************
    'Variables reliees a la Feuille ModalDialog de Saisie-Modif et Recherche  :    EMPLOYES 
    ' *************************************************************************************************************************
    Public Const NB_GroupeOptionsEmpl = 0
    Private NB_TotalRadioButtonsFeuilleEmpl As Integer
    Public sListeRadioButtonsEmpl(,) As Object
    Public sListeGroupeOptionsEmpl(,) As String

    ''' <summary>
    ''' Unlike the other table blocks, this FROM text is a chain of LEFT JOINs, so an employee with
    ''' no matching post, department or shift still returns one row and that side's columns come
    ''' back null. Code that reads po-, de- or qu- columns from it must handle DBNull.
    ''' </summary>
    Public sTableEmpl As String = "Employes LEFT JOIN Postes ON emNoPoste = poNoSeq LEFT JOIN Departements ON emNoDepartement = deNoSeq LEFT JOIN Quarts ON emNoQuart = quNoSeq"
    ''' <summary>
    ''' The bare name is needed wherever the joined FROM text cannot be used, such as naming a
    ''' single table.
    ''' </summary>
    Public sTableSeuleEmpl As String = "EMPLOYES"
    Public sChampsRefEmpl As String = "emNoSeq"
    Public sClauseGroupByEmpl As String = ""
    Private NB_SelectedRowsEnCoursEmpl As Integer
    Private sTablSelectedRowsEmpl(,) As Integer
    Public NoSeqEnCoursEmpl As Long
    Public ActionEnCoursEmpl As Integer

    Private FeuilleAjoutModifEmpl As System.Windows.Forms.Form
    Private sTxt_RechEmpl() As String

    ' *************************************************************************************************************************
    'Variables reliees au Grid Multi-Colonnes  :    CLIENTS 
    ' *************************************************************************************************************************
    Private Const NB_ChampsGridClient = 3
    Private sChampsGridClient() As String
    Private sTitreChampsGridClient() As String
    Private sChampsTriGridClient() As String
    Private LargeurColGridClient() As Double
    Private sTypeChampsGridClient() As String

    ' *************************************************************************************************************************
    'Variables reliees a la Feuille ModalDialog de Saisie-Modif Client 
    ' *************************************************************************************************************************
    Public Const NB_ChampsFeuilleClient = 4
    Public sChampsFeuilleClient() As String
    Public sTitreChampsFeuilleClient() As String

    Public sTypeChampsFeuilleClient() As String

    ' *************************************************************************************************************************
    'Variables reliees a la Feuille ModalDialog de Recherche  :    CLIENTS 
    ' *************************************************************************************************************************
    Private Const NB_ChampsRechercheClient = 3
    Private sChampsRechercheClient() As String
    Private sTitreChampsRechercheClient() As String
    Private sTypeChampsRechercheClient() As String
    Private sMemChampsRechercheClient() As String

    ' *************************************************************************************************************************
    'Variables reliees a la Feuille ModalDialog de Saisie-Modif et Recherche  :    CLIENTS 
    ' *************************************************************************************************************************
    Public Const NB_GroupeOptionsClient = 0
    Private NB_TotalRadioButtonsFeuilleClient As Integer
    Public sListeRadioButtonsClient(,) As Object
    Public sListeGroupeOptionsClient(,) As String

    ''' <summary>
    ''' Clients have no joins, so sTableClient and sTableSeuleClient name the same table and differ
    ''' only in case.
    ''' </summary>
    Public sTableClient As String = "Clients"
    Public sTableSeuleClient As String = "CLIENTS"
    Public sChampsRefClient As String = "clNoSeq"
    Public sClauseGroupByClient As String = ""
    Private NB_SelectedRowsEnCoursClient As Integer
    Private sTablSelectedRowsClient(,) As Integer
    Public NoSeqEnCoursClient As Long
    Public ActionEnCoursClient As Integer

    Private FeuilleAjoutModifClient As System.Windows.Forms.Form
    Private sTxt_RechClient() As String

    ' *************************************************************************************************************************
    'Variables genereiques pour liste Destinations (Import)
    ' *************************************************************************************************************************
    Private FBReader As OleDbDataReader
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because every control field and event hookup depends on
    ''' it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose runs even if releasing the components container
        ' throws.
        Try
            ' The container is touched only when disposing is True, because on the finalizer path
            ' other managed objects may already be finalized; the Nothing check covers a form
            ' whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
