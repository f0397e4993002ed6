Imports System.IO

''' <summary>
''' A fresh Firebird database made from src/TS_DBASE.sql for a test: setup-firebird.sh builds one
''' model per test run (and starts the server, with SYSDBA/masterkey), each New copies it into a
''' folder of its own, as the program's data folder holds TS_DBASE.FDB. Serveur, Dossier and
''' ConnStr are the values of the program's gsServeurDBase, sCheminData and ConnStr.
''' </summary>
Public Class TestDatabase
    Public Const Serveur As String = "localhost"
    Public ReadOnly Dossier As String
    Public ReadOnly Chemin As String
    Public ReadOnly ConnStr As String

    Private Shared ReadOnly Racine As String = Path.Combine(Path.GetTempPath(), "selsator-tests", Process.GetCurrentProcess().Id.ToString)
    Private Shared Modele As String
    Private Shared Compteur As Integer

    Public Sub New()
        SyncLock Racine
            If Modele Is Nothing Then Modele = CreerModele()
            Compteur += 1
            Dossier = Path.Combine(Racine, Compteur.ToString)
        End SyncLock
        Directory.CreateDirectory(Dossier)
        Chemin = Path.Combine(Dossier, "TS_DBASE.FDB")
        File.Copy(Modele, Chemin)
        Lancer("chmod", "-R a+rw " & Dossier)
        ConnStr = "Provider=Firebird;Data Source=" & Serveur & ";Initial Catalog=" & Chemin & ";User ID=SYSDBA;Password=masterkey"
    End Sub

    ' A new System.Data.OleDb.nom of the program (the stand-in): test code that also sees
    ' System.Data's OleDb types can't name it, so it is used late-bound.
    Public Shared Function OleDb(nom As String, ParamArray args() As Object) As Object
        Return Activator.CreateInstance(Reflection.Assembly.Load("SelsaTor").GetType("System.Data.OleDb." & nom), args)
    End Function

    Public Shared ReadOnly Property DossierDepot As String
        Get
            Dim d = AppDomain.CurrentDomain.BaseDirectory
            While Not File.Exists(Path.Combine(d, "setup-firebird.sh"))
                d = Path.GetDirectoryName(d.TrimEnd("/"c))
            End While
            Return d
        End Get
    End Property

    ''' <summary>The rows that sql gives, read as the program reads its grids.</summary>
    Public Shared Function Lire(sql As String) As DataRowCollection
        Dim dt As New DataTable
        FillDataGrid(dt, sql)
        Return dt.Rows
    End Function

    Private Shared Function CreerModele() As String
        ' The folders of earlier runs whose process is gone are removed.
        For Each d In If(Directory.Exists(Path.GetDirectoryName(Racine)), Directory.GetDirectories(Path.GetDirectoryName(Racine)), {})
            If Not Directory.Exists("/proc/" & Path.GetFileName(d)) Then Directory.Delete(d, True)
        Next
        Dim modeleFdb = Path.Combine(Racine, "modele", "TS_DBASE.FDB")
        Lancer("bash", Path.Combine(DossierDepot, "setup-firebird.sh") & " " & modeleFdb)
        Return modeleFdb
    End Function

    Private Shared Sub Lancer(programme As String, args As String)
        Dim info As New ProcessStartInfo(programme, args) With {.UseShellExecute = False, .RedirectStandardError = True}
        Using p = Process.Start(info)
            Dim erreurs = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(programme & " " & args & " : " & erreurs)
        End Using
    End Sub
End Class
