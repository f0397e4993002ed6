Imports TenTec.Windows.iGridLib

Public Class GridSubtotalTests

    ' Two groups, as Frm_Projets and Frm_Facturation group their time lines by activity.
    Private Shared Function GrilleGroupee() As iGrid
        ' Two interleaved activities, so grouping has to gather Soudure 2 + 3 and Montage 1.5 +
        ' 0.5.
        Dim dt As New DataTable
        dt.Columns.Add("ACTIVITE", GetType(String))
        dt.Columns.Add("ETDUREEDIX", GetType(Double))
        dt.Columns.Add("ETVENDANT", GetType(Decimal))
        dt.Rows.Add("Soudure", 2.0, 20D)
        dt.Rows.Add("Montage", 1.5, 10D)
        dt.Rows.Add("Soudure", 3.0, 30D)
        dt.Rows.Add("Montage", 0.5, 5D)
        Dim g As New iGrid
        g.FillWithData(dt)
        g.Cols(0).Key = "ColActivite"
        g.Cols(1).CellStyle.FormatString = "{0:n2}"
        g.Cols(2).CellStyle.FormatString = "{0:c}"
        ' Groups on the key given to column 0; Montage comes first.
        g.GroupObject.Add("ColActivite")
        g.Group()
        Return g
    End Function

    <Fact>
    Public Sub ShowSubtotalsGivesOneSubtotalRowPerGroupAndHideSubtotalsRemovesThem()
        Dim g = GrilleGroupee()
        iGSubtotalManager.ShowSubtotalsInCells = True
        ' Sums columns 1 and 2 and writes the totals into the cells, using each column's format
        ' string.
        iGSubtotalManager.ShowSubtotals(g, 1, 2)

        Dim sousTotaux = (From r In g.Rows Where iGSubtotalManager.IsSubtotal(r)).ToList()
        ' One per group (level 1) then the grand total (level 0), each below the rows it adds up.
        Assert.Equal({1, 1, 0}, sousTotaux.Select(Function(r) r.Level))
        ' Montage totals 2 and Soudure 5, for a grand total of 7; the sales total 15, 50 and 65.
        Assert.Equal({Format(2D, "n2"), Format(5D, "n2"), Format(7D, "n2")}, sousTotaux.Select(Function(r) CStr(r.Cells(1).Value)))
        Assert.Equal({Format(15D, "c"), Format(50D, "c"), Format(65D, "c")}, sousTotaux.Select(Function(r) CStr(r.Cells(2).Value)))
        ' Row 0 is the Montage group row, rows 1 and 2 are its lines, and row 3 is its subtotal.
        Assert.Equal("Montage", g.Rows(2).Cells(0).Value)
        Assert.True(iGSubtotalManager.IsSubtotal(g.Rows(3)))

        iGSubtotalManager.HideSubtotals(g)
        ' Two group rows and four data lines remain.
        Assert.Equal(6, g.Rows.Count)
        Assert.DoesNotContain(g.Rows, Function(r) iGSubtotalManager.IsSubtotal(r))
    End Sub

End Class
