Imports System.Reflection
Imports TenTec.Windows.iGridLib

Public Class GridTests

    ' Two groups, as Frm_Projets and Frm_Facturation group their time lines by activity.
    Private Shared Function GrilleGroupee() As iGrid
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
        g.GroupObject.Add("ColActivite")
        g.Group()
        Return g
    End Function

    <Fact>
    Public Sub ShowSubtotalsGivesOneSubtotalRowPerGroupAndHideSubtotalsRemovesThem()
        Dim g = GrilleGroupee()
        iGSubtotalManager.ShowSubtotalsInCells = True
        iGSubtotalManager.ShowSubtotals(g, 1, 2)

        Dim sousTotaux = (From r In g.Rows Where iGSubtotalManager.IsSubtotal(r)).ToList()
        ' One per group (level 1) then the grand total (level 0), each below the rows it adds up.
        Assert.Equal({1, 1, 0}, sousTotaux.Select(Function(r) r.Level))
        Assert.Equal({Format(2D, "n2"), Format(5D, "n2"), Format(7D, "n2")}, sousTotaux.Select(Function(r) CStr(r.Cells(1).Value)))
        Assert.Equal({Format(15D, "c"), Format(50D, "c"), Format(65D, "c")}, sousTotaux.Select(Function(r) CStr(r.Cells(2).Value)))
        Assert.Equal("Montage", g.Rows(2).Cells(0).Value)
        Assert.True(iGSubtotalManager.IsSubtotal(g.Rows(3)))

        iGSubtotalManager.HideSubtotals(g)
        Assert.Equal(6, g.Rows.Count)
        Assert.DoesNotContain(g.Rows, Function(r) iGSubtotalManager.IsSubtotal(r))
    End Sub

    ' A click on a check-box cell, as the user makes it on the DataGridView that shows the grid.
    Private Shared Sub Cliquer(ByVal g As iGrid, ByVal ligne As Integer, ByVal col As Integer)
        Dim vue = CType(g.Controls(0), DataGridView)
        Dim zone = vue.GetCellDisplayRectangle(col, ligne, False)
        Dim clic As New MouseEventArgs(MouseButtons.Left, 1, zone.X + zone.Width \ 2, zone.Y + zone.Height \ 2, 0)
        For Each nom In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(nom, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(vue, {clic})
        Next
    End Sub

    <Fact>
    Public Sub ACheckBoxClickTogglesBetweenZeroAndOneAndCommits()
        Dim dt As New DataTable
        dt.Columns.Add("ETAFACTURER", GetType(Short))
        dt.Columns.Add("ETNOSEQ", GetType(Integer))
        dt.Rows.Add(CShort(1), 7)
        Using f As New Form
            Dim g As New iGrid With {.Dock = DockStyle.Fill}
            f.Controls.Add(g)
            f.Show()
            g.FillWithData(dt)
            g.ReadOnly = False
            g.Cols(0).CellStyle.Type = iGCellType.Check
            g.Cols(0).CellStyle.SingleClickEdit = iGBool.True
            g.Cols(1).CellStyle.ReadOnly = iGBool.True
            Dim valeurs As New List(Of String)
            AddHandler g.AfterCommitEdit, Sub(s, e) valeurs.Add(g.Rows(e.RowIndex).Cells(e.ColIndex).Value.ToString)

            Cliquer(g, 0, 0)
            Cliquer(g, 0, 1)
            Cliquer(g, 0, 0)

            Assert.Equal({"0", "1"}, valeurs)
            Assert.True(g.Rows(0).Cells(0).Value = 1)
        End Using
    End Sub

End Class
