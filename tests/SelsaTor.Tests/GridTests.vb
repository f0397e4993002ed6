Imports System.Reflection
Imports TenTec.Windows.iGridLib

Public Class GridTests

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
