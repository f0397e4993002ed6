' Highlights the sheet text boxes on the form while they have focus, and calls SetFocusControle
' whenever the form becomes active. One shared Enter handler paints whichever box receives focus
' light goldenrod yellow. One shared Leave handler paints it white again. Both handlers are wired
' to the same set of boxes, so each box highlighted on entry is reset when focus moves away. No
' state is kept in the form; the color lives only on the control.
Imports System.Drawing.Color

Imports TenTec.Windows.iGridLib

Imports SelsaTor.ClsObjetStd

Partial Public Class Frm_TypeProjetsAjoutModif
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated fires on every activation, including a return from another window, not only on
    ''' first display, so SetFocusControle runs each time.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFocusControle()
    End Sub

    Private Sub Txt_Feuille0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter, Txt_Feuille1.Enter, Txt_Feuille2.Enter, Txt_Feuille17.Enter, Txt_Feuille16.Enter, Txt_Feuille15.Enter, Txt_Feuille14.Enter, Txt_Feuille13.Enter, Txt_Feuille12.Enter, Txt_Feuille11.Enter, Txt_Feuille10.Enter, Txt_Feuille9.Enter, Txt_Feuille8.Enter, Txt_Feuille7.Enter, Txt_Feuille6.Enter, Txt_Feuille5.Enter, Txt_Feuille4.Enter, Txt_Feuille32.Enter, Txt_Feuille31.Enter, Txt_Feuille30.Enter, Txt_Feuille29.Enter, Txt_Feuille28.Enter, Txt_Feuille27.Enter, Txt_Feuille26.Enter, Txt_Feuille25.Enter, Txt_Feuille24.Enter, Txt_Feuille23.Enter, Txt_Feuille22.Enter, Txt_Feuille21.Enter, Txt_Feuille20.Enter, Txt_Feuille19.Enter, Txt_Feuille18.Enter, Txt_Feuille64.Enter, Txt_Feuille79.Enter, Txt_Feuille78.Enter, Txt_Feuille77.Enter, Txt_Feuille76.Enter, Txt_Feuille75.Enter, Txt_Feuille74.Enter, Txt_Feuille73.Enter, Txt_Feuille72.Enter, Txt_Feuille71.Enter, Txt_Feuille70.Enter, Txt_Feuille69.Enter, Txt_Feuille68.Enter, Txt_Feuille67.Enter, Txt_Feuille66.Enter, Txt_Feuille65.Enter, Txt_Feuille93.Enter, Txt_Feuille92.Enter, Txt_Feuille91.Enter, Txt_Feuille90.Enter, Txt_Feuille89.Enter, Txt_Feuille88.Enter, Txt_Feuille87.Enter, Txt_Feuille86.Enter, Txt_Feuille85.Enter, Txt_Feuille84.Enter, Txt_Feuille83.Enter, Txt_Feuille82.Enter, Txt_Feuille81.Enter, Txt_Feuille80.Enter
        ' The bare LightGoldenrodYellow resolves through the Imports of System.Drawing.Color.
        ' Since sender is typed Object, backcolor is late-bound at run time, which needs Option
        ' Strict Off and relies on VB's case-insensitive member lookup.
        sender.backcolor = LightGoldenrodYellow
    End Sub

    ''' <summary>
    ''' This handler covers the same list of boxes as the Enter handler, so no box keeps the
    ''' highlight after losing focus.
    ''' </summary>
    Private Sub Txt_Feuille0_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave, Txt_Feuille1.Leave, Txt_Feuille2.Leave, Txt_Feuille17.Leave, Txt_Feuille16.Leave, Txt_Feuille15.Leave, Txt_Feuille14.Leave, Txt_Feuille13.Leave, Txt_Feuille12.Leave, Txt_Feuille11.Leave, Txt_Feuille10.Leave, Txt_Feuille9.Leave, Txt_Feuille8.Leave, Txt_Feuille7.Leave, Txt_Feuille6.Leave, Txt_Feuille5.Leave, Txt_Feuille4.Leave, Txt_Feuille32.Leave, Txt_Feuille31.Leave, Txt_Feuille30.Leave, Txt_Feuille29.Leave, Txt_Feuille28.Leave, Txt_Feuille27.Leave, Txt_Feuille26.Leave, Txt_Feuille25.Leave, Txt_Feuille24.Leave, Txt_Feuille23.Leave, Txt_Feuille22.Leave, Txt_Feuille21.Leave, Txt_Feuille20.Leave, Txt_Feuille19.Leave, Txt_Feuille18.Leave, Txt_Feuille64.Leave, Txt_Feuille79.Leave, Txt_Feuille78.Leave, Txt_Feuille77.Leave, Txt_Feuille76.Leave, Txt_Feuille75.Leave, Txt_Feuille74.Leave, Txt_Feuille73.Leave, Txt_Feuille72.Leave, Txt_Feuille71.Leave, Txt_Feuille70.Leave, Txt_Feuille69.Leave, Txt_Feuille68.Leave, Txt_Feuille67.Leave, Txt_Feuille66.Leave, Txt_Feuille65.Leave, Txt_Feuille93.Leave, Txt_Feuille92.Leave, Txt_Feuille91.Leave, Txt_Feuille90.Leave, Txt_Feuille89.Leave, Txt_Feuille88.Leave, Txt_Feuille87.Leave, Txt_Feuille86.Leave, Txt_Feuille85.Leave, Txt_Feuille84.Leave, Txt_Feuille83.Leave, Txt_Feuille82.Leave, Txt_Feuille81.Leave, Txt_Feuille80.Leave
        ' White is written unconditionally rather than any earlier background, so a box that had
        ' another color before entry ends up white.
        sender.backcolor = System.Drawing.Color.White
    End Sub
End Class
