''' <summary>
''' Declares the public class; this declaration adds no fields, methods or state.
''' </summary>
Public Class XR_CompilTempsEmpl

End Class
