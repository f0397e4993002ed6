' Stand-in for COM object creation (CreateObject, which Windows' COM registry serves): it makes the
' program's own class whose ProgId attribute is the ProgId asked for.
Module COM

    Public Function CreateObject(ByVal ProgId As String, Optional ByVal ServerName As String = "") As Object
        For Each t As Type In GetType(COM).Assembly.GetTypes()
            Dim a As Runtime.InteropServices.ProgIdAttribute = CType(Attribute.GetCustomAttribute(t, GetType(Runtime.InteropServices.ProgIdAttribute)), Runtime.InteropServices.ProgIdAttribute)
            If a IsNot Nothing AndAlso a.Value = ProgId Then Return Activator.CreateInstance(t)
        Next
        Throw New Exception("Cannot create ActiveX component.")
    End Function

End Module
