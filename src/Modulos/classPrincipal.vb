Imports System.Globalization

Namespace Global.Modulos

    ''' <summary>
    ''' Sessão e configurações do programa (usuário logado, empresa, bancos de dados, conexão) e as
    ''' rotinas de apoio que as telas usam: valores no SQL, configurações, ordens de serviço,
    ''' histórico, auditoria, log de erros, formatação e controles.
    ''' </summary>
    Public Class classPrincipal

#Region "Configurações e sessão"
        ' Conexão (o padrão aponta para o MariaDB desta máquina, como carregado por db/load.sh).
        Public Shared mySqlHostName As String = "localhost"
        Public Shared mySqlPort As Integer = 3306
        Public Shared mySqlUserName As String = "melrelia"
        Public Shared mySqlPassWord As String = "melrelia"
        Public Shared mySqlDataBase As String = "nss"

        ' Bancos de dados (os padrões são as pastas de db/).
        Public Shared strBancoDados As String = "nss"
        Public Shared strBD_MelreLia As String = "nss"
        Public Shared strBD_FatWin As String = "fatwin"
        Public Shared strBD_Medicao As String = "medicao"
        Public Shared strBD_Veiculos As String = "veiculos"
        Public Shared strBD_Faturamento As String = "fatwin" ' O faturamento (parcelas, notas) fica no banco do FatWin.
        Public Shared strBD_FatD As String = "nss"
        Public Shared strBD_Almox As String = "almox"
        Public Shared strBD_Vida As String = "vida"
        Public Shared strBD_ArquivamentoEletronico As String = "ae"

        ' Empresa e sistema.
        Public Shared intIdEmpresa As Integer = 0
        Public Shared strNomeEmpresa As String = ""
        Public Shared intIdSistema As Integer = 0
        Public Shared strNomeSistema As String = "MelreLia"
        Public Shared pstrSistema As String = "MelreLia"
        Public Shared strTituloMensagem As String = "MelreLia"
        Public Shared cooperativa As Boolean = False
        Public Shared cooperativa_localvotacao As Boolean = False
        Public Shared cooperativa_matricula As Boolean = False

        ''' <summary>O usuário logado.</summary>
        Public Shared usuario As New clsUsuario

        Public Class clsUsuario
            Public id As Integer = 0
            Public login As String = ""
            Public nome As String = ""
            Public senha As String = ""
            Public tipoAcesso As String = ""
            Public perfil_menus As Integer = 0
            Public id_posto_atendimento As Integer = 0
            Public ds_posto_atendimento As String = ""
        End Class

        ''' <summary>
        ''' Lê a configuração pNome da tabela configuracoes (ou pTabela) do banco pBanco (strBD_MelreLia
        ''' quando vazio). Sem a linha, sem valor ou com a leitura falhando, retorna pPadrao. Com um
        ''' padrão dado, o valor vem no tipo dele.
        ''' </summary>
        Public Shared Function GetConfig(ByVal pNome As String, Optional ByVal pPadrao As Object = Nothing, Optional ByVal pBanco As String = "", Optional ByVal pTabela As String = "") As Object
            Dim strBanco As String = IIf(pBanco = "", strBD_MelreLia, pBanco)
            Dim strTabela As String = IIf(pTabela = "", "configuracoes", pTabela)
            Try
                Dim rstConfig As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `valor` FROM `" & strBanco.Replace("`", "``") & "`.`" & strTabela.Replace("`", "``") & "` WHERE `nome` = ?", pNome)
                If rstConfig.RecordCount = 0 OrElse IsDBNull(rstConfig.Fields("valor").Value) Then Return pPadrao
                Dim objValor As Object = rstConfig.Fields("valor").Value.ToString
                If pPadrao Is Nothing Then Return objValor
                If TypeOf pPadrao Is Boolean Then Return CBool(objValor)
                Return CTypeDynamic(objValor, pPadrao.GetType)
            Catch ex As Exception
                Return pPadrao
            End Try
        End Function

        ''' <summary>
        ''' Cifra simétrica do programa: cada caractere imprimível (! a ~) é refletido em torno de uma
        ''' chave que depende da posição, de modo que aplicar Crypt duas vezes devolve o texto.
        ''' </summary>
        Public Shared Function Crypt(ByVal pTexto As Object) As String
            Const strChave As String = "MelreLia"
            Dim strTexto As String = If(pTexto Is Nothing, "", pTexto.ToString)
            Dim chrSaida(strTexto.Length - 1) As Char
            For intPos As Integer = 0 To strTexto.Length - 1
                Dim intCodigo As Integer = AscW(strTexto(intPos))
                If intCodigo >= 33 And intCodigo <= 126 Then
                    intCodigo = 33 + ((AscW(strChave(intPos Mod strChave.Length)) + intPos) - (intCodigo - 33) + 94 * 4) Mod 94
                End If
                chrSaida(intPos) = ChrW(intCodigo)
            Next
            Return New String(chrSaida)
        End Function

        ''' <summary>
        ''' A versão deste executável é válida se não for menor que a da configuração
        ''' sistema.versao.executavel (sem ela, qualquer versão vale).
        ''' </summary>
        Public Shared Function validaVersaoExecutavel() As Boolean
            Dim strVersao As String = GetConfig("sistema.versao.executavel", "", "", "")
            If strVersao = "" Then Return True
            Return New Version(Application.ProductVersion) >= New Version(strVersao)
        End Function
#End Region

#Region "Valores no SQL"
        ''' <summary>Texto pronto para ir entre aspas simples no SQL; pMaiusculo o põe em maiúsculas.</summary>
        Public Shared Function SetStringMySql(ByVal pTexto As Object, Optional ByVal pMaiusculo As Boolean = False) As String
            Dim strTexto As String = If(pTexto Is Nothing OrElse IsDBNull(pTexto), "", pTexto.ToString)
            If pMaiusculo Then strTexto = strTexto.ToUpper
            Return strTexto.Replace("\", "\\").Replace("'", "\'")
        End Function

        ''' <summary>Número com ponto decimal para o SQL; texto vem no formato da máquina (1.234,5).</summary>
        Public Shared Function SetDoubleMySql(ByVal pValor As Object) As String
            If pValor Is Nothing OrElse IsDBNull(pValor) OrElse pValor.ToString.Trim = "" Then Return "0"
            Return CDbl(pValor).ToString(CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Data no formato do SQL (yyyy-MM-dd), com a hora quando pHora.</summary>
        Public Shared Function SetDateMySql(ByVal pData As Date, Optional ByVal pHora As Boolean = True) As String
            Return Format(pData, IIf(pHora, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd"))
        End Function

        ''' <summary>O valor do campo (ou o próprio valor), ou pPadrao quando é nulo.</summary>
        Public Shared Function ValidarCampo(ByVal pCampo As Object, Optional ByVal pPadrao As Object = "") As Object
            If TypeOf pCampo Is ADODB.Field Then pCampo = CType(pCampo, ADODB.Field).Value
            If pCampo Is Nothing OrElse IsDBNull(pCampo) Then Return pPadrao
            Return pCampo
        End Function
#End Region

#Region "Leitura de tabelas"
        ''' <summary>
        ''' O valor de pCampo na primeira linha de pTabela que atende pCriterio (na ordem pOrdem), ou
        ''' pPadrao sem linha, com valor nulo ou com a consulta falhando.
        ''' </summary>
        Public Shared Function GetValorCampoTabela(ByVal pCampo As String, ByVal pTabela As String, Optional ByVal pCriterio As String = "", Optional ByVal pPadrao As Object = "", Optional ByVal pExibirErro As Boolean = True, Optional ByVal pOrdem As String = "") As Object
            Dim rstValor As ADODB.Recordset = Nothing
            Dim strSQL As String = "SELECT " & pCampo & " AS `valor` FROM " & pTabela
            If pCriterio.Trim <> "" Then strSQL &= " WHERE " & pCriterio
            If pOrdem.Trim <> "" Then strSQL &= " ORDER BY " & pOrdem
            If classMySQL.Consultar(strSQL & " LIMIT 1", rstValor, pExibirErro, True) Then
                If rstValor.RecordCount > 0 Then Return ValidarCampo(rstValor.Fields("valor"), pPadrao)
            End If
            Return pPadrao
        End Function

        ''' <summary>True se pTabela tem alguma linha que atende pCriterio.</summary>
        Public Shared Function VerificaRegistroTabela(ByVal pCampo As String, ByVal pTabela As String, ByVal pCriterio As String) As Boolean
            Dim rstRegistro As ADODB.Recordset = Nothing
            If classMySQL.Consultar("SELECT " & pCampo & " FROM " & pTabela & " WHERE " & pCriterio & " LIMIT 1", rstRegistro) Then
                Return rstRegistro.RecordCount > 0
            End If
            Return False
        End Function

        ''' <summary>True se a tabela existe no banco.</summary>
        Public Shared Function VerificaSeExisteTabela(ByVal pTabela As String, ByVal pBanco As String) As Boolean
            Try
                Return classMySQL.ExecutarParametros("SELECT 1 FROM `information_schema`.`tables` WHERE `table_schema` = ? AND `table_name` = ?", pBanco, pTabela).RecordCount > 0
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>O id gerado pelo último INSERT desta sessão (na tabela pTabela).</summary>
        Public Shared Function GetLastInsertID(ByVal pTabela As String) As Long
            Dim rstId As ADODB.Recordset = Nothing
            If classMySQL.Consultar("SELECT LAST_INSERT_ID() AS `id`", rstId) Then Return CLng(rstId.Fields("id").Value)
            Return 0
        End Function

        Public Shared Function GetNomeCompletoUsuario(ByVal pIdUsuario As Integer) As String
            Try
                Dim rstUsuario As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `nome` FROM `" & mySqlDataBase & "`.`usuarios` WHERE `id` = ?", pIdUsuario)
                If rstUsuario.RecordCount > 0 Then Return ValidarCampo(rstUsuario.Fields("nome"), "").ToString
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>A data e hora do servidor (a do computador, se a consulta falhar).</summary>
        Public Shared Function GetDataHoraMySQL() As Date
            Dim rstData As ADODB.Recordset = Nothing
            If classMySQL.Consultar("SELECT NOW() AS `agora`", rstData) Then Return CDate(rstData.Fields("agora").Value)
            Return Now
        End Function

        Public Shared Function BuscaDataHoraAtual() As Date
            Return GetDataHoraMySQL()
        End Function

        ''' <summary>A data do servidor: pFormato 1 = dd/MM/yyyy, 2 = yyyy-MM-dd.</summary>
        Public Shared Function BuscarDataAtual(ByVal pFormato As Integer) As String
            Return Format(GetDataHoraMySQL(), IIf(pFormato = 2, "yyyy-MM-dd", "dd/MM/yyyy"))
        End Function

        Public Shared Function BuscarHoraAtual() As String
            Return Format(GetDataHoraMySQL(), "HH:mm:ss")
        End Function

        ''' <summary>True se a data está cadastrada como feriado.</summary>
        Public Shared Function VerificaFeriado(ByVal pData As Date) As Boolean
            Try
                Return classMySQL.ExecutarParametros("SELECT 1 FROM `" & strBD_MelreLia & "`.`feriado` WHERE `data` = ?", pData.Date).RecordCount > 0
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>O primeiro dia do mês de faturamento aberto (mes.ano.faturamento do faturamento).</summary>
        Public Shared Function GetMesFaturamentoAberto() As Date
            Return CDate("01/" & GetConfig("mes.ano.faturamento", "", strBD_FatWin, ""))
        End Function

        ''' <summary>As linhas do Recordset numa DataTable, com os nomes dos campos como colunas.</summary>
        Public Shared Function Convert_Record_Set_To_DataTable(ByVal pRecordset As ADODB.Recordset) As DataTable
            Dim dtTabela As New DataTable
            For intCampo As Integer = 0 To pRecordset.Fields.Count - 1
                dtTabela.Columns.Add(pRecordset.Fields(intCampo).Name, GetType(Object))
            Next
            If pRecordset.RecordCount > 0 Then pRecordset.MoveFirst()
            Do While Not pRecordset.EOF
                Dim drLinha As DataRow = dtTabela.NewRow
                For intCampo As Integer = 0 To pRecordset.Fields.Count - 1
                    drLinha(intCampo) = If(pRecordset.Fields(intCampo).Value, DBNull.Value)
                Next
                dtTabela.Rows.Add(drLinha)
                pRecordset.MoveNext()
            Loop
            Return dtTabela
        End Function

        ''' <summary>
        ''' O cabeçalho dos relatórios: uma linha com a empresa, o sistema, o título, o subtítulo, o
        ''' complemento, o usuário e a data e hora.
        ''' </summary>
        Public Shared Function GetCabecalhoRelatorio(ByVal pTitulo As String, ByVal pSubTitulo As String, Optional ByVal pComplemento As String = "") As ADODB.Recordset
            Dim rstCabecalho As New ADODB.Recordset
            Dim strCampos() As String = {"empresa", "sistema", "titulo", "subtitulo", "complemento", "usuario", "data_hora"}
            For Each strCampo As String In strCampos
                rstCabecalho.Fields.Append(strCampo, ADODB.DataTypeEnum.adVarChar, 255, ADODB.FieldAttributeEnum.adFldUnspecified)
            Next
            rstCabecalho.Open()
            rstCabecalho.AddNew()
            Dim strValores() As String = {strNomeEmpresa, strNomeSistema, pTitulo, pSubTitulo, pComplemento, usuario.nome, Format(GetDataHoraMySQL(), "dd/MM/yyyy HH:mm:ss")}
            For intCampo As Integer = 0 To strCampos.Length - 1
                rstCabecalho.Fields(strCampos(intCampo)).Value = strValores(intCampo)
            Next
            rstCabecalho.Update()
            Return rstCabecalho
        End Function
#End Region

#Region "Atendimento e ordens de serviço"
        ''' <summary>
        ''' Grava um evento do atendimento comercial ("I" início, "F" fim) do protocolo, com o próximo
        ''' sub-protocolo dele.
        ''' </summary>
        Public Shared Function InserirRegistro(ByVal pProtocolo As String, ByVal pCodigoClassificacaoComercial As String, ByVal pEvento As String, Optional ByVal pIdRegistro As Long = 0, Optional ByVal pIdConsumidor As Integer = 0, Optional ByVal pNomeConsumidor As String = "", Optional ByVal pIdUc As Integer = 0, Optional ByVal pNomeUc As String = "", Optional ByVal pIdReclamante As Integer = 0, Optional ByVal pNomeReclamante As String = "", Optional ByVal pObservacao As String = "") As Boolean
            Try
                classMySQL.ExecutarParametros("INSERT INTO `atendimento_comercial` (`protocolo`, `sub_protocolo`, `codigo_classificacao_comercial`, `evento`, `id_registro`, `id_consumidor`, `nome_consumidor`, `id_uc`, `nome_uc`, `id_reclamante`, `nome_reclamante`, `observacao`, `data_hora`, `id_usuario`) " &
                                              "SELECT ?, IFNULL(MAX(`sub_protocolo`), 0) + 1, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, NOW(), ? FROM `atendimento_comercial` WHERE `protocolo` = ?",
                                              pProtocolo, pCodigoClassificacaoComercial, pEvento, pIdRegistro, pIdConsumidor, pNomeConsumidor, pIdUc, pNomeUc, pIdReclamante, pNomeReclamante, pObservacao, usuario.id, pProtocolo)
                Return True
            Catch ex As Exception
                GravaErro("Erro ao gravar o registro do atendimento " & pProtocolo & ": " & ex.Message, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Abre a ordem de serviço no protocolo, com o próximo sub-protocolo dele, e retorna esse
        ''' sub-protocolo (0 se falhar). Sem pDias, o prazo é o da classificação comercial, na unidade dela. A
        ''' carga vem como número ou já no formato do SQL (SetDoubleMySql).
        ''' </summary>
        Public Shared Function AbrirOS(ByVal pProtocolo As Double, ByVal pIdConsumidor As Integer, ByVal pIdClassComercial As String, ByVal pSolicitante As String, ByVal pHistorico As String, ByVal pIdUc As Integer, ByVal pTi As String, ByVal pCarga As Object, ByVal pTipoFase As String, ByVal pIdMotivo As Integer, ByVal pDescricaoMotivo As String, ByVal pIdSubParent As Integer, ByVal pDias As Integer, ByVal pIdPostoAtendimento As Integer, ByVal pDsPostoAtendimento As String, Optional ByVal pUcNovaLigacao As String = "") As Integer
            Try
                Dim intSub As Integer = CInt(classMySQL.ExecutarParametros("SELECT IFNULL(MAX(`id_sub`), 0) + 1 AS `id_sub` FROM `os` WHERE `id` = ?", pProtocolo).Fields("id_sub").Value)
                Dim intPrazo As Integer = IIf(pDias > 0, pDias, MelreLia.modPrincipal.Prazo_Atendimento(pIdClassComercial, pTi))
                Dim dteAbertura As Date = GetDataHoraMySQL()
                classMySQL.ExecutarParametros("INSERT INTO `os` (`id`, `id_sub`, `id_sub_parent`, `id_consumidor`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `solicitante`, `historico`, `ti`, `carga`, `tipo_fase`, `id_motivo`, `descricao_motivo`, `prazo`, `unidade`, `id_posto_atendimento`, `ds_posto_atendimento`, `uc_nova_ligacao`, `status`, `data`, `id_usuario`, `data_hora_usuario`, `nome`) " &
                                              "VALUES (?, ?, ?, ?, ?, ?, (SELECT `descricao` FROM `classificacao_comercial` WHERE `id` = ? LIMIT 1), ?, ?, ?, ?, ?, ?, ?, ?, (SELECT `unidade` FROM `classificacao_comercial` WHERE `id` = ? LIMIT 1), ?, ?, ?, 'Incluída', ?, ?, ?, " &
                                              "(SELECT `nome` FROM `consumidor` WHERE `id` = ?))",
                                              pProtocolo, intSub, pIdSubParent, pIdConsumidor, pIdUc, pIdClassComercial, pIdClassComercial, pSolicitante, pHistorico, pTi, If(TypeOf pCarga Is String, Double.Parse(pCarga, CultureInfo.InvariantCulture), CDbl(pCarga)), pTipoFase, pIdMotivo, pDescricaoMotivo, intPrazo, pIdClassComercial, pIdPostoAtendimento, pDsPostoAtendimento, Val(pUcNovaLigacao), dteAbertura, usuario.id, dteAbertura, pIdConsumidor)
                Return intSub
            Catch ex As Exception
                GravaErro("Erro ao abrir a ordem de serviço " & pProtocolo & ": " & ex.Message, "")
                MessageBox.Show("Erro ao abrir a ordem de serviço: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            End Try
        End Function

        ''' <summary>Conclui a ordem de serviço com a situação e a sub-situação dadas.</summary>
        Public Shared Function ConcluirOS(ByVal pProtocolo As Double, ByVal pStatus As String, ByVal pStatusSub As String, ByVal pSubProtocolo As Integer) As Boolean
            Try
                classMySQL.ExecutarParametros("UPDATE `os` SET `status` = ?, `status_sub` = ?, `data_conclusao` = NOW() WHERE `id` = ? AND `id_sub` = ?", pStatus, pStatusSub, pProtocolo, pSubProtocolo)
                Return True
            Catch ex As Exception
                GravaErro("Erro ao concluir a ordem de serviço " & pProtocolo & "-" & pSubProtocolo & ": " & ex.Message, "")
                Return False
            End Try
        End Function

        ''' <summary>Grava uma linha no histórico da ordem de serviço (os_historico).</summary>
        Public Shared Function GravarHistoricoOs(ByVal pHistorico As String, ByVal pIdUc As Integer, ByVal pIdConsumidor As Integer, ByVal pIdReclamante As Integer, ByVal pProtocolo As Double, ByVal pSubProtocolo As Integer, Optional ByVal pUcNovaLigacao As String = "0") As Boolean
            Try
                classMySQL.ExecutarParametros("INSERT INTO `os_historico` (`historico`, `data`, `id_uc`, `id_consumidor`, `id_reclamante`, `id_atendimento`, `id_sub`, `uc_nova_ligacao`, `id_usuario`, `data_hora_usuario`) VALUES (?, NOW(), ?, ?, ?, ?, ?, ?, ?, NOW())",
                                              pHistorico, pIdUc, pIdConsumidor, pIdReclamante, pProtocolo, pSubProtocolo, Val(pUcNovaLigacao), usuario.id)
                Return True
            Catch ex As Exception
                GravaErro("Erro ao gravar o histórico da ordem de serviço " & pProtocolo & ": " & ex.Message, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Grava a foto da linha pId de pTabela na tabela pTabela_auditoria: "O" antes da alteração,
        ''' "U" depois. Vão as colunas que as duas tabelas têm, mais os dados da auditoria.
        ''' </summary>
        Public Shared Function SalvarAuditoria(ByVal pTabela As String, ByVal pId As String, ByVal pTipo As String, ByVal pProtocolo As Double, ByVal pSubProtocolo As Integer, ByVal pIdClassComercial As String, Optional ByVal pObservacao As String = "") As Boolean
            Try
                Dim rstLinha As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM " & pTabela & " WHERE `id` = ?", pId)
                Dim rstAuditoria As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM " & pTabela & "_auditoria LIMIT 0")
                If rstLinha.RecordCount = 0 Then Return False
                Dim strColunas As String = "`tipo_auditoria`, `protocolo`, `sub_protocolo`, `id_class_comercial`, `observacao_auditoria`, `id_usuario_auditoria`, `data_hora_auditoria`"
                Dim colValores As New List(Of Object) From {pTipo, pProtocolo, pSubProtocolo, pIdClassComercial, pObservacao, usuario.id}
                For intCampo As Integer = 0 To rstLinha.Fields.Count - 1
                    Dim strNome As String = rstLinha.Fields(intCampo).Name
                    For intAud As Integer = 0 To rstAuditoria.Fields.Count - 1
                        If String.Equals(rstAuditoria.Fields(intAud).Name, strNome, StringComparison.OrdinalIgnoreCase) AndAlso Not strColunas.ToLower.Contains("`" & strNome.ToLower & "`") Then
                            strColunas &= ", `" & strNome & "`"
                            colValores.Add(If(IsDBNull(rstLinha.Fields(intCampo).Value), Nothing, rstLinha.Fields(intCampo).Value))
                        End If
                    Next
                Next
                Dim strMarcas As String = "?, ?, ?, ?, ?, ?, NOW()" & String.Concat(Enumerable.Repeat(", ?", colValores.Count - 6))
                classMySQL.ExecutarParametros("INSERT INTO " & pTabela & "_auditoria (" & strColunas & ") VALUES (" & strMarcas & ")", colValores.ToArray)
                Return True
            Catch ex As Exception
                GravaErro("Erro ao gravar a auditoria de " & pTabela & " " & pId & ": " & ex.Message, "")
                Return False
            End Try
        End Function
#End Region

#Region "Log de erros"
        ''' <summary>Grava o erro e o SQL que o causou no log de erros (log_erro).</summary>
        Public Shared Sub GravaErro(ByVal pDescricao As String, ByVal pSQL As String)
            Try
                classMySQL.ExecutarParametros("INSERT INTO `" & strBD_MelreLia & "`.`log_erro` (`data_hora`, `id_usuario`, `sistema`, `descricao`, `comando_sql`) VALUES (NOW(), ?, ?, ?, ?)",
                                              usuario.id, strNomeSistema, pDescricao, pSQL)
            Catch ex As Exception
            End Try
        End Sub

        Public Shared Sub GravaErroGeral(ByVal pDescricao As String)
            GravaErro(pDescricao, "")
        End Sub
#End Region

#Region "Formatação"
        ''' <summary>
        ''' Põe o valor nas posições # da máscara, alinhado à direita; pZerosEsquerda completa com
        ''' zeros à esquerda (senão, espaços à direita).
        ''' </summary>
        Public Shared Function Formatar(ByVal pValor As String, ByVal pMascara As String, Optional ByVal pZerosEsquerda As Boolean = False) As String
            Dim intPosicoes As Integer = pMascara.Count(Function(c) c = "#"c)
            Dim strValor As String = IIf(pZerosEsquerda, pValor.PadLeft(intPosicoes, "0"c), pValor.PadRight(intPosicoes))
            If strValor.Length > intPosicoes Then Return strValor
            Dim strSaida As New System.Text.StringBuilder
            Dim intValor As Integer = 0
            For Each chrMascara As Char In pMascara
                If chrMascara = "#"c Then
                    strSaida.Append(strValor(intValor))
                    intValor += 1
                Else
                    strSaida.Append(chrMascara)
                End If
            Next
            Return strSaida.ToString
        End Function

        ''' <summary>Só os dígitos do texto.</summary>
        Public Shared Function GetNumericFromString(ByVal pTexto As String) As String
            Return New String(If(pTexto, "").Where(Function(c) Char.IsDigit(c)).ToArray)
        End Function

        ''' <summary>Telefone como (DD) NNNN-NNNN ou (DD) NNNNN-NNNN; sem DDD, usa pDDD.</summary>
        Public Shared Function FormatTelefone(ByVal pTelefone As String, ByVal pDDD As String) As String
            Dim strNumero As String = GetNumericFromString(pTelefone)
            If strNumero.Length = 8 Or strNumero.Length = 9 Then strNumero = pDDD & strNumero
            If strNumero.Length < 10 Or strNumero.Length > 11 Then Return pTelefone
            Return "(" & strNumero.Substring(0, 2) & ") " & strNumero.Substring(2, strNumero.Length - 6) & "-" & strNumero.Substring(strNumero.Length - 4)
        End Function

        ''' <summary>Zona, livro e conta (ZZZLLCCCCCC) como ZZZ.LL.CCCCCC.</summary>
        Public Shared Function FormatZonaLivroConta(ByVal pZlc As Object) As String
            Dim strZlc As String = If(pZlc Is Nothing, "", pZlc.ToString)
            If strZlc.Length <> 11 Then Return strZlc
            Return strZlc.Substring(0, 3) & "." & strZlc.Substring(3, 2) & "." & strZlc.Substring(5)
        End Function
#End Region

#Region "Controles"
        ''' <summary>
        ''' Aceita só dígitos (e Backspace) na tecla pressionada; pNegativo aceita também o sinal de
        ''' menos no início.
        ''' </summary>
        Public Shared Sub SomenteInteger(ByRef pTecla As Char, Optional ByVal pControle As Object = Nothing, Optional ByVal pNegativo As Boolean = False)
            If Char.IsDigit(pTecla) Or pTecla = ControlChars.Back Then Exit Sub
            If pNegativo And pTecla = "-"c AndAlso pControle IsNot Nothing AndAlso CStr(pControle.Text) = "" Then Exit Sub
            pTecla = Chr(0)
        End Sub

        ''' <summary>Como SomenteInteger, aceitando também uma vírgula decimal.</summary>
        Public Shared Sub SomenteDouble(ByRef pTecla As Char, Optional ByVal pControle As Object = Nothing, Optional ByVal pNegativo As Boolean = False)
            If pTecla = ","c AndAlso (pControle Is Nothing OrElse Not CStr(pControle.Text).Contains(",")) Then Exit Sub
            SomenteInteger(pTecla, pControle, pNegativo)
        End Sub

        ''' <summary>
        ''' Os nomes (AccessibleDescription) dos controles obrigatórios que estão vazios, numa
        ''' mensagem; vazio quando todos estão preenchidos.
        ''' </summary>
        Public Shared Function TestarCampos(ByVal ParamArray pControles() As Control) As String
            Dim strCampos As String = ""
            For Each ctlCampo As Control In pControles
                If ctlCampo.Text.Trim = "" Or (TypeOf ctlCampo Is MaskedTextBox AndAlso Not CType(ctlCampo, MaskedTextBox).MaskCompleted) Then
                    strCampos &= vbNewLine & "- " & IIf(String.IsNullOrEmpty(ctlCampo.AccessibleDescription), ctlCampo.Name, ctlCampo.AccessibleDescription)
                End If
            Next
            If strCampos = "" Then Return ""
            Return "Informe os campos obrigatórios:" & strCampos
        End Function

        ''' <summary>Esvazia as caixas de texto, listas e caixas de marcar do container.</summary>
        Public Shared Sub LimparForm(ByVal pContainer As Control)
            For Each ctlCampo As Control In pContainer.Controls
                If TypeOf ctlCampo Is TextBoxBase Then
                    ctlCampo.Text = ""
                ElseIf TypeOf ctlCampo Is ComboBox Then
                    CType(ctlCampo, ComboBox).SelectedIndex = -1
                ElseIf TypeOf ctlCampo Is CheckBox Then
                    CType(ctlCampo, CheckBox).Checked = False
                ElseIf TypeOf ctlCampo Is ListView Then
                    CType(ctlCampo, ListView).Items.Clear()
                End If
                If ctlCampo.HasChildren Then LimparForm(ctlCampo)
            Next
        End Sub

        ''' <summary>
        ''' Enche a combo com pCampoId e pCampoDescricao de pTabela (no banco pBanco, se dado), com o
        ''' filtro e a ordem dados; pSelecionarPrimeiro já deixa o primeiro item escolhido.
        ''' </summary>
        Public Shared Sub CarregaTabelaComboBox(ByVal pCombo As ComboBox, ByVal pTabela As String, ByVal pCampoId As String, ByVal pCampoDescricao As String, ByVal pFiltro As String, ByVal pOrdem As String, ByVal pDirecao As String, ByVal pBanco As String, ByVal pSelecionarPrimeiro As Boolean)
            Dim rstTabela As ADODB.Recordset = Nothing
            Dim strSQL As String = "SELECT `" & pCampoId & "`, `" & pCampoDescricao & "` FROM " & IIf(String.IsNullOrEmpty(pBanco), "", "`" & pBanco & "`.") & "`" & pTabela & "`"
            If pFiltro <> "" Then strSQL &= " WHERE " & pFiltro
            If pOrdem <> "" Then strSQL &= " ORDER BY `" & pOrdem & "` " & pDirecao
            If classMySQL.Consultar(strSQL, rstTabela) Then
                pCombo.DataSource = Nothing
                pCombo.DisplayMember = pCampoDescricao
                pCombo.ValueMember = pCampoId
                pCombo.DataSource = Convert_Record_Set_To_DataTable(rstTabela)
                pCombo.SelectedIndex = IIf(pSelecionarPrimeiro And pCombo.Items.Count > 0, 0, -1)
            End If
        End Sub

        ''' <summary>O valor da coluna pColuna (0 = id, 1 = descrição) do item escolhido da combo.</summary>
        Public Shared Function GetValorComboBoxDDS(ByVal pCombo As ComboBox, ByVal pColuna As Integer) As Object
            If pCombo.SelectedIndex < 0 Then Return IIf(pColuna = 0, 0, "")
            Return CType(pCombo.SelectedItem, DataRowView)(pColuna)
        End Function

        ''' <summary>O índice do item da combo cujo id é pId (-1 se não houver).</summary>
        Public Shared Function GetSelectedIndexComboBoxDDS(ByVal pCombo As ComboBox, ByVal pId As Object) As Integer
            For intItem As Integer = 0 To pCombo.Items.Count - 1
                If CType(pCombo.Items(intItem), DataRowView)(0).ToString = pId.ToString Then Return intItem
            Next
            Return -1
        End Function

        ''' <summary>Põe no botão a imagem gravada no campo pCampo da linha atual.</summary>
        Public Shared Sub Get_ToolStripButton_RecordSet(ByVal pRecordset As ADODB.Recordset, ByVal pBotao As ToolStripButton, ByVal pCampo As String)
            Dim objImagem As Object = pRecordset.Fields(pCampo).Value
            If objImagem Is Nothing OrElse IsDBNull(objImagem) Then Exit Sub
            pBotao.Image = Image.FromStream(New IO.MemoryStream(CType(objImagem, Byte())))
        End Sub

        Public Shared Sub CenterFormByOwner(ByVal pForm As Form, ByVal pOwner As Form)
            If pOwner Is Nothing Then
                pForm.StartPosition = FormStartPosition.CenterScreen
                Exit Sub
            End If
            pForm.StartPosition = FormStartPosition.Manual
            pForm.Location = New Point(pOwner.Left + (pOwner.Width - pForm.Width) \ 2, pOwner.Top + (pOwner.Height - pForm.Height) \ 2)
        End Sub

        ''' <summary>Pinta as linhas pares da lista de outra cor.</summary>
        Public Shared Sub ZebrarListView(ByVal pLista As ListView)
            For Each lviItem As ListViewItem In pLista.Items
                lviItem.BackColor = IIf(lviItem.Index Mod 2 = 0, SystemColors.Window, Color.Gainsboro)
            Next
        End Sub
#End Region

    End Class

End Namespace
