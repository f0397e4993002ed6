' Declares the state of a projects form: SQL FROM-clause strings, column and search-field
' definition arrays, per-grid selected-row counts with their tables, the sequence numbers of the
' records in progress, and one OleDb command with a reader. The constructor only calls
' InitializeComponent, so every field starts at its declared initializer or its type default.
Imports TenTec.Windows
Imports TenTec.Windows.iGridLib
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Projets
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private bFormLoadFini As Boolean = False
    Private bPaintDEPUneFois As Boolean = False
    Private bPaintPiecesProjetsUneFois As Boolean = False

    Public sReqEmpl As String
    Public sReqActivite As String
    Public sReqPeriode As String

    Public sTexteReqPeriode As String
    Public sTexteReqEmpl As String
    Public sTexteReqActivite As String

    ''' <summary>
    ''' The arrays below are declared without bounds, so each is Nothing, and indexing it throws,
    ''' until it is dimensioned.
    ''' </summary>
    Private Const NB_ChampsGrid As Integer = 3
    Private sChampsGrid() As String
    Private sTitreChampsGrid() As String
    Private sChampsTriGrid() As String
    Private LargeurColGrid() As Double
    Private sTypeChampsGrid() As String



    Public sChampsFeuille() As String
    Public sTitreChampsFeuille() As String
    Public sTypeChampsFeuille() As String


    Public Const NB_ChampsRecherche As Integer = 4
    Private sChampsRecherche() As String
    Private sTitreChampsRecherche() As String
    Private sTypeChampsRecherche() As String
    Private sMemChampsRecherche() As String


    Public Const NB_GroupeOptions As Integer = 0
    Private NB_TotalRadioButtonsFeuille As Integer
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String
    ''' <summary>
    ''' The LEFT JOINs keep every PROJETS row even when pjNoClient or pjNoTypeProjet matches no
    ''' clNoSeq or tpNoSeq; the joined Clients and TypeProjets columns are then null for that row.
    ''' </summary>
    Public sTable As String = "PROJETS LEFT JOIN Clients ON pjNoClient = clNoSeq LEFT JOIN TypeProjets ON pjNoTypeProjet = tpNoSeq"
    ''' <summary>
    ''' Holds PROJETS without the joins that sTable adds.
    ''' </summary>
    Public sTableSeule As String = "PROJETS"
    Public sChampsRef As String = "pjNoSeq"
    Public sClauseGroupBy As String = ""


    Private NB_SelectedRowsEnCours As Integer
    ''' <summary>
    ''' Each grid pairs an Integer count with a two-dimensional Integer table; the counts start at 0
    ''' and the tables at Nothing.
    ''' </summary>
    Private sTablSelectedRows(,) As Integer
    Private NB_SelectedRowsEnCoursImages As Integer
    Private sTablSelectedRowsImages(,) As Integer

    Private NB_SelectedRowsEnCoursREV As Integer
    Private sTablSelectedRowsREV(,) As Integer

    Private NB_SelectedRowsEnCoursDEP As Integer
    Private sTablSelectedRowsDEP(,) As Integer

    Private NB_SelectedRowsEnCoursPiecesProjets As Integer
    Private sTablSelectedRowsPiecesProjets(,) As Integer

    Private NB_SelectedRowsEnCoursDocuments As Integer
    Private sTablSelectedRowsDocuments(,) As Integer

    Public NoSeqEnCoursPiecesProjets As Long
    Public NoSeqEnCoursDEP As Long
    Public NoSeqEnCoursREV As Long
    Public NoSeqEnCoursImage As Long
    Public NoSeqEnCoursDocument As Long
    Public NoSeqEnCours As Long
    Public ProjetEnCoursATauxFixe As Long
    Public TauxFixeMDOEnCours As Double
    Public TauxFixeDEPEnCours As Double
    Public TauxFixePIECESEnCours As Double

    Public ProjetATauxFixeFacture As Integer
    Public EtatProjetEnCours As Long
    Public ActionEnCours As Integer
    Dim FeuilleAjoutModif As Form
    Public sTxt_Rech() As String
    Private FBReader As OleDbDataReader
    ''' <summary>
    ''' FbComm is created with the form, while FBReader stays Nothing until a reader is assigned to
    ''' it.
    ''' </summary>
    Private FbComm As New OleDbCommand

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
