Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Threading

Namespace Global.AutoUpdate

    ''' <summary>
    ''' Verificação de atualizações. O repositório guarda os arquivos do sistema, o "update.dat"
    ''' (uma linha "arquivo;md5" por arquivo) e o "version.dat" (a versão publicada), ambos gerados
    ''' por MontaUpdateDat.
    ''' </summary>
    Public Module modUpdate

#Region " Variáveis Públicas "

        ''' <summary>"S" há atualização, "N" o sistema está atualizado, "E" erro (ver strMensagemErro).</summary>
        Public strAtualizacaoDisponivel As String = ""
        Public strMensagemErro As String = ""
        Public bolVerificacaoInicial As Boolean = False
        Public threadAutoUpdate As Thread

#End Region

        Friend Const strArquivoUpdate As String = "update.dat"
        Private Const strArquivoVersao As String = "version.dat"
        Private bolWebService As Boolean = False

#Region " Verificação "

        ''' <summary>
        ''' Inicia a verificação em segundo plano: pelo web service quando pWebService é "S", senão
        ''' pelo repositório em strRemotePath.
        ''' </summary>
        Public Sub IniciaVerificacao(ByVal pWebService As String, ByVal pTipo As TipoUpdate)
            bolWebService = (pWebService = "S")
            strMensagemErro = ""
            threadAutoUpdate = New Thread(AddressOf VerificaAtualizacao)
            threadAutoUpdate.IsBackground = True
            threadAutoUpdate.Start()
        End Sub

        Private Sub VerificaAtualizacao()
            Try
                Dim strVersao As String
                If bolWebService Then
                    strVersao = New wsAutoUpdate.AutoUpdateService().VersaoDisponivel(strNomeSistema, strAssemblyName, intIdEmpresa, intIdUsuario)
                Else
                    strVersao = File.ReadAllText(Path.Combine(strRemotePath, strArquivoVersao)).Trim()
                    'a lista de arquivos tem que estar no repositório
                    File.ReadAllLines(Path.Combine(strRemotePath, strArquivoUpdate))
                End If

                If strVersao <> "" AndAlso New Version(strVersao) > Assembly.GetExecutingAssembly().GetName().Version Then
                    strAtualizacaoDisponivel = "S"
                Else
                    strAtualizacaoDisponivel = "N"
                End If
            Catch ex As ThreadAbortException
            Catch ex As Exception
                strMensagemErro = ex.Message
                strAtualizacaoDisponivel = "E"
            End Try
        End Sub

#End Region

#Region " Geração dos arquivos "

        ''' <summary>
        ''' Grava os arquivos de pArquivos ("update;versão", relativos à pasta do executável) com a
        ''' lista dos arquivos dessa pasta e a versão pVersao ("" = a versão do executável).
        ''' </summary>
        Public Sub MontaUpdateDat(ByVal pArquivos As String, ByVal pVersao As String)
            Dim strPasta As String = PastaLocal()
            Dim strArquivos() As String = pArquivos.Split(";"c)
            Dim strLinhas As New List(Of String)

            For Each strArquivo As String In Directory.GetFiles(strPasta, "*", SearchOption.AllDirectories)
                Dim strNome As String = strArquivo.Substring(strPasta.Length).TrimStart(Path.DirectorySeparatorChar)
                Dim strNomeArquivo As String = Path.GetFileName(strNome).ToLower
                If strNomeArquivo <> strArquivoUpdate And strNomeArquivo <> strArquivoVersao And Not strNomeArquivo.EndsWith(".old") Then
                    strLinhas.Add(strNome.Replace(Path.DirectorySeparatorChar, "\"c) & ";" & HashArquivo(strArquivo))
                End If
            Next

            If pVersao = "" Then pVersao = Assembly.GetExecutingAssembly().GetName().Version.ToString
            File.WriteAllLines(Path.Combine(strPasta, strArquivos(0)), strLinhas.ToArray)
            File.WriteAllText(Path.Combine(strPasta, strArquivos(1)), pVersao)
        End Sub

#End Region

#Region " Funções "

        ''' <summary>A pasta do executável.</summary>
        Friend Function PastaLocal() As String
            Return Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
        End Function

        Friend Function HashArquivo(ByVal pArquivo As String) As String
            Using objMd5 As MD5 = MD5.Create(), objArquivo As FileStream = File.OpenRead(pArquivo)
                Return BitConverter.ToString(objMd5.ComputeHash(objArquivo)).Replace("-", "")
            End Using
        End Function

#End Region

    End Module

End Namespace
