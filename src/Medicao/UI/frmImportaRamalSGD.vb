Namespace Global.Medicao.UI

    ''' <summary>
    ''' Importa os ramais de um arquivo exportado do SGD (o sistema de geoprocessamento): texto com
    ''' os valores separados por ";", cuja primeira linha nomeia as colunas do ramal (id, descricao,
    ''' fase_a, ...). Cada linha inclui um ramal ou, com o id de um ramal que já existe, o altera. A
    ''' lista mostra os ramais do banco de medição.
    ''' </summary>
    Public Class frmImportaRamalSGD
        Inherits Cadastro.UI.frmCadastroPadrao

        Friend Shared ReadOnly strColunasRamal() As String = {"id", "descricao", "fase_a", "fase_b", "fase_c", "fase_n", "tipo_ligacao", "id_almox", "descricao_almox", "descricao_formacao", "situacao", "ativo"}
        Friend txtArquivo As New TextBox
        Friend WithEvents btProcurar As New Button With {.Text = "Procurar..."}
        Friend WithEvents btImportar As New Button With {.Text = "Importar"}

        Public Sub New()
            Configurar("Importação de Ramais do SGD", classPrincipal.strBD_Medicao, "ramal")
            AdicionarControle("Arquivo", txtArquivo)
            AdicionarControle("", btProcurar)
            AdicionarControle("", btImportar)
            For Each strColuna As String In {"descricao", "descricao_almox", "tipo_ligacao", "situacao"}
                CType(AdicionarCampo(strColuna, strColuna).Controle, TextBox).ReadOnly = True
            Next
            ModoRelatorio("")
        End Sub

        ''' <summary>
        ''' Lê um arquivo do SGD: cada linha, depois do cabeçalho, com seus valores pelo nome da coluna.
        ''' Um cabeçalho com coluna fora de pColunas, ou uma linha com outro número de valores, é um erro.
        ''' </summary>
        Friend Shared Function LerArquivoSGD(ByVal pArquivo As String, ByVal pColunas() As String) As List(Of Dictionary(Of String, String))
            Dim strLinhas() As String = IO.File.ReadAllLines(pArquivo)
            If strLinhas.Length = 0 Then Throw New Exception("O arquivo está vazio.")
            Dim strCabecalho() As String = strLinhas(0).Split(";"c).Select(Function(c) c.Trim.ToLower).ToArray
            For Each strColuna As String In strCabecalho
                If Not pColunas.Contains(strColuna) Then Throw New Exception("Coluna desconhecida no cabeçalho: " & strColuna)
            Next
            Dim lstLinhas As New List(Of Dictionary(Of String, String))
            For intLinha As Integer = 1 To strLinhas.Length - 1
                If strLinhas(intLinha).Trim = "" Then Continue For
                Dim strValores() As String = strLinhas(intLinha).Split(";"c)
                If strValores.Length <> strCabecalho.Length Then Throw New Exception("A linha " & intLinha + 1 & " não tem " & strCabecalho.Length & " valores.")
                lstLinhas.Add(Enumerable.Range(0, strCabecalho.Length).ToDictionary(Function(i) strCabecalho(i), Function(i) strValores(i).Trim))
            Next
            Return lstLinhas
        End Function

        ''' <summary>Escolhe o arquivo do SGD e põe seu caminho na caixa pArquivo.</summary>
        Friend Shared Sub ProcurarArquivo(ByVal pDono As Form, ByVal pArquivo As TextBox)
            Using dlgArquivo As New OpenFileDialog With {.Filter = "Arquivos do SGD (*.csv;*.txt)|*.csv;*.txt|Todos (*.*)|*.*"}
                If dlgArquivo.ShowDialog(pDono) = DialogResult.OK Then pArquivo.Text = dlgArquivo.FileName
            End Using
        End Sub

        Private Sub btProcurar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btProcurar.Click
            ProcurarArquivo(Me, txtArquivo)
        End Sub

        Private Sub btImportar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btImportar.Click
            Dim intImportados As Integer = 0
            Try
                If Not IO.File.Exists(txtArquivo.Text.Trim) Then Throw New Exception("Informe um arquivo que exista.")
                For Each dicLinha As Dictionary(Of String, String) In LerArquivoSGD(txtArquivo.Text.Trim, strColunasRamal)
                    classMySQL.ExecutarParametros("INSERT INTO " & NomeTabela & " (`" & String.Join("`, `", dicLinha.Keys) & "`) VALUES (" & String.Join(", ", dicLinha.Keys.Select(Function(c) "?")) & ") " &
                                                  "ON DUPLICATE KEY UPDATE " & String.Join(", ", dicLinha.Keys.Select(Function(c) "`" & c & "` = VALUES(`" & c & "`)")),
                                                  dicLinha.Values.Select(Function(v) If(v = "", Nothing, v)).ToArray)
                    intImportados += 1
                Next
                MessageBox.Show(intImportados & " ramais importados.", classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                classPrincipal.GravaErro("Erro ao importar os ramais do SGD: " & ex.Message, "")
                MessageBox.Show("Erro ao importar (" & intImportados & " ramais importados antes dele): " & ex.Message, classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Listar()
        End Sub

    End Class

End Namespace
