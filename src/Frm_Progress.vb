''' <summary>
''' Declares a public class whose body adds no members or behaviour.
''' </summary>
Public Class Frm_Progress

End Class
