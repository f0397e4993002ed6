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
End Class
