Imports CrystalDecisions.CrystalReports.Engine
Imports Modulos

Namespace Relatorio.UI

    ''' <summary>
    ''' Impressões que as telas pedem: cada função lê as linhas do documento, carrega o rel\*.rpt dele
    ''' e o mostra em Apoio.UI.frmRelatorio ou o manda direto à impressora.
    ''' </summary>
    Public Module modImpressao

#Region "Apoio"
        ''' <summary>
        ''' Roda o SQL com os valores em parâmetros; Nothing e a mensagem de erro se falhar.
        ''' </summary>
        Private Function Consultar(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
            ' The ? marks are filled from pValores in order, so a value used at two marks is
            ' passed twice, as ConsultarOS does with the unit id. Callers treat Nothing as already
            ' reported and stop without showing a second message.
            Try
                Return classMySQL.ExecutarParametros(pSQL, pValores)
            Catch ex As Exception
                MsgBox("Erro ao consultar!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Carrega rel\pRelatorio.rpt com as linhas e o cabeçalho; Nothing, com o aviso, se não há
        ''' linhas ou o arquivo.
        ''' </summary>
        Private Function CarregarRelatorio(ByVal pRelatorio As String, ByVal pDados As ADODB.Recordset, ByVal pTitulo As String, ByVal pSubTitulo As String, Optional ByVal pComplemento As String = "") As ReportDocument
            ' A Nothing recordset means Consultar already showed its error, so no second message
            ' is shown here.
            If pDados Is Nothing Then Return Nothing
            ' Only a count of exactly zero gets the empty warning. For example, a protocol with no
            ' matching order yields zero rows and no window opens.
            If pDados.RecordCount = 0 Then
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
                Return Nothing
            End If
            Dim cryRpt As New ReportDocument
            Try
                ' The file is looked up in the rel folder beside the executable, so
                ' RelOrdemServico loads rel\RelOrdemServico.rpt under the application folder. Any
                ' load error is reported as a missing file.
                cryRpt.Load(My.Application.Info.DirectoryPath & "\rel\" & pRelatorio & ".rpt")
            Catch ex As Exception
                MsgBox("Não foi possível localizar o arquivo `" & pRelatorio & ".rpt`!", MsgBoxStyle.Critical)
                Return Nothing
            End Try
            cryRpt.SetDataSource(pDados)
            ' Every report loaded here must contain a subreport named cab_retrato.rpt. It receives
            ' the shared header built from the title, subtitle and complement, and callers use the
            ' complement for the protocol text.
            cryRpt.Subreports("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio(pTitulo, pSubTitulo, pComplemento))
            Return cryRpt
        End Function

        ''' <summary>
        ''' Imprime direto (em pImpressora; vazia, na padrão) ou mostra o relatório. Se a tela de origem
        ''' vai fechar, a janela não é dela, para ficar aberta.
        ''' </summary>
        Private Sub Exibir(ByVal cryRpt As ReportDocument, ByVal pFormOrigem As Form, ByVal pTitulo As String, ByVal pFecharFormOrigem As Boolean, Optional ByVal pImprimirDireto As Boolean = False, Optional ByVal pImpressora As String = "")
            ' A Nothing report means loading already failed and warned, so callers can pass
            ' CarregarRelatorio's result straight into this call.
            If cryRpt Is Nothing Then Exit Sub
            If pImprimirDireto Then
                Try
                    cryRpt.PrintOptions.PrinterName = pImpressora
                    ' Prints one copy, uncollated; a start and end page of 0 print every page.
                    cryRpt.PrintToPrinter(1, False, 0, 0)
                Catch ex As Exception
                    MsgBox("Erro ao imprimir!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                End Try
            Else
                Dim frmRel As New Apoio.UI.frmRelatorio
                frmRel.Text = pTitulo
                frmRel.cryRpt = cryRpt
                ' The origin becomes the owner only when it stays open and is still alive, because
                ' an owned window would close together with its owner.
                If pFecharFormOrigem OrElse pFormOrigem Is Nothing OrElse pFormOrigem.IsDisposed Then frmRel.Show() Else frmRel.Show(pFormOrigem)
            End If
            ' This runs after either branch, so the origin closes even when printing failed. It
            ' comes after Show, so the report window is already up.
            If pFecharFormOrigem AndAlso pFormOrigem IsNot Nothing Then pFormOrigem.Close()
        End Sub

        ''' <summary>
        ''' A ordem de serviço (sub-protocolo vazio: todas do protocolo) com o consumidor e a unidade
        ''' lida de pTabelaUC (uc ou uc_nova_ligacao; pIdUc 0: a da ordem, id_uc ou uc_nova_ligacao).
        ''' </summary>
        Private Function ConsultarOS(ByVal pProtocolo As String, ByVal pSubProtocolo As String, ByVal pIdUc As Object, ByVal pTabelaUC As String) As ADODB.Recordset
            ' Both unit marks get Val(pIdUc). For example, pIdUc 15 joins unit 15, while 0 or an
            ' empty string (Val gives 0) joins the unit stored on the order. The empty
            ' sub-protocol test lets one query serve a single order or every sub-order of the
            ' protocol, sorted by id_sub. Backticks are stripped so the table name stays inside
            ' its quoted identifier. Any table name other than uc_nova_ligacao reads the order's
            ' id_uc column.
            Return Consultar("SELECT `os`.`id` AS protocolo, `os`.`id_sub` AS sub_protocolo, `os`.`id_class_comercial`, `os`.`descr_class_comercial`, `os`.`solicitante`, `os`.`historico`, `os`.`descricao_motivo`, `os`.`data`, `os`.`status`, " &
                             "`c`.`nome` AS nome_consumidor, `c`.`cpf_cnpj`, `u`.`id` AS id_uc, `u`.`nome` AS nome_uc, `u`.`endereco`, `u`.`bairro`, `u`.`cidade` " &
                             "FROM `os` LEFT JOIN `consumidor` `c` ON `c`.`id` = `os`.`id_consumidor` " &
                             "LEFT JOIN `" & pTabelaUC.Replace("`", "") & "` `u` ON `u`.`id` = IF(? > 0, ?, `os`.`" & IIf(pTabelaUC = "uc_nova_ligacao", "uc_nova_ligacao", "id_uc") & "`) " &
                             "WHERE `os`.`id` = ? AND (? = '' OR `os`.`id_sub` = ?) ORDER BY `os`.`id_sub`",
                             Val(pIdUc), Val(pIdUc), pProtocolo, CStr(pSubProtocolo), CStr(pSubProtocolo))
        End Function
#End Region

#Region "Atendimento e ordens de serviço"
        ''' <summary>
        ''' The optional CPF, observation and user id default to empty; an empty user id becomes 0
        ''' through Val.
        ''' </summary>
        Public Sub AtendimentoProtocolo(ByVal pFormOrigem As Form, ByVal pProtocolo As String, ByVal pSubProtocolo As String,
                                        ByVal pCodigoClassComercial As String, ByVal pDescricaoClassComercial As String,
                                        ByVal pFecharFormOrigem As Boolean, ByVal pNome As String, Optional ByVal pCPF As String = "",
                                        Optional ByVal pObs As String = "", Optional ByVal pIdUsuario As String = "")
            ' Builds a single row from the parameters alone; no order table is read. The attendant
            ' is the user whose id is Val(pIdUsuario), or the logged-in user's name when no such
            ' user row exists. data_hora comes from the database server's clock.
            Dim rstDados As ADODB.Recordset = Consultar("SELECT ? AS protocolo, ? AS sub_protocolo, ? AS codigo_classificacao, ? AS classificacao, ? AS nome, ? AS cpf_cnpj, ? AS observacao, " &
                                                        "IFNULL((SELECT `nome` FROM `usuarios` WHERE `id` = ?), ?) AS atendente, NOW() AS data_hora",
                                                        pProtocolo, pSubProtocolo, pCodigoClassComercial, pDescricaoClassComercial, pNome, pCPF, pObs, Val(pIdUsuario), classPrincipal.usuario.nome)
            ' This receipt never prints directly; it always opens the viewer.
            Exibir(CarregarRelatorio("RelAtendimentoProtocolo", rstDados, "Protocolo de Atendimento", "Protocolo: " & pProtocolo), pFormOrigem, "Protocolo de Atendimento " & pProtocolo, pFecharFormOrigem)
        End Sub

        Public Sub ImprimeOS(ByVal pProtocolo As String, ByVal pIdUc As Object, ByVal pTitulo As String, ByVal pSubTitulo As String, ByVal pFormOrigem As Form, ByVal pFecharFormOrigem As Boolean,
                             ByVal pSubProtocolo As String, ByVal pTabelaUC As String, ByVal pImprimirDireto As Boolean, ByVal pImpressora As String)
            ' The complement joins protocol and sub-protocol, so 1234 and 2 give Protocolo:
            ' 1234-2. An empty sub-protocol lists all sub-orders under Protocolo: 1234-.
            Exibir(CarregarRelatorio("RelOrdemServico", ConsultarOS(pProtocolo, pSubProtocolo, pIdUc, pTabelaUC), pTitulo, pSubTitulo, "Protocolo: " & pProtocolo & "-" & pSubProtocolo), pFormOrigem, "Ordem de Serviço " & pProtocolo, pFecharFormOrigem, pImprimirDireto, pImpressora)
        End Sub

        Public Sub ImprimeOS_Aviso_Corte(ByVal pProtocolo As String, ByVal pIdUc As Object, ByVal pTitulo As String, ByVal pSubTitulo As String, ByVal pFormOrigem As Form, ByVal pFecharFormOrigem As Boolean,
                                         ByVal pSubProtocolo As String, ByVal pTabelaUC As String, ByVal pImprimirDireto As Boolean, ByVal pImpressora As String)
            Dim cryRpt As ReportDocument = CarregarRelatorio("RelOSAvisoCorte", ConsultarOS(pProtocolo, pSubProtocolo, pIdUc, pTabelaUC), pTitulo, pSubTitulo, "Protocolo: " & pProtocolo & "-" & pSubProtocolo)
            ' Stops here when loading failed or found no rows. Otherwise the invoice subreport
            ' below is filled using an exact id_sub match, so an empty sub-protocol does not widen
            ' it the way ConsultarOS does.
            If cryRpt Is Nothing Then Exit Sub
            ' As faturas em aberto que levaram ao corte.
            cryRpt.Subreports("faturas").SetDataSource(Consultar("SELECT `mesano`, `datavenc`, `valor` FROM `os_corte_nf` WHERE `id` = ? AND `id_sub` = ? ORDER BY `datavenc`", pProtocolo, pSubProtocolo))
            ' The invoices come ordered by due date and are bound before the report is shown or
            ' printed.
            Exibir(cryRpt, pFormOrigem, "Aviso de Corte " & pProtocolo, pFecharFormOrigem, pImprimirDireto, pImpressora)
        End Sub

        Public Sub ImprimeCroquiOS(ByVal pProtocolo As String, ByVal pSubProtocolo As String, ByVal pIdUc As Object, ByVal pFormOrigem As Form, ByVal pFecharFormOrigem As Boolean, ByVal pTabelaUC As String)
            ' Uses a fixed title and window caption; the unit is resolved from pTabelaUC as in
            ' ImprimeOS.
            Exibir(CarregarRelatorio("RelCroquiOS", ConsultarOS(pProtocolo, pSubProtocolo, pIdUc, pTabelaUC), "Croqui de Localização", "Protocolo: " & pProtocolo & "-" & pSubProtocolo), pFormOrigem, "Croqui", pFecharFormOrigem)
        End Sub

        Public Sub ImprimeCroquiOSSelritra(ByVal pProtocolo As String, ByVal pSubProtocolo As String, ByVal pFormOrigem As Form, ByVal pFecharFormOrigem As Boolean)
            ' Always reads table uc with unit id 0, so the unit is the one recorded in the order's
            ' id_uc.
            Exibir(CarregarRelatorio("RelCroquiOSSelritra", ConsultarOS(pProtocolo, pSubProtocolo, 0, "uc"), "Croqui de Localização", "Protocolo: " & pProtocolo & "-" & pSubProtocolo), pFormOrigem, "Croqui", pFecharFormOrigem)
        End Sub

        Public Sub ImprimeCargaInstalada(ByVal pProtocolo As String, ByVal pIdUc As Object, ByVal pTitulo As String, ByVal pSubTitulo As String, ByVal pFormOrigem As Form, ByVal pFecharFormOrigem As Boolean,
                                         ByVal pSubProtocolo As String, ByVal pTipoCadastro As String, ByVal pTabelaUC As String)
            ' Unlike the order forms, the header complement names the registration type, for
            ' example Cadastro: Reclamante.
            Dim cryRpt As ReportDocument = CarregarRelatorio("RelCargaInstalada", ConsultarOS(pProtocolo, pSubProtocolo, pIdUc, pTabelaUC), pTitulo, pSubTitulo, "Cadastro: " & pTipoCadastro)
            If cryRpt Is Nothing Then Exit Sub
            ' A unidade de uc tem o levantamento dela; a da ligação nova ainda não existe, e o levantamento é do
            ' consumidor da ordem ou do reclamante do protocolo (pTipoCadastro).
            Dim strFiltro As String = "`carga`.`id_uc` = ?"
            ' These defaults apply to a unit from uc: the survey is filtered by unit id, so pIdUc
            ' 15 binds 15.
            Dim objValor As Object = Val(pIdUc)
            ' The comparison is exact, so any table name other than uc, such as uc_nova_ligacao,
            ' switches to the protocol-based filter.
            If pTabelaUC <> "uc" Then
                objValor = pProtocolo
                ' Case is ignored only for the type. Reclamante or RECLAMANTE picks the claimant
                ' recorded in atendimento_comercial for the protocol, and any other text picks the
                ' consumer on the order. MAX keeps each subquery to one id when several rows
                ' exist.
                strFiltro = IIf(LCase(pTipoCadastro) = "reclamante", "`carga`.`id_reclamante` = (SELECT MAX(`id_reclamante`) FROM `atendimento_comercial` WHERE `protocolo` = ?)",
                                "`carga`.`id_consumidor` = (SELECT MAX(`id_consumidor`) FROM `os` WHERE `id` = ?)")
            End If
            ' Exactly one value is bound, either the unit id or the protocol, matching the single
            ' mark in whichever filter was chosen. Items are listed by description.
            cryRpt.Subreports("carga").SetDataSource(Consultar("SELECT `carga_det`.`descricao`, `carga_det`.`quantidade`, `carga_det`.`potencia_unitario`, `carga_det`.`potencia_total` FROM `carga` " &
                                                               "INNER JOIN `carga_det` ON `carga_det`.`id` = `carga`.`id` WHERE " & strFiltro & " ORDER BY `carga_det`.`descricao`", objValor))
            Exibir(cryRpt, pFormOrigem, pTitulo, pFecharFormOrigem)
        End Sub

        Public Sub ImprimeReprovacaoVistoriaNovaLigacao(ByVal pProtocolo As String, ByVal pIdUc As Object, ByVal pTitulo As String, ByVal pSubTitulo As String, ByVal pFormOrigem As Form, ByVal pFecharFormOrigem As Boolean,
                                                        ByVal pSubProtocolo As String, ByVal pTabelaUC As String)
            Dim cryRpt As ReportDocument = CarregarRelatorio("RelReprovacaoVistoria", ConsultarOS(pProtocolo, pSubProtocolo, pIdUc, pTabelaUC), pTitulo, pSubTitulo, "Protocolo: " & pProtocolo & "-" & pSubProtocolo)
            If cryRpt Is Nothing Then Exit Sub
            cryRpt.Subreports("motivos").SetDataSource(Consultar("SELECT `id_motivo`, `descricao_motivo` FROM `os_reprovacao_motivo` WHERE `protocolo` = ? AND `sub_protocolo` = ?", pProtocolo, pSubProtocolo))
            ' The window caption is the subtitle, not the title. The reasons are read for the
            ' exact protocol and sub-protocol pair.
            Exibir(cryRpt, pFormOrigem, pSubTitulo, pFecharFormOrigem)
        End Sub

        Public Sub ImprimirRegistroDeAcompanhamentoDeServicoDeTrocaDeMedidor(ByVal pFormOrigem As Form, ByVal pIdUc As Object, ByVal pProtocolo As String, ByVal pSubProtocolo As String)
            ' Always reads table uc and never closes the origin form.
            Exibir(CarregarRelatorio("RelAcompanhamentoTrocaMedidor", ConsultarOS(pProtocolo, pSubProtocolo, pIdUc, "uc"), "Registro de Acompanhamento de Serviço de Troca de Medidor", "Protocolo: " & pProtocolo & "-" & pSubProtocolo), pFormOrigem, "Troca de Medidor", False)
        End Sub

        Public Sub ImprimirReclamacao(ByVal pFormOrigem As Form, ByVal pProtocolo As String, ByVal pSubProtocolo As String, ByVal pFecharFormOrigem As Boolean)
            ' Unit id 0 makes the unit the one stored on the order.
            Exibir(CarregarRelatorio("RelReclamacao", ConsultarOS(pProtocolo, pSubProtocolo, 0, "uc"), "Reclamação", "Protocolo: " & pProtocolo & "-" & pSubProtocolo), pFormOrigem, "Reclamação " & pProtocolo, pFecharFormOrigem)
        End Sub

        Public Sub ImprimirTranseferenciaTitularidade(ByVal pProtocolo As String, ByVal pFormOrigem As Form)
            ' The empty sub-protocol lists every sub-order of the protocol, one row each, with the
            ' unit taken from each order.
            Exibir(CarregarRelatorio("RelTransferenciaTitularidade", ConsultarOS(pProtocolo, "", 0, "uc"), "Transferência de Titularidade", "Protocolo: " & pProtocolo), pFormOrigem, "Transferência de Titularidade", False)
        End Sub

        Public Sub ImprimirAutorizacaoTransferencia(ByVal pIdUc As Object, ByVal pProtocolo As String, ByVal pFormOrigem As Form)
            ' The empty sub-protocol returns every sub-order, and the caller's unit replaces the
            ' order's unit on every row.
            Exibir(CarregarRelatorio("RelAutorizacaoTransferencia", ConsultarOS(pProtocolo, "", pIdUc, "uc"), "Autorização de Transferência", "Protocolo: " & pProtocolo), pFormOrigem, "Autorização de Transferência", False)
        End Sub

        Public Sub ImprimirContratoNovaLigacao(ByVal pFormOrigem As Form, ByVal pFecharFormOrigem As Boolean, ByVal pIdUc As Object, ByVal pTabelaUC As String, ByVal pTabelaCadastro As String)
            ' Backticks are removed because the name is placed inside quoted identifiers twice.
            Dim strCadastro As String = pTabelaCadastro.Replace("`", "")
            ' The join column is derived from the registration table's name: consumidor gives
            ' u.id_consumidor matched to consumidor.id, and reclamante gives u.id_reclamante. The
            ' subtitle is empty, so the header shows only the title.
            Exibir(CarregarRelatorio("RelContratoNovaLigacao", Consultar("SELECT `u`.*, `c`.`nome` AS nome_titular FROM `" & pTabelaUC.Replace("`", "") & "` `u` " &
                                                                         "LEFT JOIN `" & strCadastro & "` `c` ON `c`.`id` = `u`.`id_" & strCadastro & "` WHERE `u`.`id` = ?", Val(pIdUc)),
                                     "Contrato de Nova Ligação", ""), pFormOrigem, "Contrato de Nova Ligação", pFecharFormOrigem)
        End Sub

        Public Sub ImprimeLaudoTensaoFornecimento(ByVal pFormOrigem As Form, ByVal pProtocolo As String, ByVal pSubProtocolo As String, ByVal pCodigoLaudo As String)
            ' The report is selected by Val(pCodigoLaudo); protocol and sub-protocol only feed the
            ' header text.
            Dim cryRpt As ReportDocument = CarregarRelatorio("RelLaudoTensaoFornecimento", Consultar("SELECT * FROM `laudo_tensao` WHERE `id` = ?", Val(pCodigoLaudo)),
                                                             "Laudo de Tensão de Fornecimento", "Protocolo: " & pProtocolo & "-" & pSubProtocolo)
            If cryRpt Is Nothing Then Exit Sub
            ' The measurements are all rows of laudo_tensao_det linked by id_laudo, and the query
            ' applies no ORDER BY.
            cryRpt.Subreports("medicoes").SetDataSource(Consultar("SELECT * FROM `laudo_tensao_det` WHERE `id_laudo` = ?", Val(pCodigoLaudo)))
            ' Never closes the origin form.
            Exibir(cryRpt, pFormOrigem, "Laudo de Tensão " & pCodigoLaudo, False)
        End Sub

        Public Sub ImprimirReclamacaoOuvidoria(ByVal pFormOrigem As Form, ByVal pIdOuvidoria As Object, ByVal pFecharFormOrigem As Boolean)
            ' The header shows the id as given through CStr, while the query uses its numeric Val
            ' value.
            Exibir(CarregarRelatorio("RelReclamacaoOuvidoria", Consultar("SELECT * FROM `ouvidoria` WHERE `id` = ?", Val(pIdOuvidoria)), "Reclamação de Ouvidoria", "Código: " & CStr(pIdOuvidoria)),
                   pFormOrigem, "Reclamação de Ouvidoria", pFecharFormOrigem)
        End Sub
#End Region

#Region "Parcelamento e suspensões"
        ''' <summary>
        ''' pIdParcela identifies the os_parcela row and is bound unchanged to all three queries.
        ''' </summary>
        Public Sub ImprimirConclusaoParcelamento(ByVal pFormOrigem As Form, ByVal pIdParcela As Double, ByVal pFecharFormOrigem As Boolean)
            ' Joins the installment plan to its order through protocol and sub-protocol. The user
            ' name comes from a correlated subquery, so a missing user leaves it null instead of
            ' dropping the row.
            Dim rstDados As ADODB.Recordset = Consultar("SELECT `protocolo`, `sub_protocolo`, `os`.`id_uc`, `zlc`, `os`.`nome`, `valor_total_divida`, `valor_parcelado`, `quantidade_parcelas`, `os`.`id_usuario`, `os`.`data_hora_usuario`, " &
                                                        "(SELECT `nome` FROM `usuarios` WHERE `usuarios`.`id` = `os`.`id_usuario`) AS nome_usuario, `os`.`data` AS data_solicitacao, `data_conclusao` " &
                                                        "FROM `os_parcela`, `os` WHERE `protocolo` = `os`.`id` AND `sub_protocolo` = `os`.`id_sub` AND `os_parcela`.`id` = ?", pIdParcela)
            ' The subtitle is read from the first row before CarregarRelatorio checks the count,
            ' so the guard avoids touching a missing or empty recordset. For example, protocol
            ' 1234 and sub 1 give Protocolo: 1234-1.
            Dim cryRpt As ReportDocument = CarregarRelatorio("relParcelamentoConclusao", rstDados, "30.12.09 - Parcelamento de Dívidas",
                                                             If(rstDados Is Nothing OrElse rstDados.EOF, "", "Protocolo: " & rstDados.Fields("protocolo").Value.ToString & "-" & rstDados.Fields("sub_protocolo").Value.ToString))
            If cryRpt Is Nothing Then Exit Sub
            ' Both subreports are filled using the same installment id, and subreport names are
            ' looked up exactly as written in the .rpt.
            cryRpt.Subreports("relParcelamentoConclusaoNF").SetDataSource(Consultar("SELECT * FROM `os_parcela_nf` WHERE `id_parcela` = ?", pIdParcela))
            ' The installment number is aliased to parcela for the subreport's field.
            cryRpt.Subreports("relParcalementoConclusaoParc").SetDataSource(Consultar("SELECT `numero_parcela` parcela, `valor` FROM `os_parcela_det` WHERE `id_parcela` = ?", pIdParcela))
            Exibir(cryRpt, pFormOrigem, "Conclusão de Parcelamento de Dívidas", pFecharFormOrigem)
        End Sub

        Public Sub ImprimirSuspensoesAbertas(ByVal pSQL As String, ByVal pFormOrigem As Form, ByVal pFecharFormOrigem As Boolean)
            Dim rstDados As ADODB.Recordset = Nothing
            ' The caller's SQL runs through classMySQL.Consultar, which fills rstDados by
            ' reference. A False result ends here with no report.
            If Not classMySQL.Consultar(pSQL, rstDados, True, True) Then Exit Sub
            Exibir(CarregarRelatorio("RelSuspensoesAbertas", rstDados, "Suspensões em Aberto", ""), pFormOrigem, "Suspensões em Aberto", pFecharFormOrigem)
        End Sub

        Public Sub ImprimirSuspensoesAutomaticas(ByVal pDados As ADODB.Recordset, ByVal pFormOrigem As Form, ByVal pFecharFormOrigem As Boolean)
            ' The recordset comes ready from the caller: Nothing ends silently, and an empty one
            ' gets the no-records warning.
            Exibir(CarregarRelatorio("RelSuspensoesAutomaticas", pDados, "Suspensões Automáticas", ""), pFormOrigem, "Suspensões Automáticas", pFecharFormOrigem)
        End Sub

        Public Sub ImprimirRelatorioUCsCortadas(ByVal pFormOrigem As Form, ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pZLC As String, ByVal pRota As String)
            ' Lists only units with situacao C that have a meter record, one row per matching
            ' record. Each optional filter is off when its text is empty. No start date drops the
            ' period test, and no route drops the route test. An empty ZLC matches every unit
            ' because LIKE CONCAT('', '%') is a bare wildcard, while ZLC 01 keeps units whose zlc
            ' starts with 01.
            Dim rstDados As ADODB.Recordset = Consultar("SELECT `uc`.`id`, `uc`.`zlc`, `uc`.`nome`, `uc`.`endereco`, `uc`.`bairro`, `uc`.`rota`, `rm`.`data` FROM `uc` " &
                                                        "INNER JOIN `rel_medidores` `rm` ON `rm`.`id_uc` = `uc`.`id` WHERE `uc`.`situacao` = 'C' " &
                                                        "AND (? = '' OR DATE(`rm`.`data`) BETWEEN ? AND ?) AND `uc`.`zlc` LIKE CONCAT(?, '%') AND (? = '' OR `uc`.`rota` = ?) ORDER BY `uc`.`rota`, `uc`.`zlc`",
                                                        pDataInicial, pDataInicial, pDataFinal, pZLC, pRota, pRota)
            ' The report is a compiled class, not a .rpt file, so the null and empty checks of
            ' CarregarRelatorio are repeated here.
            If rstDados Is Nothing Then Exit Sub
            If rstDados.RecordCount = 0 Then
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' O relatório vem compilado no programa (RelUCsCortadas).
            Dim cryRpt As New RelUCsCortadas
            cryRpt.SetDataSource(rstDados)
            ' The header subtitle follows the same rule as the date filter: with a start date it
            ' reads Período de start até end, and without one it is empty.
            cryRpt.Subreports("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("Relatório de UCs Cortadas", IIf(pDataInicial = "", "", "Período de " & pDataInicial & " até " & pDataFinal), ""))
            ' Always opens the viewer and leaves the origin open.
            Exibir(cryRpt, pFormOrigem, "UCs Cortadas", False)
        End Sub
#End Region

#Region "Sócios"
        Public Sub ImprimirFichaSocio(ByVal pFormOrigem As Form, ByVal pFecharFormOrigem As Boolean, ByVal pMatricula As String)
            ' Reads only consumers flagged associado = 1. An empty matrícula lists all of them
            ' ordered by matrícula, and any other value lists just that one.
            Exibir(CarregarRelatorio("RelFichaSocio", Consultar("SELECT * FROM `consumidor` WHERE `associado` = 1 AND (? = '' OR `matricula` = ?) ORDER BY `matricula`", pMatricula, pMatricula),
                                     "Ficha de Sócio", IIf(pMatricula = "", "", "Matrícula: " & pMatricula)), pFormOrigem, "Ficha de Sócio", pFecharFormOrigem)
        End Sub

        Public Sub ImprimirFichaMatricula(ByVal pFormOrigem As Form, ByVal pCodigo As Integer, ByVal pReclamante As Boolean, ByVal pVia As Integer, ByVal pFecharFormOrigem As Boolean, ByVal pProposta As Boolean)
            ' pReclamante picks which table the id is read from. The subtitle shows the copy
            ' number, so pVia 2 gives 2ª via.
            Dim cryRpt As ReportDocument = CarregarRelatorio("RelFichaMatricula", Consultar("SELECT * FROM `" & IIf(pReclamante, "reclamante", "consumidor") & "` WHERE `id` = ?", pCodigo), "Ficha de Matrícula", pVia & "ª via")
            If cryRpt Is Nothing Then Exit Sub
            ' These are set after loading and binding the data; the .rpt must declare pVia and
            ' pProposta.
            cryRpt.SetParameterValue("pVia", pVia)
            cryRpt.SetParameterValue("pProposta", pProposta)
            Exibir(cryRpt, pFormOrigem, "Ficha de Matrícula - " & pVia & "ª via", pFecharFormOrigem)
        End Sub

        Public Sub ImprimirSocioEndereco(ByVal pFormOrigem As Form, ByVal pSQL As String, ByVal pFecharFormOrigem As Boolean)
            Dim rstDados As ADODB.Recordset = Nothing
            ' Follows the same flow as ImprimirSuspensoesAbertas: the caller's query fills
            ' rstDados, or printing stops.
            If Not classMySQL.Consultar(pSQL, rstDados, True, True) Then Exit Sub
            Exibir(CarregarRelatorio("RelSocioEndereco", rstDados, "Relação de Sócios", ""), pFormOrigem, "Relação de Sócios", pFecharFormOrigem)
        End Sub

        ''' <summary>
        ''' Lista de presença dos sócios. Em dívida é quem tem nota da competência pAnoMesFat ou de antes
        ''' não paga até pEmDiaAte, como na pesquisa de sócios; só entra se pListarRestrito.
        ''' </summary>
        Public Sub ImprimirSocioVotacao(ByVal pFormOrigem As Form, ByVal pListarRestrito As Boolean, ByVal pOrdem As Integer, ByVal pEmDiaAte As Date, ByVal pFecharFormOrigem As Boolean, ByVal pAnoMesFat As String)
            ' The subquery counts invoices per zona.livro.conta key that are not cancelled (flgst
            ' C), are from competence pAnoMesFat or earlier, and are either unpaid (flgst not P)
            ' or paid on or after pEmDiaAte. Summing these per member gives sit, and the left join
            ' gives sit 0 to members with no such invoices. HAVING keeps everyone when the third
            ' value is 1 and only sit 0 otherwise. For example, a member with one invoice paid on
            ' the cutoff date itself has sit 1 and appears only if pListarRestrito.
            Dim rstDados As ADODB.Recordset = Consultar("SELECT `vw`.`matricula`, `vw`.`nome_consumidor`, `vw`.`cpf_cnpj_consumidor`, SUM(IFNULL(`SIT`.`quant`, 0)) AS sit FROM `vwpesquisa_consumidores` `vw` " &
                                                        "LEFT JOIN (SELECT CONCAT(`nf`.`zona`, '.', `nf`.`livro`, '.', `nf`.`conta`) AS ZLC, COUNT(*) AS quant FROM `" & classPrincipal.strBD_FatWin.Replace("`", "") & "`.`nf` " &
                                                        "WHERE `nf`.`flgst` <> 'C' AND `nf`.`anomes_fat` <= ? AND (`nf`.`flgst` NOT IN ('P') OR `nf`.`datapag` >= ?) GROUP BY `zona`, `livro`, `conta`) `SIT` ON `SIT`.`ZLC` = `vw`.`zlc` " &
                                                        "WHERE `vw`.`matricula` > 0 GROUP BY `vw`.`matricula`, `vw`.`nome_consumidor`, `vw`.`cpf_cnpj_consumidor` HAVING ? = '1' OR sit = 0 " &
                                                        "ORDER BY " & IIf(pOrdem = 1, "`nome_consumidor`", "`matricula`"),
                                                        pAnoMesFat, Format(pEmDiaAte, "yyyy-MM-dd"), IIf(pListarRestrito, "1", "0"))
            ' The invoice table sits in the database named by classPrincipal.strBD_FatWin, with
            ' backticks stripped. pOrdem 1 sorts by name and any other value by matrícula. The
            ' header shows the cutoff as dd/MM/yyyy, while the query binds it as yyyy-MM-dd.
            Exibir(CarregarRelatorio("RelSocioVotacao", rstDados, "Lista de Presença", "Em dia até " & Format(pEmDiaAte, "dd/MM/yyyy")), pFormOrigem, "Lista de Presença", pFecharFormOrigem)
        End Sub
#End Region

    End Module

End Namespace
