''' <summary>
''' Declares a public class; this declaration adds no members or behavior.
''' </summary>
Public Class XR_SommaireEmpl

End Class
