' Opens the shared search window, Apoio.UI.frmPesquisaSimples, over different tables of the
' application's databases. The module-level arrays come in sets of three: headers paired with a
' one-letter code (p6), select-list expressions (p7) and filter expressions (p8). Each Pesquisar
' sub creates a new window and fills its numbered properties with a title, the calling form and
' method name, the table or join text, an optional criterion, an ordering and one such set, then
' shows it owned by the caller. Show is modeless, so every sub returns before the user picks
' anything; the window is handed the calling form and method name rather than a value being
' returned.
Imports Modulos

Module modPesquisa
    ''' <summary>
    ''' Headers for the plain UC search; each row pairs a header text with a one-letter code, and
    ''' the rows line up by position with p7_uc_colunasLista, seven entries each.
    ''' </summary>
    Friend p6_uc_colunas As Object = New String(,) {{"Código", "D"}, {"ZLC", "E"}, {"Nome", "E"}, {"Sequência", "D"}, {"Rota", "D"}, {"Grupo", "D"}, {"Cpf/Cnpj", "D"}}
    Friend p7_uc_colunasLista As Object = New String() {"`id`", "zlc", "`nome`", "`sequencia`", "`rota`", "`grupo`", "`cpf_cnpj`"}
    ''' <summary>
    ''' Refers to the same array as p7_uc_colunasLista, not a copy, so changing an element through
    ''' either name changes both. Module fields initialize in declaration order, so the list field
    ''' must stay declared above this one or this field would get Nothing.
    ''' </summary>
    Friend p8_uc_colunasFiltro As Object = p7_uc_colunasLista
    ''' <summary>
    ''' Headers for PesquisarUCcomMedidor: the Cpf/Cnpj column of the plain UC set is dropped and
    ''' the meter number and phase are added, giving eight rows.
    ''' </summary>
    Private p6_uc_medidor_colunas As Object = New String(,) {{"Código", "D"}, {"ZLC", "E"}, {"Nome", "E"}, {"Sequência", "D"}, {"Rota", "D"}, {"Grupo", "D"}, {"N.º Medidor", "E"}, {"Fase", "C"}}
    ''' <summary>
    ''' The id is qualified with `uc` because the query text of PesquisarUCcomMedidor also brings in
    ''' logra_rua and medidor, and its join conditions show both of those tables have an id column,
    ''' so a bare `id` would be ambiguous.
    ''' </summary>
    Private p7_uc_medidor_colunasLista As Object = New String() {"`uc`.`id`", "zlc", "`nome`", "`sequencia`", "`rota`", "`grupo`", "medidor.numero", "medidor.descricao_tipo_fase"}
    ''' <summary>
    ''' Shares the array above, so the filter side also uses the qualified `uc`.`id`.
    ''' </summary>
    Private p8_uc_medidor_colunasFiltro As Object = p7_uc_medidor_colunasLista

    Public p6Colaborador(,) As String = {{"Código", "D"}, {"Nome", "E"}, {"CPF", "E"}, {"RG", "E"}, {"Setor", "E"}, {"Profissão", "E"}}
    Public p7Colaborador() As String = {"id", "nome", "cpf", "rg", "descricao_setor", "profissao"}
    Public p8Colaborador() As String = {"id", "nome", "cpf", "rg", "descricao_setor", "profissao"}

    Public p6Equipe(,) As String = {{"Código", "D"}, {"Descrição", "E"}}
    Public p7Equipe() As String = {"id", "descricao"}
    Public p8Equipe() As String = {"id", "descricao"}

    Public p6LaudoTensao(,) As String = {{"Código", "D"}, {"Protocolo", "D"}, {"Subprotocolo", "D"}, {"Data", "C"}, {"Cód UC", "D"}, {"Nome", "E"}, {"Cláss.Com.", "D"}, {"Descr. Cláss. Comercial", "E"}, {"Solicitante", "E"}}
    ''' <summary>
    ''' The list gives `id_uc` an explicit alias while the filter array below keeps the bare column,
    ''' since an AS alias belongs only in a select list; every other position is identical.
    ''' </summary>
    Public p7LaudoTensao() As String = {"id", "protocolo", "protocolo_sub", "data", "`id_uc` AS `id_uc`", "nome_uc", "id_class_comercial", "descricao_class_comercial", "nome_solicitante"}
    Public p8LaudoTensao() As String = {"id", "protocolo", "protocolo_sub", "data", "`id_uc`", "nome_uc", "id_class_comercial", "descricao_class_comercial", "nome_solicitante"}

    ''' <summary>
    ''' Column for column the same three arrays as the LaudoTensao set, held in separate fields.
    ''' </summary>
    Public p6Comunicacao(,) As String = {{"Código", "D"}, {"Protocolo", "D"}, {"Subprotocolo", "D"}, {"Data", "C"}, {"Cód UC", "D"}, {"Nome", "E"}, {"Cláss.Com.", "D"}, {"Descr. Cláss. Comercial", "E"}, {"Solicitante", "E"}}
    Public p7Comunicacao() As String = {"id", "protocolo", "protocolo_sub", "data", "`id_uc` AS `id_uc`", "nome_uc", "id_class_comercial", "descricao_class_comercial", "nome_solicitante"}
    Public p8Comunicacao() As String = {"id", "protocolo", "protocolo_sub", "data", "`id_uc`", "nome_uc", "id_class_comercial", "descricao_class_comercial", "nome_solicitante"}

    Public p6LaudoDanoEletrico(,) As String = {{"Código", "D"}, {"Protocolo", "D"}, {"Subprotocolo", "D"}, {"Data", "C"}, {"Cód UC", "D"}, {"Nome", "E"}, {"Cláss.Com.", "D"}, {"Descr. Cláss. Comercial", "E"}, {"Solicitante", "E"}}
    ''' <summary>
    ''' Same layout as the LaudoTensao set, except the subprotocol column here is named
    ''' sub_protocolo instead of protocolo_sub.
    ''' </summary>
    Public p7LaudoDanoEletrico() As String = {"id", "protocolo", "sub_protocolo", "data", "`id_uc` AS `id_uc`", "nome_uc", "id_class_comercial", "descricao_class_comercial", "nome_solicitante"}
    Public p8LaudoDanoEletrico() As String = {"id", "protocolo", "sub_protocolo", "data", "`id_uc`", "nome_uc", "id_class_comercial", "descricao_class_comercial", "nome_solicitante"}

    Public p6AnalisePerturbacao(,) As String = {{"Código", "D"}, {"Protocolo", "D"}, {"Subprotocolo", "D"}, {"Data", "C"}, {"Cód UC", "D"}, {"Nome", "E"}, {"Cláss.Com.", "D"}, {"Descr. Cláss. Comercial", "E"}, {"Solicitante", "E"}}
    Public p7AnalisePerturbacao() As String = {"id", "protocolo", "sub_protocolo", "data", "`id_uc` AS `id_uc`", "nome_uc", "id_class_comercial", "descricao_class_comercial", "nome_solicitante"}
    Public p8AnalisePerturbacao() As String = {"id", "protocolo", "sub_protocolo", "data", "`id_uc`", "nome_uc", "id_class_comercial", "descricao_class_comercial", "nome_solicitante"}

    ''' <summary>
    ''' Six headers for the ramal search, matched by the six list expressions; the filter array
    ''' below has only three entries, for the id, the stock description and the active flag.
    ''' </summary>
    Private p6_Ramal_colunas(,) As String = {{"Código", "D"}, {"Cód Almox", "D"}, {"Descrição", "E"}, {"Fase", "C"}, {"Tipo Ligação", "C"}, {"Ativo", "C"}}
    ''' <summary>
    ''' The phase text is the four phase fields joined with MySQL CONCAT, which yields NULL if any
    ''' of them is NULL. The active flag becomes text: 0 gives 'Não', 1 gives 'Sim', any other value
    ''' gives '-', and a NULL flag also gives '-' because a comparison with NULL is not true in
    ''' either IF. CONVERT USING utf8 sets the character set of that computed text.
    ''' </summary>
    Private p7_Ramal_colunasLista() As String = {"`id` AS `id`", "`id_almox` AS `id_almox`", "`descricao_almox`", "concat(fase_a,fase_b,fase_c,fase_n) as fase", "`tipo_ligacao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Repeats the whole active-flag expression instead of the alias `ativo`, since an alias from
    ''' the select list cannot be referenced inside a WHERE condition in MySQL.
    ''' </summary>
    Private p8_Ramal_colunasFiltro() As String = {"`id`", "`descricao_almox`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Public p6_encaminhamento_colunas As Object = New String(,) {{"Código", "D"}, {"Fornecedor", "E"}}
    Public p7_encaminhamento_colunasLista As Object = New String() {"`id_fornecedor`", "`descricao_fornecedor`"}
    ''' <summary>
    ''' Same array object as the list above, so list and filter cannot drift apart.
    ''' </summary>
    Public p8_encaminhamento_colunasFiltro As Object = p7_encaminhamento_colunasLista

    ''' <summary>
    ''' Typed Object like the UC set; the filter field below shares the list array.
    ''' </summary>
    Public p6Setor As Object = New String(,) {{"Código", "D"}, {"Descrição", "E"}}
    Public p7Setor As Object = New String() {"`id`", "`descricao`"}
    Public p8Setor As Object = p7Setor

    Public p6_cnae_colunas(,) As String = {{"Código", "D"}, {"CNAE", "E"}, {"Descrição", "E"}}
    ''' <summary>
    ''' Only the list aliases `id`; the filter entries are the bare columns in the same order.
    ''' </summary>
    Public p7_cnae_colunasLista() As String = {"`id` AS `id`", "`codigo`", "`descricao`"}
    Public p8_cnae_colunasFiltro() As String = {"`id`", "`codigo`", "`descricao`"}

    ''' <summary>
    ''' Eight headers with matching list and filter columns; the three dates are listed as raw
    ''' columns, unlike the Saida set, which formats its dates.
    ''' </summary>
    Public p6Afericao(,) As String = {{"Código", "D"}, {"Protocolo", "D"}, {"Subprotocolo", "D"}, {"Id Fornec.", "D"}, {"Fornecedor", "E"}, {"Data Envio", "C"}, {"Data Retorno", "C"}, {"Data Instalacao", "C"}}
    Public p7Afericao() As String = {"id", "protocolo", "sub_protocolo", "id_fornecedor", "descricao_fornecedor", "data_envio", "data_retorno", "data_instalacao"}
    Public p8Afericao() As String = {"id", "protocolo", "sub_protocolo", "id_fornecedor", "descricao_fornecedor", "data_envio", "data_retorno", "data_instalacao"}

    Public p6_Ramal_Agrupado(,) As String = {{"Código Ramal", "D"}, {"Código UC", "D"}, {"Nome", "E"}, {"Endereço", "E"}, {"Bairro", "E"}, {"Código Medidor", "E"}, {"Nº Medidor", "E"}}
    ''' <summary>
    ''' The meter number comes from a correlated subquery on the medidor table of the measurement
    ''' database, matched through `uc`.`id_medidor`; a UC with no matching meter shows NULL there.
    ''' The database name is read from classPrincipal.strBD_Medicao once, when the module's fields
    ''' are first initialized, so a later change to that value does not reach this text. The
    ''' subquery names `uc`, so the outer table must be called `uc`, as in PesquisarRamalAgrupado.
    ''' </summary>
    Public p7_Ramal_Agrupado_colunasLista() As String = {"`id_ramal` AS `id_ramal`", "`id` AS `id`", "`nome`", "`endereco`", "`bairro`", "`id_medidor` AS `id_medidor`", "(SELECT `numero` FROM `" + classPrincipal.strBD_Medicao + "`.`medidor` WHERE `medidor`.`id` = `uc`.`id_medidor`) AS `numero_medidor`"}
    ''' <summary>
    ''' Same subquery without its alias, for the filter side.
    ''' </summary>
    Public p8_Ramal_Agrupado_colunasFiltro() As String = {"`id_ramal`", "`id`", "`nome`", "`endereco`", "`bairro`", "`id_medidor`", "(SELECT `numero` FROM `" + classPrincipal.strBD_Medicao + "`.`medidor` WHERE `medidor`.`id` = `uc`.`id_medidor`)"}

    Public p6MatSimples(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Unidade", "E"}, {"Localização", "E"}}
    Public p7MatSimples() As String = {"id", "descricao", "unidade", "descricao_localizacao"}
    Public p8MatSimples() As String = {"id", "descricao", "unidade", "descricao_localizacao"}

    Public p6OrdemVida(,) As String = {{"Código", "D"}, {"Tipo", "E"}, {"Ordem", "E"}, {"Subordem", "E"}, {"Descrição", "E"}, {"Data ACOC", "E"}}
    ''' <summary>
    ''' The emission date is turned into day/month/year text for display, while the filter array
    ''' below uses the raw acoc_dt_emissao column in the same position.
    ''' </summary>
    Public p7OrdemVida() As String = {"id_ordem", "modelo_ordem", "cod_ordem", "sub_ordem", "descricao", "CONVERT(DATE_FORMAT(acoc_dt_emissao,'%d/%m/%Y') USING utf8) as acoc_dt_emissao"}
    Public p8OrdemVida() As String = {"id_ordem", "modelo_ordem", "cod_ordem", "sub_ordem", "descricao", "acoc_dt_emissao"}

    Public p6Saida(,) As String = {{"Código", "D"}, {"Protocolo", "D"}, {"S", "C"}, {"Data RM", "C"}, {"Data Saída", "C"}, {"Almox", "C"}, {"Ordem", "E"}, {"SubOrdem", "E"}, {"Natureza", "E"}, {"Beneficiado", "E"}, {"Descrição", "E"}, {"Endereço", "E"}, {"Requisitante", "E"}, {"Recebedor", "E"}}
    ''' <summary>
    ''' Both date columns are shown as day/month/year text; the filter array keeps the raw date
    ''' columns at the same two positions.
    ''' </summary>
    Public p7Saida() As String = {"id", "protocolo", "sub_protocolo", "CONVERT(DATE_FORMAT(data_requisicao,'%d/%m/%Y') USING utf8) as data_requisicao", "CONVERT(DATE_FORMAT(data_saida,'%d/%m/%Y') USING utf8) as data_saida", "almox", "ordem", "subordem", "natureza", "beneficiado", "descricao", "endereco", "requisitante", "recebedor"}
    Public p8Saida() As String = {"id", "protocolo", "sub_protocolo", "data_requisicao", "data_saida", "almox", "ordem", "subordem", "natureza", "beneficiado", "descricao", "endereco", "requisitante", "recebedor"}

    ''' <summary>
    ''' Eight headers over eight columns; the first header, Protocolo, lines up with the `id` column
    ''' of the list.
    ''' </summary>
    Public p6_os(,) As String = {{"Protocolo", "D"}, {"Subprotocolo", "D"}, {"Data", "C"}, {"Cód UC", "D"}, {"Nome", "E"}, {"Cláss.Com.", "D"}, {"Descr. Cláss. Comercial", "E"}, {"Solicitante", "E"}}
    Public p7_os() As String = {"id", "id_sub", "data", "`id_uc`", "nome", "id_class_comercial", "descr_class_comercial", "solicitante"}
    Public p8_os() As String = {"id", "id_sub", "data", "`id_uc`", "nome", "id_class_comercial", "descr_class_comercial", "solicitante"}

    Public p6_participcao(,) As String = {{"Número Protocolo", "D"}, {"Número Orcamento", "D"}, {"Número Projeto", "C"}, {"Nome", "D"}, {"Valor Orçado", "C"}, {"Valor Participação", "C"}}
    ''' <summary>
    ''' consumidor.nome is qualified because PesquisarParticipacao puts two tables in its FROM text;
    ''' the other columns are left unqualified.
    ''' </summary>
    Public p7_participcao() As String = {"num_protocolo", "num_orcamento", "num_projeto", "consumidor.nome", "valor_total_orcado", "valor_total_participacao"}
    Public p8_participcao() As String = {"num_protocolo", "num_orcamento", "num_projeto", "consumidor.nome", "valor_total_orcado", "valor_total_participacao"}

    ''' <summary>
    ''' The database name from classPrincipal.strBD_Almox is joined in without backticks, unlike
    ''' PesquisarOrdem, so it is used exactly as written.
    ''' </summary>
    Public Sub PesquisarSaidaAlmox(pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Saídas/Requisições"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = classPrincipal.strBD_Almox & ".`saida`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = p6Saida
        vPesquisa.p7ColunasLista = p7Saida
        vPesquisa.p8ColunasFiltro = p8Saida
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        ' Show with an owner is modeless: the window stays above the origin form and this sub
        ' returns at once.
        vPesquisa.Show(pFormOrigem)
    End Sub

    Public Sub PesquisarSetorAlmox(pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Setores"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = classPrincipal.strBD_Almox & ".`setor`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = p6Setor
        vPesquisa.p7ColunasLista = p7Setor
        vPesquisa.p8ColunasFiltro = p8Setor
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        vPesquisa.Show(pFormOrigem)
    End Sub

    ''' <summary>
    ''' The one search here with a fixed order, `id_ordem`, and the one that never assigns
    ''' p10GroupBy, so that property keeps whatever value the window starts with.
    ''' </summary>
    Public Sub PesquisarOrdem(pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Ordem"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = "`" & classPrincipal.strBD_Vida & "`.`cad_ordem`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = "`id_ordem`"
        vPesquisa.p6Colunas = p6OrdemVida
        vPesquisa.p7ColunasLista = p7OrdemVida
        vPesquisa.p8ColunasFiltro = p8OrdemVida
        vPesquisa.p9RetornarResultado = True
        vPesquisa.Show(pFormOrigem)
    End Sub

    Public Sub PesquisarMaterialAlmox(pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Materiais"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = classPrincipal.strBD_Almox & ".`material`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = p6MatSimples
        vPesquisa.p7ColunasLista = p7MatSimples
        vPesquisa.p8ColunasFiltro = p8MatSimples
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        vPesquisa.Show(pFormOrigem)
    End Sub

    Public Sub PesquisarColaborador(pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Colaboradores"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = "`" & classPrincipal.strBD_Veiculos & "`.`colaborador`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        ' Uses its own four-column arrays instead of the module's p6Colaborador set, leaving out
        ' CPF and RG; the three inline arrays must keep the same length and order.
        vPesquisa.p6Colunas = {{"Código", "D"}, {"Nome", "E"}, {"Setor", "E"}, {"Profissão", "E"}}
        vPesquisa.p7ColunasLista = {"`id` AS `id`", "nome", "descricao_setor", "profissao"}
        vPesquisa.p8ColunasFiltro = {"`id`", "nome", "descricao_setor", "profissao"}
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        vPesquisa.Show(pFormOrigem)
    End Sub

    Public Sub PesquisarAgendamento(pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Agendamentos"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        ' `os_agenda` has no database prefix, so MySQL reads it from the connection's current
        ' database.
        vPesquisa.p3Tabela = "`os_agenda`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = {{"Código", "D"}, {"Protocolo", "D"}, {"Sub", "D"}, {"Data/Hora", "C"}, {"Tempo Estimado (H)", "D"}}
        vPesquisa.p7ColunasLista = {"`id` AS `id`", "protocolo", "sub_protocolo", "data_hora", "tempo"}
        vPesquisa.p8ColunasFiltro = {"`id`", "protocolo", "sub_protocolo", "data_hora", "tempo"}
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        vPesquisa.Show(pFormOrigem)
    End Sub


    Public Sub PesquisarVeiculo(pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Veículos"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = classPrincipal.strBD_Veiculos & ".`veiculo`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = {{"Código", "D"}, {"Descrição", "E"}, {"Placa", "C"}, {"Marca", "E"}, {"Ano", "D"}, {"Modelo", "E"}, {"Data de Aquisição", "C"}, {"Indicativo", "E"}}
        vPesquisa.p7ColunasLista = {"`id` AS `id`", "`descricao`", "`placa`", "`descricao_marca`", "`ano`", "`modelo`", "`data_aquisicao`", "`indicativo`"}
        vPesquisa.p8ColunasFiltro = {"`id`", "`descricao`", "`placa`", "`descricao_marca`", "`ano`", "`modelo`", "`data_aquisicao`", "`indicativo`"}
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        vPesquisa.Show(pFormOrigem)
    End Sub

    ''' <summary>
    ''' Takes the measurement database name as a parameter instead of reading
    ''' classPrincipal.strBD_Medicao, and wraps it in backticks for the table name. pFormOrigem is
    ''' ByRef but never reassigned here.
    ''' </summary>
    Public Sub PesquisarRamal(ByRef pFormOrigem As Form, pMetodoOrigem As String, pStrBD_Medicao as String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Ramal"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = "`" & pStrBD_Medicao & "`.`ramal`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = p6_Ramal_colunas
        vPesquisa.p7ColunasLista = p7_Ramal_colunasLista
        vPesquisa.p8ColunasFiltro = p8_Ramal_colunasFiltro
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        vPesquisa.Show(pFormOrigem)
    End Sub

    ''' <summary>
    ''' `cnae` is unqualified, so it comes from the connection's current database.
    ''' </summary>
    Public Sub PesquisarCnae(pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar CNAE"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = "`cnae`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = p6_cnae_colunas
        vPesquisa.p7ColunasLista = p7_cnae_colunasLista
        vPesquisa.p8ColunasFiltro = p8_cnae_colunasFiltro
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        vPesquisa.Show(pFormOrigem)
    End Sub

    ''' <summary>
    ''' Searches the `uc` table itself, which the correlated meter subquery in the Ramal_Agrupado
    ''' arrays relies on through its `uc`.`id_medidor` reference.
    ''' </summary>
    Public Sub PesquisarRamalAgrupado(ByRef pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Ramal Agrupado"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = "`uc`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = p6_Ramal_Agrupado
        vPesquisa.p7ColunasLista = p7_Ramal_Agrupado_colunasLista
        vPesquisa.p8ColunasFiltro = p8_Ramal_Agrupado_colunasFiltro
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        vPesquisa.Show(pFormOrigem)
    End Sub

    Public Sub PesquisarUC(ByRef pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Unidade Consumidora"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = "`uc`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = p6_uc_colunas
        vPesquisa.p7ColunasLista = p7_uc_colunasLista
        vPesquisa.p8ColunasFiltro = p8_uc_colunasFiltro
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        vPesquisa.Show(pFormOrigem)
    End Sub

    ''' <summary>
    ''' The FROM text left-joins logra_rua, so a UC without a matching street still appears, then
    ''' lists medidor after a comma with no join condition. The criterion built below supplies that
    ''' condition, which keeps only UCs whose id_medidor matches a meter.
    ''' </summary>
    Public Sub PesquisarUCcomMedidor(ByRef pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "", Optional pOrdemListagem As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Unidade Consumidora"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        ' Unlike the Ramal_Agrupado arrays, strBD_Medicao is read here on every call.
        vPesquisa.p3Tabela = "`uc` LEFT JOIN `logra_rua` ON `uc`.`id_endereco` = `logra_rua`.`id`, `" + classPrincipal.strBD_Medicao + "`.`medidor` "
        ' The meter join is appended to the caller's criterion, or stands alone when none is
        ' given; e.g. "`rota` = 5" becomes "`rota` = 5 AND `uc`.`id_medidor` = `medidor`.`id`".
        ' pCriterioOpcional must not be Nothing, since .Length is read on it.
        If pCriterioOpcional.Length > 0 Then
            vPesquisa.p4CriterioOpcional = pCriterioOpcional + " AND `uc`.`id_medidor` = `medidor`.`id`"
        Else
            vPesquisa.p4CriterioOpcional = "`uc`.`id_medidor` = `medidor`.`id`"
        End If

        ' The caller's ordering is passed on unchanged and is empty by default.
        vPesquisa.p5OrdemListagem = pOrdemListagem
        vPesquisa.p6Colunas = p6_uc_medidor_colunas
        vPesquisa.p7ColunasLista = p7_uc_medidor_colunasLista
        vPesquisa.p8ColunasFiltro = p8_uc_medidor_colunasFiltro
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        vPesquisa.Show(pFormOrigem)
    End Sub

    Public Sub PesquisarOrdemServico(ByRef pFormOrigem As Form, pMetodoOrigem As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Ordens de Serviços"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        vPesquisa.p3Tabela = "`os`"
        vPesquisa.p4CriterioOpcional = pCriterioOpcional
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = p6_os
        vPesquisa.p7ColunasLista = p7_os
        vPesquisa.p8ColunasFiltro = p8_os
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        ' Only this sub and PesquisarParticipacao set p11QtdeColunasRetorno; every other search
        ' leaves it at the window's own value.
        vPesquisa.p11QtdeColunasRetorno = 2
        vPesquisa.Show(pFormOrigem)
    End Sub

    Public Sub PesquisarParticipacao(ByRef pFormOrigem As Form, pMetodoOrigem As String, pBaseVida As String, Optional pCriterioOpcional As String = "")
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Participação Financeira"
        vPesquisa.p1FormOrigem = pFormOrigem
        vPesquisa.p2MetodoOrigem = pMetodoOrigem
        ' Two comma-separated tables; the only link between them comes from the criterion built
        ' below.
        vPesquisa.p3Tabela = "`" + pBaseVida + "`.`participacao_financeira`, consumidor"
        ' The criterion here always includes this join, tying participacao_financeira.consumidor to
        ' consumidor.id. consumidor is unqualified, so it is read from the current database, while
        ' participacao_financeira comes from pBaseVida.
        If pCriterioOpcional.Length > 0 Then
            ' The caller's criterion is wrapped in parentheses so an OR inside it stays grouped
            ' under the join condition: "a OR b" becomes "(a OR b) AND …" rather than letting a
            ' match rows without the join.
            vPesquisa.p4CriterioOpcional = "(" + pCriterioOpcional + ") AND `participacao_financeira`.`consumidor` = `consumidor`.`id`"
        Else
            vPesquisa.p4CriterioOpcional = "`participacao_financeira`.`consumidor` = `consumidor`.`id`"
        End If
        vPesquisa.p5OrdemListagem = ""
        vPesquisa.p6Colunas = p6_participcao
        vPesquisa.p7ColunasLista = p7_participcao
        vPesquisa.p8ColunasFiltro = p8_participcao
        vPesquisa.p9RetornarResultado = True
        vPesquisa.p10GroupBy = ""
        ' Set to 0 here, while PesquisarOrdemServico uses 2.
        vPesquisa.p11QtdeColunasRetorno = 0
        vPesquisa.Show(pFormOrigem)
    End Sub

End Module
