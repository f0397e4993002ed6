' Frm_Rapports is a report form whose partial class builds SQL for a shift grid, an employee grid
' and a client grid, and refreshes them from search boxes. Each query is a SELECT part from
' RetQueryGridSelonRech plus a WHERE part from RetClauseWHERESelonRech. The WHERE part uses search
' arrays that the RetTexteRech* routines fill just before. KeyDown takes a snapshot of the
' employee and client search boxes. KeyUp compares the focused box with that snapshot and
' refreshes only when its text changed. The employee query also depends on the row selected in
' DataGridViewQuart. On close, six report settings are saved to config.cfg.
Partial Public Class Frm_Rapports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The six report settings are copied into their fixed slots 8 to 13 of gTablFichier before the
    ''' write, so config.cfg gets the values current at closing time.
    ''' </summary>
    Private Sub Frm_Rapports_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        gTablFichier(8) = gs8RappTempsEmplPeriode
        gTablFichier(11) = gs11RappTempsClientPeriode
        gTablFichier(12) = gs12RappTempsClientTypeRapport
        gTablFichier(9) = gs9RappTempsEmplTypeRapport
        gTablFichier(13) = gs13RappTempsClientTypeSel
        gTablFichier(10) = gs10RappTempsEmplTypeSel
        ' WriteFile receives the whole gTablFichier array, so slots this form does not touch are
        ' written back too.
        WriteFile("config.cfg", gTablFichier)
    End Sub

    ''' <summary>
    ''' Takes a snapshot of each search box's text before the key is applied, so KeyUp can tell
    ''' whether that key changed the text.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim MyCtl As Control

        Dim Col As Integer

        ' Boxes are matched by name suffix, such as Txt_RechEmpl3 to slot 3. A name like
        ' Txt_RechEmpl7 passes the Like test but matches no index from 0 to 5, so it is ignored.
        For Each MyCtl In GroupBoxRechEmpl.Controls
            If MyCtl.Name Like "Txt_RechEmpl*" Then
                For Col = 0 To 5
                    If MyCtl.Name = "Txt_RechEmpl" & Col.ToString Then
                        sMemChampsRechercheEmpl(Col) = MyCtl.Text
                        Exit For
                    End If
                Next
            End If
        Next

        For Each MyCtl In GroupBoxRechClient.Controls
            If MyCtl.Name Like "Txt_RechClient*" Then
                For Col = 0 To 2
                    If MyCtl.Name = "Txt_RechClient" & Col.ToString Then
                        sMemChampsRechercheClient(Col) = MyCtl.Text
                        Exit For
                    End If
                Next
            End If
        Next

    End Sub
    Sub FillLabelsFeuilleQuart()
        FillLblAff_RechQuart()
    End Sub
    Sub FillLabelsFeuilleEmpl()
        FillLblAff_RechEmpl()
    End Sub
    Sub FillLabelsFeuilleClient()
        FillLblAff_RechClient()
    End Sub

    ''' <summary>
    ''' Each grid query is the SELECT text plus the WHERE text. The leading number is 3 for shifts
    ''' and clients and 5 for employees.
    ''' </summary>
    Function RetQueryGridQuart() As String
        RetQueryGridQuart = RetQueryGridSelonRech(3, sChampsGridQuart, sTableQuart, sChampsRefQuart) + RetClauseWHEREQuart()
    End Function
    Function RetQueryGridEmpl() As String
        RetQueryGridEmpl = RetQueryGridSelonRech(5, sChampsGridEmpl, sTableEmpl, sChampsRefEmpl) + RetClauseWHEREEmpl()
    End Function
    Function RetQueryGridClient() As String
        RetQueryGridClient = RetQueryGridSelonRech(3, sChampsGridClient, sTableClient, sChampsRefClient) + RetClauseWHEREClient()
    End Function
    ''' <summary>
    ''' RetTexteRechEmpl must run first, because RetClauseWHERESelonRech reads sTxt_RechEmpl. The
    ''' count 6 matches the six employee boxes, 0 to 5.
    ''' </summary>
    Function RetClauseWHEREEmpl()

        RetTexteRechEmpl()
        ' SelectedRows(0) requires a selected row in DataGridViewQuart, otherwise this throws.
        ' Cell 3 holds the shift sequence number, which RefreshGridQuart hides from view.
        RetClauseWHEREEmpl = RetClauseWHERESelonRech(sTxt_RechEmpl, 6, sChampsRechercheEmpl, sClauseGroupByEmpl) & " AND quNoSeq = " & DataGridViewQuart.SelectedRows(0).Cells(3).Value
    End Function
    Function RetClauseWHEREQuart()
        ' The count passed here is 0, and sTxt_RechQuart is read as RetTexteRechQuart leaves it.
        RetTexteRechQuart()
        RetClauseWHEREQuart = RetClauseWHERESelonRech(sTxt_RechQuart, 0, sChampsRechercheQuart, sClauseGroupByQuart)
    End Function
    Function RetClauseWHEREClient()
        RetTexteRechClient()
        RetClauseWHEREClient = RetClauseWHERESelonRech(sTxt_RechClient, 3, sChampsRechercheClient, sClauseGroupByClient)
    End Function

    ''' <summary>
    ''' Runs after KeyDown's snapshot. A grid refresh happens only for the focused box whose text
    ''' now differs from the snapshot, so arrow keys or Tab do not trigger a query.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Dim MyCtl As Control
        Dim bTxtChangedRech As Boolean

        Dim Col As Integer


        For Each MyCtl In GroupBoxRechEmpl.Controls
            If MyCtl.Name Like "Txt_RechEmpl*" Then
                For Col = 0 To 5
                    ' Because this uses And rather than AndAlso, all three conditions are
                    ' evaluated. Exit For leaves only the index loop, so other boxes in the group
                    ' are still checked.
                    If MyCtl.Name = "Txt_RechEmpl" & Col.ToString And MyCtl.Focused And Not sMemChampsRechercheEmpl(Col) = MyCtl.Text Then
                        ' The refresh rebuilds the employee query, which reads every box again
                        ' through RetTexteRechEmpl, not just the one that changed.
                        RefreshGridEmpl(False, False, False, False, 0, 0)
                        bTxtChangedRech = True
                        Exit For
                    End If
                Next
            End If
        Next

        For Each MyCtl In GroupBoxRechClient.Controls
            If MyCtl.Name Like "Txt_RechClient*" Then
                For Col = 0 To 2
                    If MyCtl.Name = "Txt_RechClient" & Col.ToString And MyCtl.Focused And Not sMemChampsRechercheClient(Col) = MyCtl.Text Then
                        RefreshGridClient(False, False, False, False, 0, 0)
                        bTxtChangedRech = True
                        Exit For
                    End If
                Next
            End If
        Next
        bTxtChangedRech = False
    End Sub

    Sub RetTexteRechQuart()
        Dim MyCtl As Control
        Dim MyCtl1 As Control
        Dim MyCtl2 As Control
        Dim Col As Integer

        For Each MyCtl In Me.Controls
            If MyCtl.Name = "GroupBoxQuart" Then
                For Each MyCtl1 In MyCtl.Controls
                    If MyCtl1.Name = "GroupBox1" Then
                        For Each MyCtl2 In MyCtl1.Controls
                            If MyCtl2.Name Like "Txt_RechQuart*" Then
                                For Col = 0 To -1
                                    If MyCtl2.Name = "Txt_RechQuart" & Col.ToString Then
                                        sTxt_RechQuart(Col) = CheckApos(MyCtl2.Text)
                                        sTxt_RechQuart(Col) = UCase(Replace(sTxt_RechQuart(Col), "*", "%"))
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each box's text goes through CheckApos, then is upper-cased with * replaced by %. For
    ''' example, "tre*" becomes "TRE%", a SQL LIKE wildcard.
    ''' </summary>
    Sub RetTexteRechEmpl()
        Dim MyCtl As Control
        Dim Col As Integer

        For Each MyCtl In GroupBoxRechEmpl.Controls
            If MyCtl.Name Like "Txt_RechEmpl*" Then
                For Col = 0 To 5
                    If MyCtl.Name = "Txt_RechEmpl" & Col.ToString Then
                        sTxt_RechEmpl(Col) = CheckApos(MyCtl.Text)
                        sTxt_RechEmpl(Col) = UCase(Replace(sTxt_RechEmpl(Col), "*", "%"))
                    End If
                Next
            End If
        Next
    End Sub
    Sub RetTexteRechClient()
        Dim MyCtl As Control
        Dim Col As Integer

        For Each MyCtl In GroupBoxRechClient.Controls
            If MyCtl.Name Like "Txt_RechClient*" Then
                For Col = 0 To 2
                    If MyCtl.Name = "Txt_RechClient" & Col.ToString Then
                        sTxt_RechClient(Col) = CheckApos(MyCtl.Text)
                        sTxt_RechClient(Col) = UCase(Replace(sTxt_RechClient(Col), "*", "%"))
                    End If
                Next
            End If
        Next
    End Sub

    Sub FillLblAff_RechQuart()

    End Sub
    ''' <summary>
    ''' Sets each employee label to its column title by matching the label's index suffix with
    ''' sTitreChampsRechercheEmpl.
    ''' </summary>
    Sub FillLblAff_RechEmpl()
        Dim MyCtl As Control
        Dim Col As Integer

        For Each MyCtl In GroupBoxRechEmpl.Controls
            If MyCtl.Name Like "LblAff_RechEmpl*" Then
                For Col = 0 To 5
                    If MyCtl.Name = "LblAff_RechEmpl" & Col.ToString Then
                        MyCtl.Text = sTitreChampsRechercheEmpl(Col)
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same name-suffix matching as the employee labels, for the client labels 0 to 2 and
    ''' sTitreChampsRechercheClient.
    ''' </summary>
    Sub FillLblAff_RechClient()
        Dim MyCtl As Control
        Dim Col As Integer

        For Each MyCtl In GroupBoxRechClient.Controls
            If MyCtl.Name Like "LblAff_RechClient*" Then
                For Col = 0 To 2
                    If MyCtl.Name = "LblAff_RechClient" & Col.ToString Then
                        MyCtl.Text = sTitreChampsRechercheClient(Col)
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Of its optional arguments, only bMiseEnFormeVisuelle is used below; it decides whether
    ''' column titles, formats and widths are applied after reloading.
    ''' </summary>
    Sub RefreshGridQuart(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)

        Dim Col As Integer                     'Col is a Control Variable
        Dim NoSeqMem As Long = NoSeqEnCoursQuart
        Dim TableTmp As New DataTable

        ' A new DataTable is filled on each call and replaces the DataSource, so the grid always
        ' shows the results of the current search text.
        FillDataGrid(TableTmp, RetQueryGridQuart())
        With DataGridViewQuart
            .DataSource = TableTmp
            If bMiseEnFormeVisuelle Then
                ' Only columns 0 to 2 are formatted, and the title, type and width arrays are read
                ' at those indexes.
                For Col = 0 To 2
                    .Columns(Col).HeaderText() = sTitreChampsGridQuart(Col)
                    If sTypeChampsGridQuart(Col) Like "argent*" Or sTypeChampsGridQuart(Col) Like "nombre*" Then
                        If sTypeChampsGridQuart(Col) Like "argent*" Then
                            ' The seventh character of the type gives the number of decimals.
                            ' "argent2" gives "c2" (currency, 2 decimals); "nombre0" gives "n0"; a
                            ' bare "argent" gives "c", the default precision.
                            .Columns(Col).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGridQuart(Col), 7, 1)
                            .Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        If sTypeChampsGridQuart(Col) Like "nombre*" Then
                            .Columns(Col).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGridQuart(Col), 7, 1)
                            .Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                    End If
                    'Autres:
                    Select Case sTypeChampsGridQuart(Col)
                        ' Exact type names set standard .NET date and time formats: "d" is a short
                        ' date, "t" a short time, "T" a long time with seconds. Types that match
                        ' no case keep the default format.
                        Case "date"
                            .Columns(Col).DefaultCellStyle.Format = "d"
                            .Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure"
                            .Columns(Col).DefaultCellStyle.Format = "t"
                            .Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure:ss"
                            .Columns(Col).DefaultCellStyle.Format = "T"
                            .Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End Select

                    ' The width is set on every formatted column, whatever its type.
                    .Columns(Col).Width = LargeurColGridQuart(Col)
                Next
                ' Column 3 stays in the data because RetClauseWHEREEmpl reads it from the selected
                ' row, but it is hidden from view.
                .Columns(3).Visible = False
            End If
            ' Refreshes the current cell's displayed value after the data source is swapped.
            .RefreshEdit()

        End With
    End Sub

End Class
