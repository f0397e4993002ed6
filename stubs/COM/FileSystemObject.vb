' Stand-in for the Windows Scripting Runtime's FileSystemObject (COM "Scripting.FileSystemObject"):
' the file copy that the database backup calls.
Namespace Global.Scripting

    <Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        Public Sub CopyFile(ByVal Source As String, ByVal Destination As String, Optional ByVal OverWriteFiles As Boolean = True)
            IO.File.Copy(Source, Destination, OverWriteFiles)
        End Sub

    End Class

End Namespace
