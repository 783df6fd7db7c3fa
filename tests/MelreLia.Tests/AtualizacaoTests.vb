Imports System.IO
Imports Xunit

Public Class AtualizacaoTests

    Private Function Verifica() As String
        ' The flag is reset first so a value left by an earlier check cannot satisfy the
        ' assertion; each call below reads only what this check wrote.
        AutoUpdate.modUpdate.strAtualizacaoDisponivel = ""
        AutoUpdate.modUpdate.IniciaVerificacao("N", AutoUpdate.modPrincipal.TipoUpdate.RedeLocal)
        ' The check runs on threadAutoUpdate, and joining makes the flag final before it is read.
        AutoUpdate.modUpdate.threadAutoUpdate.Join()
        Return AutoUpdate.modUpdate.strAtualizacaoDisponivel
    End Function

    <Fact>
    Public Sub VerificacaoNoRepositorioIndicaSeHaVersaoNova()
        Dim strRepositorio As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim strArquivos As String = Path.Combine(strRepositorio, "update.dat") & ";" & Path.Combine(strRepositorio, "version.dat")
        Directory.CreateDirectory(strRepositorio)
        Try
            AutoUpdate.modPrincipal.strRemotePath = strRepositorio
            AutoUpdate.modUpdate.MontaUpdateDat(strArquivos, "")
            Assert.Equal("N", Verifica())

            ' A higher version written to the repository changes the answer from N to S.
            AutoUpdate.modUpdate.MontaUpdateDat(strArquivos, "99.0")
            Assert.Equal("S", Verifica())

            ' A repository folder that does not exist gives E and leaves an error message behind.
            AutoUpdate.modPrincipal.strRemotePath = Path.Combine(strRepositorio, "inexistente")
            Assert.Equal("E", Verifica())
            Assert.NotEqual("", AutoUpdate.modUpdate.strMensagemErro)
        Finally
            Directory.Delete(strRepositorio, True)
        End Try
    End Sub

End Class
