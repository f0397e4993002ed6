Imports System.Data.OleDb
Imports System.Globalization

''' <summary>
''' Accès à la base de données Firebird (TS_DBASE.FDB) par les types OleDb: chaîne de connexion,
''' lecteurs, requêtes d'écriture, remplissage des grilles et mise en forme des valeurs SQL.
''' </summary>
Module ConnectionsBDD

    ''' <summary>
    ''' Mot de passe SYSDBA du serveur Firebird. Il sert aussi à nbackup (Frm_Main.Menus.vb).
    ''' </summary>
    Public gMotPDBase As String = "masterkey"

    ''' <summary>
    ''' Vrai quand la connexion à la base a réussi au démarrage; les minuteries de Frm_Main ne
    ''' font rien tant qu'il est faux.
    ''' </summary>
    Public gConnexionOK As Boolean

    ''' <summary>
    ''' Connexions que les feuilles passent aux LectureFBReader puis ferment elles-mêmes. Leur
    ''' ConnectionString vide reçoit ConnStr à la première lecture.
    ''' </summary>
    Public mConn As New OleDbConnection
    Public mConn2 As New OleDbConnection
    Public FbConn5 As New OleDbConnection

    ''' <summary>
    ''' Connexions par défaut de LectureFBReader, LectureFBReader2, 4 et 6 (troisième argument
    ''' Nothing ou omis). Chaque numéro a la sienne et la garde ouverte.
    ''' </summary>
    Private FbConn1, FbConn2, FbConn4, FbConn6 As OleDbConnection

    ''' <summary>
    ''' Chaîne de connexion bâtie du serveur (config.cfg, case 14), du dossier des données
    ''' (case 15) et des identifiants du programme. Les "\" du chemin deviennent des "/".
    ''' </summary>
    Public ReadOnly Property ConnStr As String
        Get
            Return "Provider=Firebird;Data Source=" & gsServeurDBase & ";Initial Catalog=" &
                   (sCheminData & "/TS_DBASE.FDB").Replace("\", "/") &
                   ";User ID=SYSDBA;Password=" & gMotPDBase
        End Get
    End Property

    ''' <summary>
    ''' Ouvre cn au besoin. Une connexion absente est créée, une ConnectionString vide ou celle,
    ''' fermée, d'une base Firebird reçoit ConnStr (le serveur ou le dossier a pu changer); une
    ''' connexion donnée avec sa propre chaîne (Excel) la garde.
    ''' </summary>
    Private Sub OuvrirConnexion(ByRef cn As OleDbConnection)
        If cn Is Nothing Then cn = New OleDbConnection(ConnStr)
        If cn.ConnectionString = "" OrElse (cn.State <> ConnectionState.Open AndAlso cn.ConnectionString.StartsWith("Provider=Firebird")) Then cn.ConnectionString = ConnStr
        If cn.State <> ConnectionState.Open Then cn.Open()
    End Sub

    ''' <summary>
    ''' Exécute sReq et rend le lecteur ouvert dans FBReader. Un lecteur déjà présent dans la
    ''' variable est fermé d'abord, puisqu'elle est réutilisée. Sans connexion donnée, la lecture
    ''' se fait sur cnDefaut (gardée ouverte); sinon sur cn, que l'appelant ferme.
    ''' </summary>
    Private Sub Lecture(ByRef FBReader As OleDbDataReader, ByVal sReq As String, ByVal cn As OleDbConnection, ByRef cnDefaut As OleDbConnection)
        If FBReader IsNot Nothing Then FBReader.Close()
        If cn Is Nothing Then
            cn = ConnexionParDefaut(cnDefaut)
        Else
            OuvrirConnexion(cn)
        End If
        FBReader = New OleDbCommand(sReq, cn).ExecuteReader()
    End Sub

    ''' <summary>
    ''' cnDefaut ouverte sur la base de ConnStr: refaite quand le serveur ou le dossier a changé.
    ''' </summary>
    Private Function ConnexionParDefaut(ByRef cnDefaut As OleDbConnection) As OleDbConnection
        If cnDefaut IsNot Nothing AndAlso cnDefaut.ConnectionString <> ConnStr Then
            cnDefaut.Close()
            cnDefaut = Nothing
        End If
        OuvrirConnexion(cnDefaut)
        Return cnDefaut
    End Function

    Public Sub LectureFBReader(ByRef FBReader As OleDbDataReader, ByVal sReq As String, Optional ByRef cn As OleDbConnection = Nothing)
        Lecture(FBReader, sReq, cn, FbConn1)
    End Sub

    Public Sub LectureFBReader2(ByRef FBReader As OleDbDataReader, ByVal sReq As String, Optional ByRef cn As OleDbConnection = Nothing)
        Lecture(FBReader, sReq, cn, FbConn2)
    End Sub

    Public Sub LectureFBReader4(ByRef FBReader As OleDbDataReader, ByVal sReq As String, Optional ByRef cn As OleDbConnection = Nothing)
        Lecture(FBReader, sReq, cn, FbConn4)
    End Sub

    Public Sub LectureFBReader6(ByRef FBReader As OleDbDataReader, ByVal sReq As String, Optional ByRef cn As OleDbConnection = Nothing)
        Lecture(FBReader, sReq, cn, FbConn6)
    End Sub

    ''' <summary>
    ''' Lecture avec valeurs en paramètres ("?" dans sReq, dans l'ordre de valeurs), sur la
    ''' connexion par défaut de LectureFBReader.
    ''' </summary>
    Friend Function LectureParam(ByVal sReq As String, ByVal ParamArray valeurs() As Object) As OleDbDataReader
        Return Commande(sReq, ConnexionParDefaut(FbConn1), valeurs).ExecuteReader()
    End Function

    ''' <summary>
    ''' Commande sReq sur cn, ses "?" liés dans l'ordre aux valeurs.
    ''' </summary>
    Private Function Commande(ByVal sReq As String, ByVal cn As OleDbConnection, ByVal valeurs() As Object) As OleDbCommand
        Dim cmd As New OleDbCommand(sReq, cn)
        For i As Integer = 0 To valeurs.Length - 1
            cmd.Parameters.AddWithValue("p" & i.ToString, valeurs(i))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Exécute un INSERT, UPDATE, DELETE ou ALTER sur sa propre connexion, fermée ensuite, les
    ''' "?" de sReq remplacés dans l'ordre par valeurs. Chaque instruction est validée aussitôt:
    ''' un SELECT MAX(...) qui suit voit la ligne.
    ''' </summary>
    Public Sub ExecuteQuery(ByVal sReq As String, ByVal ParamArray valeurs() As Object)
        Dim cn As New OleDbConnection(ConnStr)
        cn.Open()
        Try
            Commande(sReq, cn, valeurs).ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Remplit la table de l'appelant avec le résultat de sReq; l'appelant la lie ensuite à sa
    ''' grille.
    ''' </summary>
    Public Sub FillDataGrid(ByVal Table As DataTable, ByVal sReq As String)
        Dim da As New OleDbDataAdapter(sReq, ConnStr)
        da.Fill(Table)
    End Sub

    ''' <summary>
    ''' Vrai quand sReq (un SELECT COUNT, groupé ou non) rend une première ligne dont la colonne 0
    ''' est plus grande que zéro. Un COUNT groupé sans donnée ne rend aucune ligne.
    ''' </summary>
    Public Function VerifSiReqRetourneEnreg(ByVal sReq As String) As Boolean
        Dim rdr As OleDbDataReader = Nothing
        LectureFBReader(rdr, sReq)
        VerifSiReqRetourneEnreg = False
        If rdr.Read() Then
            If Not rdr.IsDBNull(0) Then VerifSiReqRetourneEnreg = (CDbl(rdr.GetValue(0)) > 0)
        End If
        rdr.Close()
    End Function

    ''' <summary>
    ''' Refuse la suppression d'un enregistrement encore utilisé: quand sReqCompte compte au moins
    ''' une ligne, la description de l'enregistrement (sChampsDescr, qui peut être une expression)
    ''' est lue dans sTable et un message dit qu'il est lié à un(e) sUtilisation. Rend Vrai quand
    ''' l'appelant peut faire le DELETE.
    ''' </summary>
    Public Function VerifSiEnregPeutEtreSupprime(ByVal sReqCompte As String, ByVal NoSeq As Long, ByVal sTable As String, ByVal sChampsDescr As String, ByVal sChampsRef As String, ByVal sUtilisation As String) As Boolean
        If Not VerifSiReqRetourneEnreg(sReqCompte) Then Return True

        Dim sDescr As String = NoSeq.ToString
        Dim rdr As OleDbDataReader = LectureParam("SELECT " & sChampsDescr & " FROM " & sTable & " WHERE " & sChampsRef & " = ?", NoSeq)
        If rdr.Read() Then sDescr = rdr.GetValue(0).ToString
        rdr.Close()

        MsgBox("L'enregistrement « " & sDescr & " » ne peut pas être supprimé, car il est lié à au moins un(e) " & sUtilisation & ".", MsgBoxStyle.Exclamation, "Attention!")
        Return False
    End Function

    ''' <summary>
    ''' Double les apostrophes d'une valeur mise entre apostrophes par l'appelant:
    ''' O'BRIEN devient O''BRIEN.
    ''' </summary>
    Public Function CheckApos(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Littéral de date complet, apostrophes comprises: 'aaaa-MM-jj' avec le format "d", sinon
    ''' 'aaaa-MM-jj HH:mm:ss'.
    ''' </summary>
    Public Function FormatDateDBase(ByVal d As Date, ByVal sFormat As String) As String
        If sFormat = "d" Then
            Return "'" & d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'"
        End If
        Return "'" & d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
    End Function

    ''' <summary>
    ''' Valeur numérique d'un texte saisi ("1 234,50 $" en fr-CA) ou d'un nombre; 0 pour un texte
    ''' vide ou illisible.
    ''' </summary>
    Friend Function RetValeurNumerique(ByVal v As Object) As Decimal
        Dim d As Decimal
        If v Is Nothing OrElse IsDBNull(v) Then Return 0
        If TypeOf v IsNot String Then Return Convert.ToDecimal(v)
        Dim s As String = Trim(CStr(v))
        If Decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return d
        If Decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Return d
        Return 0
    End Function

    ''' <summary>
    ''' Littéral numérique SQL sans apostrophes, avec le point comme séparateur décimal.
    ''' </summary>
    Public Function FormatValMoneyDBase(ByVal v As Object) As String
        Return RetValeurNumerique(v).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Texte à afficher pour la colonne i du lecteur selon le type du champ ("texte", "argentN",
    ''' "nombreN", "date", "heure", ...). Une valeur absente rend "NULL". Les heures rendent une
    ''' date complète, car elles vont dans un DateTimePicker.
    ''' </summary>
    Public Function FormatChampsDBase(ByVal sType As String, ByVal FBReader As OleDbDataReader, ByVal i As Integer) As String
        If FBReader.IsDBNull(i) Then Return "NULL"
        Dim v As Object = FBReader.GetValue(i)
        If sType Like "argent*" Then Return Format(v, "c" & Mid(sType, 7, 1))
        If sType Like "nombre*" Then Return Format(v, "n" & Mid(sType, 7, 1))
        Select Case sType
            Case "date"
                Return Format(CDate(v), "d")
            Case "heure", "heure:ss", "date/heure:ss"
                If TypeOf v Is TimeSpan Then v = Date.Today.Add(CType(v, TimeSpan))
                Return Format(CDate(v), "G")
            Case "date/heure"
                Return Format(CDate(v), "g")
        End Select
        Return v.ToString
    End Function

End Module
