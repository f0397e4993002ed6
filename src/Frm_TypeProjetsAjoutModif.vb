' Designer part of a form for adding or modifying a project type: it declares the form's controls,
' public arrays describing the editable fields (count fixed by the constant 94), special fields,
' linked combo tables and radio groups, plus working control variables and a data reader shared
' across the class.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_TypeProjetsAjoutModif
    Inherits System.Windows.Forms.Form

    'Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose call; when disposing is False
            ' the call comes from finalization and managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_Feuille79 As System.Windows.Forms.TextBox
    Friend WithEvents ChkBox50 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox49 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

#Region "PROPRIETES"
    'NOMBRE DE CHAMPS MODIFIABLES POUR CETTE TABLE 
    Public Const NB_ChampsEditable As Integer = 94
    ''' <summary>
    ''' These arrays are declared without bounds, so each is Nothing until it is dimensioned.
    ''' </summary>
    Public sChampsEditable() As String
    Public sTitreChampsEditable() As String
    Public sTypeChampsEditable() As String
    Public sTypeControleChampsEditable() As String
    Public sValEnCoursChampsEditable() As String
    Public sValAjoutParDefautChampsEditable() As String

    'CHAMPS NON MODIFIABLES
    Public Const NB_ChampsSpeciaux As Integer = 0
    Public sNomChampsSpeciaux() As String
    Public sValChampsSpeciaux() As String
    Public sTypeChampsSpeciaux() As String

    'TABLES LIEES DE TYPE SELECT WHERE
    Public sTableComboBox(,) As String
    Public sChampsComboBox(,) As String

    'NUMERO DES RADIOBUTTONS ET GROUPE ASSOCIES
    Public Const NB_GroupeOptions As Integer = 0

    'NOMBRE TOTAL DE BOUTONS RADIO 
    Dim NB_TotalRadioButtonsFeuille As Integer


    ''' <summary>
    ''' Element type is Object, unlike the String group array, so entries can hold references of any
    ''' type.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String

    Dim FBReader As OleDbDataReader

    'Control generique
    Dim Ctl As Control
    'Controles specifiques
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox
    Dim ComboBox As ComboBox

#End Region


End Class
