' Stand-in for the automatic update web service, a server that can't be had here. It publishes
' no version, so the web-service kind of the update check always finds the system up to date;
' the repository kind (autoUpdate.redeLocal) does the real check against a folder.

Namespace wsAutoUpdate

    Public Class AutoUpdateService

        ''' <summary>
        ''' The version that the service publishes for the system, or "" when it publishes none.
        ''' </summary>
        Public Function VersaoDisponivel(ByVal strNomeSistema As String, ByVal strAssemblyName As String, ByVal intIdEmpresa As Integer, ByVal intIdUsuario As Integer) As String
            Return ""
        End Function

    End Class

End Namespace
