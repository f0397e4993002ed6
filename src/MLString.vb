Option Explicit On
Option Strict On

Imports System.Resources
Imports System.Reflection
Imports System.Threading

Module MLString

    ' Multi-Language Strings Module & Functions

    Dim RootNamespace As String = "SelsaTor"


    ''' <summary>
    ''' Strings are read from the "SelsaTor.MultiLang" resources in this assembly, in the
    ''' current thread's CurrentUICulture.
    ''' </summary>
    Dim ResMgr As New System.Resources.ResourceManager(RootNamespace & ".MultiLang", System.Reflection.Assembly.GetExecutingAssembly())

    Public SupportedCultures() As String = New String() {"fr", "en"}


    Public Sub ml_UseCulture(ByVal ci As System.Globalization.CultureInfo)
        ' This affects only the calling thread.
        Thread.CurrentThread.CurrentUICulture = ci
    End Sub

    Public Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String
        ' Warning !!!
        ' in *.resx file, all spaces are trimmed
        ' never ever put a space at the beginning or the end of a word
        ' Ex.: spaces are not considered
        '  <data name = "this is STRING 1" xml:space="preserve"><value>This is the returned string 1</value></data>
        '  <data name = " this is STRING 2 " xml:space="preserve"><value>This is the returned string 2</value></data>
        ' GetString="This is STRING 1"  gives "This is the returned string 1"
        ' GetString=" This is STRING 1" gives ""
        ' GetString="This is STRING 2"  gives ""
        ' GetString=" This is STRING 2" gives " This is the returned string 2 "

        Return ml_resource(StringID)

    End Function

    Public Function ml_resource(ByVal StringID As Integer) As String
        ' The key is "_" followed by the ID, so 744 reads "_744". ResourceManager returns Nothing
        ' when no culture has the key.
        Return ResMgr.GetString("_" & StringID.ToString)
    End Function

End Module
