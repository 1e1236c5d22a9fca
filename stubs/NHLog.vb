' Remplaçant (stub) de la bibliothèque de journalisation LanvoZo.NHLog, absente du dépôt et
' d'aucun registre : seuls les membres appelés par le programme, chaque appel écrit une ligne
' sur la sortie d'erreur standard.
Namespace Global.LanvoZo.NHLog

    Public NotInheritable Class NHLog

        Public Enum EPrio As Integer
            INFO
            WARNING
        End Enum

        Public Shared Sub AddLog(ByVal pSource As String, ByVal pFormat As String, ByVal pArg0 As Object, ByVal pPrio As EPrio)
            AddLog(pSource, pFormat, pArg0, Nothing, pPrio)
        End Sub

        Public Shared Sub AddLog(ByVal pSource As String, ByVal pFormat As String, ByVal pArg0 As Object, ByVal pArg1 As Object, ByVal pPrio As EPrio)
            Console.Error.WriteLine("{0} [{1}] {2}", pPrio, pSource, String.Format(pFormat, pArg0, pArg1))
        End Sub

    End Class

End Namespace
