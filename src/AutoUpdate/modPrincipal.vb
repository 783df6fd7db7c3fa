Namespace Global.AutoUpdate

    ''' <summary>
    ''' Dados do sistema que a atualização automática usa, preenchidos pela tela principal antes de
    ''' cada verificação.
    ''' </summary>
    Public Module modPrincipal

#Region " Tipos "

        Public Enum TipoUpdate
            WebService
            RedeLocal
            RepositorioLocal
            RepositorioRemoto
        End Enum

#End Region

#Region " Variáveis Públicas "

        Public strAssemblyName As String = ""
        Public strNomeSistema As String = ""
        Public intIdEmpresa As Integer = 0
        Public intIdUsuario As Integer = 0

        'pasta do repositório das atualizações (autoUpdate.caminhoRepositorio)
        Public strRemotePath As String = ""

#End Region

    End Module

End Namespace
