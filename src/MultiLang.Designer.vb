' Typed access to the MultiLang resources (MultiLang.resx), as the resources designer gives it.
' Only the member that the code reads is written.

Friend Module MultiLang

    Private resourceMan As System.Resources.ResourceManager

    Friend ReadOnly Property ResourceManager() As System.Resources.ResourceManager
        Get
            If resourceMan Is Nothing Then
                resourceMan = New System.Resources.ResourceManager("SelsaTor.MultiLang", GetType(MultiLang).Assembly)
            End If
            Return resourceMan
        End Get
    End Property

    Friend ReadOnly Property _126() As String
        Get
            Return ResourceManager.GetString("_126")
        End Get
    End Property

End Module
