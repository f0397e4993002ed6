''' <summary>
''' Public class whose declaration body here holds no fields, properties or methods.
''' </summary>
Public Class XR_CompilTempsClient

End Class
