' Stand-in for the vendor's update client (btm_updateclient.exe, which SelsaTor starts from Aide >
' Vérifier les mises à jour): the vendor's update service is not reachable from this installation,
' and the client says so.
Module UpdateClient

    Sub Main()
        Microsoft.VisualBasic.MsgBox("Le service de mise à jour de l'éditeur n'est pas accessible depuis cette installation : aucune mise à jour n'a été vérifiée.", Microsoft.VisualBasic.MsgBoxStyle.Information, "SelsaTor")
    End Sub

End Module
