Imports System.IO
Imports System.IO.Compression
Imports System.Text

Public Class ExcelTests
    ' One sheet "Feuil1": Numero | Prix, then P-1 | 12.5 and P'2 | (empty).

    Private Shared Function LireCommeImportExcel(fichier As String) As DataTable
        ' The ACE OLE DB provider with Excel 8.0 properties serves both the .xlsx and the .xls
        ' test. The objects come from TestDatabase.OleDb by type name and are used late-bound, so
        ' members such as connection, Fill and GetOleDbSchemaTable are resolved at run time.
        Dim objConn = TestDatabase.OleDb("OleDbConnection", "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & fichier & ";Extended Properties=Excel 8.0")
        Dim objCmd As Object = TestDatabase.OleDb("OleDbCommand")
        objCmd.connection = objConn
        Dim daExcel = TestDatabase.OleDb("OleDbDataAdapter", objCmd)
        objConn.Open()
        ' The schema query, limited to TABLE entries, must list exactly one sheet, Feuil1$,
        ' because the SELECT below names that sheet.
        Dim feuilles As DataTable = objConn.GetOleDbSchemaTable(TestDatabase.OleDb("OleDbSchemaGuid").Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        Assert.Equal({"Feuil1$"}, feuilles.Rows.Cast(Of DataRow).Select(Function(r) r("TABLE_NAME")))
        objCmd.CommandText = "SELECT * FROM [Feuil1$]"
        Dim dt As New DataTable
        ' Fill runs the command's SELECT. The sheet's first row becomes the column names, so
        ' Numero and Prix arrive as headers, not as data.
        daExcel.Fill(dt)
        objConn.Close()
        ' The file is removed only after the connection is closed and the rows are already in dt.
        File.Delete(fichier)
        Return dt
    End Function

    ''' <summary>
    ''' Shared by both formats: two headers, Prix typed Double because its only value is 12.5, and
    ''' the second data row's missing Prix cell read back as DBNull.
    ''' </summary>
    Private Shared Sub Verifier(dt As DataTable)
        Assert.Equal({"Numero", "Prix"}, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal(GetType(Double), dt.Columns(1).DataType)
        Assert.Equal({"P-1", 12.5, "P'2", DBNull.Value}, {dt.Rows(0)(0), dt.Rows(0)(1), dt.Rows(1)(0), dt.Rows(1)(1)})
    End Sub

    ''' <summary>
    ''' Writes a one-sheet .xlsx: each row's cells from column A, a String as text, a number as a
    ''' value, Nothing as no cell.
    ''' </summary>
    Friend Shared Sub EcrireXlsx(fichier As String, feuille As String, ParamArray lignes()() As Object)
        Dim cellules As New StringBuilder
        For l = 0 To lignes.Length - 1
            ' Rows are numbered from 1, so lignes(0) becomes row 1 and lignes(1) becomes row 2.
            cellules.Append("<row r=""" & (l + 1) & """>")
            For c = 0 To lignes(l).Length - 1
                ' The column letter comes from 65 + c, so index 0 gives A and 1 gives B, and only
                ' A to Z can be produced. For l = 1 and c = 1 the reference is B2.
                Dim ref = Chr(65 + c) & (l + 1), v = lignes(l)(c)
                If TypeOf v Is String Then
                    cellules.Append("<c r=""" & ref & """ t=""inlineStr""><is><t>" & v & "</t></is></c>")
                ElseIf v IsNot Nothing Then
                    ' Any value that is not a String goes through CDbl with the invariant culture.
                    ' So 12.5 is written as 12.5 even where the current culture uses a decimal
                    ' comma.
                    cellules.Append("<c r=""" & ref & """><v>" & CDbl(v).ToString(Globalization.CultureInfo.InvariantCulture) & "</v></c>")
                End If
            Next
            cellules.Append("</row>")
        Next
        Dim parties As New Dictionary(Of String, String) From {
            {"xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""" & feuille & """ sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" & cellules.ToString & "</sheetData></worksheet>"}}
        ' Each part becomes one zip entry named by its key. Each entry's writer is disposed before
        ' the next entry is created, since a ZipArchive in Create mode allows one open entry at a
        ' time.
        Using zip As New ZipArchive(File.Create(fichier), ZipArchiveMode.Create)
            For Each p In parties
                Using w As New StreamWriter(zip.CreateEntry(p.Key).Open())
                    w.Write(p.Value)
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub UnXlsxSeLitParLaRouteExcel()
        Dim fichier = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString & ".xlsx")
        ' The third row holds only P'2, so no B3 cell is written and its Prix reads as empty.
        EcrireXlsx(fichier, "Feuil1", {"Numero", "Prix"}, {"P-1", 12.5}, {"P'2"})
        Verifier(LireCommeImportExcel(fichier))
    End Sub

    ''' <summary>
    ''' A record is a 16-bit type, then a 16-bit data length, then the data. The writer is not
    ''' disposed, because disposing it would close flux while later records still go to it.
    ''' </summary>
    Private Shared Sub Enreg(flux As Stream, type As Integer, donnees As Byte())
        Dim w As New BinaryWriter(flux)
        w.Write(CUShort(type)) : w.Write(CUShort(donnees.Length)) : w.Write(donnees)
    End Sub

    ' Integers as 16 bits, doubles as 8 bytes, text as single bytes.
    Private Shared Function Octets(ParamArray v() As Object) As Byte()
        ' Anything that is neither a Double nor a String is cast to a 16-bit value, so Integer
        ' literals such as rows, columns and lengths take two bytes each.
        Return v.SelectMany(Function(x) If(TypeOf x Is Double, BitConverter.GetBytes(CDbl(x)), If(TypeOf x Is String, Encoding.GetEncoding(1252).GetBytes(CStr(x)), BitConverter.GetBytes(CUShort(x))))).ToArray()
    End Function

    <Fact>
    Public Sub UnXlsSeLitParLaRouteExcel()
        ' A raw BIFF8 stream: workbook globals (BOF, BOUNDSHEET, EOF), then the sheet's records.
        Dim fichier = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString & ".xls")
        Dim feuille As New MemoryStream, classeur As New MemoryStream
        ' Each text-cell record holds its row, its column, a 16-bit zero, the text length, one
        ' zero byte, then the text in single bytes.
        Dim libelle = Sub(ligne As Integer, col As Integer, s As String) Enreg(feuille, &H204, Octets(ligne, col, 0, s.Length).Concat({CByte(0)}).Concat(Octets(s)).ToArray())
        Enreg(feuille, &H809, Octets(&H600, &H10, 0, 0, 0, 0, 0, 0))
        Enreg(feuille, &H200, Octets(0, 0, 3, 0, 0, 2, 0))
        libelle(0, 0, "Numero") : libelle(0, 1, "Prix") : libelle(1, 0, "P-1") : libelle(2, 0, "P'2")
        ' The 12.5 value cell sits at row 1, column 1, which is the Prix of P-1. No such record is
        ' written for P'2's row, so that cell stays empty.
        Enreg(feuille, &H203, Octets(1, 1, 0, 12.5))
        Enreg(feuille, &HA, {})
        Enreg(classeur, &H809, Octets(&H600, &H5, 0, 0, 0, 0, 0, 0))
        ' The first four bytes give where the sheet's records start. The globals BOF is 4 + 16 =
        ' 20 bytes, this record is 4 + 14 = 18, and the EOF is 4, so the sheet begins at byte 42.
        ' The 6 is the length of Feuil1.
        Enreg(classeur, &H85, BitConverter.GetBytes(CInt(20 + 18 + 4)).Concat({CByte(0), CByte(0), CByte(6), CByte(0)}).Concat(Octets("Feuil1")).ToArray())
        Enreg(classeur, &HA, {})
        ' The globals go first and the sheet right after them, which is what makes the offset 42
        ' above correct.
        File.WriteAllBytes(fichier, classeur.ToArray().Concat(feuille.ToArray()).ToArray())
        Verifier(LireCommeImportExcel(fichier))
    End Sub
End Class
