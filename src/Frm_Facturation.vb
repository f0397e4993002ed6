' Partial declaration of a Windows Forms form. It declares the designer-managed controls: buttons,
' search text boxes with their labels, tab pages, two DataGridViews, two iGrid controls and many
' sheet labels. It also declares the form-level state the rest of the class reads and writes.
' Dispose releases the components container before the base form, and does so inside Try/Finally
' so the base cleanup still runs if the container throws. The column, field, search and
' radio-button arrays are declared without bounds, so they stay Nothing until something in the
' class allocates them. Option Strict Off allows late binding and implicit narrowing conversions
' throughout the class.
Option Strict Off
Option Explicit On

Imports TenTec.Windows.iGridLib
Imports DevExpress.Data
Imports System.Net.Mail
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Facturation
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose runs even when disposing the container raises an
        ' exception.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), and
            ' only when a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same flag is passed on so the base Form releases its window handle and child
            ' controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods elsewhere in the class attach to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents btnQuitter As System.Windows.Forms.Button
    Friend WithEvents Lbl_RecCnt As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The search text boxes are numbered 0 to 8, nine in all, which matches NB_ChampsRecherche =
    ''' 9.
    ''' </summary>
    Friend WithEvents Txt_Rech3 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Rech4 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech0 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech4 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech2 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech1 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech0 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnModifier As System.Windows.Forms.Button
    Friend WithEvents btnSupprimer As System.Windows.Forms.Button
    Friend WithEvents btnAjouter As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Txt_Rech7 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech7 As System.Windows.Forms.Label
    Friend WithEvents Txt_Rech8 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech6 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Rech5 As System.Windows.Forms.TextBox
    Friend WithEvents LblAff_Rech8 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech6 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Rech5 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewAjustements As System.Windows.Forms.DataGridView
    Friend WithEvents btnModifierAJUS As System.Windows.Forms.Button
    Friend WithEvents btnSupprimerAJUS As System.Windows.Forms.Button
    Friend WithEvents btnAjouterAJUS As System.Windows.Forms.Button
    ''' <summary>
    ''' These two grids are iGrid controls from the TenTec library, not DataGridViews, so they use
    ''' that library's API for rows and cells.
    ''' </summary>
    Friend WithEvents IGridTEMPS As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents IGridDEP As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_Feuille26 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille26 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille25 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille25 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille23 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille24 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille20 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille22 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille21 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille22 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille21 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille20 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille17 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille16 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille16 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille17 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille15 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille14 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille14 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Feuille15 As System.Windows.Forms.Label
    Friend WithEvents LblAff_Feuille13 As System.Windows.Forms.Label

#Region "Declaration des Variables"
    ''' <summary>
    ''' A Boolean field defaults to False until the class sets it.
    ''' </summary>
    Dim bFormLoadEnCours As Boolean


    ''' <summary>
    ''' These Public fields can be read and written from outside the form, and the Double fields
    ''' start at 0.
    ''' </summary>
    Public TauxFixeMDOEnCours As Double
    Public TauxFixeDEPEnCours As Double
    Public TauxFixePIECESEnCours As Double
    Public FactureATauxFixe As Integer
    Public NoSeqEnCoursAjustement As Long


#Region "Déclaration des variables GRID"
    ''' <summary>
    ''' These arrays have no bounds, so any index access before ReDim fails with a null reference.
    ''' </summary>
    Dim sChampsGrid() As String
    Dim sTitreChampsGrid() As String
    Dim sChampsTriGrid() As String
    Dim LargeurColGrid() As Double
    Dim sTypeChampsGrid() As String
#End Region

#Region "Déclaration des variables FEUILLES"
    ''' <summary>
    ''' A Const value is fixed at compile time, so changing the number of fields means editing this
    ''' value.
    ''' </summary>
    Public Const NB_ChampsFeuille As Integer = 28
    Public sChampsFeuille() As String
    Public sTitreChampsFeuille() As String
    Public sTypeChampsFeuille() As String
#End Region
#Region "Déclaration des variables RECHERCHE"
    ''' <summary>
    ''' The value 9 equals the count of Txt_Rech text boxes declared above.
    ''' </summary>
    Public Const NB_ChampsRecherche As Integer = 9
    Dim sChampsRecherche() As String
    Dim sTitreChampsRecherche() As String
    Dim sTypeChampsRecherche() As String
    Dim sMemChampsRecherche() As String
#End Region

#Region "Déclaration des variables RADIO BUTTONS et GROUPE OPTIONS"
    ''' <summary>
    ''' Because this constant is 0, code sized by NB_GroupeOptions gets no option groups.
    ''' </summary>
    Public Const NB_GroupeOptions As Integer = 0
    Dim NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' The element type is Object, so entries of mixed types can be stored; with Option Strict Off,
    ''' reading them relies on late binding.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String
#End Region

#Region "Déclaration des variables GENERALES"


    Dim NB_SelectedRowsEnCours As Integer
    ''' <summary>
    ''' This two-dimensional Integer array is unsized here, like the other selection table declared
    ''' below.
    ''' </summary>
    Dim sTablSelectedRows(,) As Integer
    Public NoSeqEnCours As Long
    Public ActionEnCours As Integer
    Dim FeuilleAjoutModif As Form
    Dim NB_SelectedRowsEnCoursAJ As Integer
    Dim sTablSelectedRowsAJ(,) As Integer
    Public sTxt_Rech() As String
    ''' <summary>
    ''' An OleDbDataReader is forward-only and keeps its connection busy until closed, so it must be
    ''' closed before another command runs on that connection.
    ''' </summary>
    Dim FBReader As OleDbDataReader
#End Region
#End Region

End Class
