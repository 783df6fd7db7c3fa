' Computes and exports a monthly complaint report for the month picked in dtpMesAno. Every query
' filters on that month as a yyyyMM number. Processing runs in a fixed order: z_Processa clears
' the month and writes one anexoi_os row per service order, then its z_Totaliza call groups those
' rows into anexoi_total. z_Processa_Manifestacoes then writes two rows into
' anexoi_manifestacoes_total, and z_Carrega shows anexoi_total in dwgResultado through the shared
' dtsDados/dtbTabela pair. The CSV, XML and printed outputs read those stored tables rather than
' recomputing. Once z_Gera_Xml sets xml_gerado on a month, processing of that month is refused and
' only loading is allowed.
Imports ADODB
Imports Cep_Nss
Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports System.Data
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports GemBox.Spreadsheet
Imports CrystalDecisions
Imports Medicao.UI
Imports Cadastro.UI
Imports Relatorio.UI


Public Class frmRelatorioAnexo1Reclamacao

#Region "Variaveis"

    ''' <summary>
    ''' Workbook shared by CriaCabecalhoCsvIASC, which replaces it and writes the header in row 0,
    ''' and by the IASC summary handler, which fills rows from 1 onward and saves it.
    ''' </summary>
    Private exc_arq As New ExcelFile
    ''' <summary>
    ''' Folder chosen in CriaCabecalhoCsvIASC, or "" when that dialog is cancelled; the IASC summary
    ''' handler stops when it finds it empty.
    ''' </summary>
    Dim pCaminhoCsv As String = ""
    ''' <summary>
    ''' File name built by CriaCabecalhoCsvIASC from the IASC checkboxes and pickers, and later used
    ''' by the handler when saving.
    ''' </summary>
    Dim pNomeArquivo As String = ""
    Dim quantidadeUc As Long = 0

    ''' <summary>
    ''' One DataTable reused for every load; z_PreparaDataGridView detaches it, rebuilds its columns
    ''' and binds it to the grid again, and z_Carrega fills it through dtwRegistros.
    ''' </summary>
    Dim dtbTabela As New DataTable
    Dim dtwRegistros As DataRow
    Dim dtsDados As New DataSet

#End Region

#Region "ROTINAS DE EVENTOS"

    ''' <summary>
    ''' Defaults the picker to the first day of the current month, as given by GetDataHoraMySQL
    ''' rather than the local clock; e.g. a reading of 17/05 14:20 gives 01/05 of that year.
    ''' </summary>
    Private Sub frmRelatorioReclamacao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtaDataHoraAtual As Date
        dtaDataHoraAtual = GetDataHoraMySQL()
        dtpMesAno.Value = DateSerial(dtaDataHoraAtual.Year, dtaDataHoraAtual.Month, 1)

        ' When the form is opened with an owner, it takes the owner's icon.
        If Not Me.Owner Is Nothing Then Me.Icon = Me.Owner.Icon
    End Sub

    ''' <summary>
    ''' Ctrl+P triggers printing and Esc closes the form by clicking the toolbar buttons, so the
    ''' same code path runs as for a mouse click. Keys pressed inside child controls reach this
    ''' handler only when the form's KeyPreview is on.
    ''' </summary>
    Private Sub frmRelatorioReclamacao_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.P
                    ' Stops the key from also reaching the focused control after the shortcut has
                    ' run.
                    e.SuppressKeyPress = True
                    Call tsbImprimir.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    Call tsbFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbFechar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Either reloads a locked month or fully recomputes the month before showing it.
    ''' </summary>
    Private Sub tsbProcessar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbProcessar.Click
        Dim objAguarde As Apoio.UI.frmAguarde

        ' A month counts as locked as soon as any of its anexoi_os rows has xml_gerado = 1, the
        ' flag z_Gera_Xml sets. Reprocessing would delete and rebuild the figures already
        ' exported, so only z_Carrega runs.
        If VerificaRegistroTabela("`id`", strBD_MelreLia & ".`anexoi_os`", "`xml_gerado` = 1 AND `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM")) Then
            MessageBox.Show("A referência " & Format(dtpMesAno.Value, "MM/yyyy") & " já foi gerado o XML, não será mais possível processar!" & vbNewLine & "Irei carregar os dados para você.", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            z_Carrega()
        Else

            ' The wait window is shown modeless while the steps run on the UI thread. z_Processa
            ' must come before z_Carrega because it rebuilds anexoi_total, which z_Carrega reads.
            ' z_Processa_Manifestacoes fills a separate table. Each step catches its own errors,
            ' so later steps still run after a failure.
            objAguarde = New Apoio.UI.frmAguarde
            With objAguarde
                .Show(Me)
                z_Processa()
                z_Processa_Manifestacoes()
                z_Carrega()
                .Close()
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reads the stored totals for the selected month without recomputing anything, so it also
    ''' works for locked months.
    ''' </summary>
    Private Sub tsbPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbPesquisar.Click
        Dim objAguarde As Apoio.UI.frmAguarde
        objAguarde = New Apoio.UI.frmAguarde
        With objAguarde
            .Show(Me)
            z_Carrega()
            .Close()
            .Dispose()
        End With
    End Sub

    Private Sub tsbExportarCsv_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbExportarCsv.Click
        z_Gera_Csv()
    End Sub

    ''' <summary>
    ''' Exports the XML file for the selected month; enviado is 1 when the month is already locked
    ''' and 0 otherwise.
    ''' </summary>
    Private Sub tsbExportarXml_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbExportarXml.Click
        Dim enviado As Integer

        ' This test is filtered by ano_mes. The confirmation therefore appears while the selected
        ' month has not been exported; after that, z_Gera_Xml runs straight away.
        enviado = IIf(VerificaRegistroTabela("xml_gerado", strBD_MelreLia & ".`anexoi_os`", "`xml_gerado`= 1 AND `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM")), 1, 0)

        If enviado = 0 Then
            ' The default button is No (Button2), so pressing Enter does not export by accident;
            ' generating the file locks the month against reprocessing.
            If MessageBox.Show("Você está preste a gerar o arquivo XML." & vbNewLine & vbNewLine & _
                               "Uma vez feito isso, não será mais possível processar." & vbNewLine & vbNewLine & _
                               "Será permitido apenas pesquisar para consulta." & vbNewLine & vbNewLine & _
                               "Deseja realmente gerar o arquivo agora?", _
                               strTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                z_Gera_Xml()
            End If
        Else
            z_Gera_Xml()
        End If
    End Sub

    Private Sub tsbImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbImprimir.Click
        z_Imprimir()
    End Sub

    ''' <summary>
    ''' Opens the per-order detail form for the clicked classification. The grid's
    ''' id_classificacao_comercial column comes from anexoi_total, where z_Totaliza stored the
    ''' derived id_classificacao_aneel, so the detail form receives the grouped code (e.g. 20.08),
    ''' not a sub-code.
    ''' </summary>
    Private Sub dwgResultado_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dwgResultado.CellDoubleClick
        Dim ano_mes As Long
        Dim class_comercial As String
        Dim objFornecimento As frmRelatorioAnexo1OS

        ' Acts only when exactly one row is selected. The month is passed as a Long yyyyMM, e.g.
        ' March 2024 becomes 202403.
        If dwgResultado.SelectedRows.Count = 1 Then
            ano_mes = CLng(Format(dtpMesAno.Value, "yyyyMM"))
            class_comercial = dwgResultado.Item("id_classificacao_comercial", dwgResultado.CurrentRow.Index).Value
            objFornecimento = New frmRelatorioAnexo1OS(ano_mes, class_comercial)
            objFornecimento.ShowDialog(Me)
        End If

    End Sub

#End Region

#Region "ROTINAS DE PROCESSAMENTO"
    ''' <summary>
    ''' Creates the report tables and their id triggers, then seeds anexoi_xml; running it against a
    ''' schema that already has these tables makes the CREATE statements fail.
    ''' </summary>
    Private Sub z_Cria_Tabela_Anexo1_os()
        Dim strSQL As String = ""

        ' The primary key is (id, ano_mes), with id still AUTO_INCREMENT, so the insert trigger
        ' below can number rows per month while the pair stays unique.
        strSQL = "CREATE TABLE " & strBD_MelreLia & ".`anexoi_os` ( " & _
                 " `id` int(11) NOT NULL AUTO_INCREMENT," & _
                 " `ano_mes` int(11) NOT NULL DEFAULT '0'," & _
                 " `id_classificacao_comercial` varchar(10) NOT NULL DEFAULT ''," & _
                 " `ds_classificacao_comercial` varchar(255) NOT NULL DEFAULT ''," & _
                 " `id_classificacao_aneel` varchar(10) NOT NULL DEFAULT ''," & _
                 " `ds_classificacao_aneel` varchar(255) NOT NULL DEFAULT ''," & _
                 " `sequencia_os` bigint(1) NOT NULL DEFAULT '0'," & _
                 " `protocolo` bigint(1) NOT NULL DEFAULT '0'," & _
                 " `protocolo_sub` int(11) NOT NULL DEFAULT '0'," & _
                 " `data_inicial` datetime NOT NULL DEFAULT '1900-01-01 00:00:00'," & _
                 " `data_termino` datetime NOT NULL DEFAULT '1900-01-01 00:00:00'," & _
                 " `nome` varchar(255) NOT NULL DEFAULT ''," & _
                 " `ti` char(1) NOT NULL DEFAULT ''," & _
                 " `id_uc` int(11) NOT NULL DEFAULT '0'," & _
                 " `id_consumidor` int(11) NOT NULL DEFAULT '0'," & _
                 " `zona` char(3) NOT NULL DEFAULT ''," & _
                 " `livro` char(2) NOT NULL DEFAULT ''," & _
                 " `conta` char(6) NOT NULL DEFAULT ''," & _
                 " `grupo` char(1) NOT NULL DEFAULT ''," & _
                 " `recebida` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `procedente` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `improcedente` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `prazo_procedente` double(14,2) NOT NULL DEFAULT '0.00'," & _
                 " `quantidade_uc` int(11) NOT NULL DEFAULT '1'," & _
                 " `calc_der_fer` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `xml_gerado` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " PRIMARY KEY (`id`, `ano_mes`)," & _
                 " KEY `idx_id_classificacao_comercial` (`id_classificacao_comercial`)," & _
                 " KEY `idx_id_classificacao_aneel` (`id_classificacao_aneel`)," & _
                 " KEY `idx_sequencia_os` (`sequencia_os`)," & _
                 " KEY `idx_protocolo` (`protocolo`)," & _
                 " KEY `idx_protocolo_sub` (`protocolo_sub`)," & _
                 " KEY `idx_data_inicial` (`data_inicial`)," & _
                 " KEY `idx_data_termino` (`data_termino`)," & _
                 " KEY `idx_calc_der_fer` (`calc_der_fer`)," & _
                 " KEY `idx_xml_gerado` (`xml_gerado`)" & _
                 ") ENGINE=InnoDB DEFAULT CHARSET=latin1 ROW_FORMAT=COMPACT"
        Call Executar(strSQL)

        ' Before each insert, the trigger computes the next id inside the same ano_mes (MAX(id)+1,
        ' or 1 for an empty month). It uses that id only when the table's AUTO_INCREMENT counter
        ' is larger. Example: counter 50 and the month already holds ids 1 to 3, so the new row
        ' gets id 4. When the counter is 4 or less, the counter value is kept.
        strSQL = "CREATE DEFINER=`nss_user`@`%` TRIGGER " & strBD_MelreLia & ".`tbi_anexoi_os` BEFORE INSERT ON `anexoi_os`" & vbNewLine & _
                 "  FOR EACH ROW BEGIN   " & vbNewLine & _
                 "           DECLARE binId1 BIGINT;" & vbNewLine & _
                 "           DECLARE binId2 BIGINT;" & vbNewLine & _
                 "           SELECT AUTO_INCREMENT INTO binId1 FROM `information_schema`.`TABLES` WHERE `table_schema` = DATABASE() AND `table_name` = 'anexoi_os';" & vbNewLine & _
                 "           SELECT IFNULL(MAX(`id`),0) + 1 INTO binId2 FROM `anexoi_os` WHERE `ano_mes` = NEW.ano_mes;" & vbNewLine & _
                 "           IF (binId1 > binId2) THEN" & vbNewLine & _
                 "              SET NEW.id = binId2;" & vbNewLine & _
                 "           END IF;" & vbNewLine & _
                 "       END;"
        Call Executar(strSQL)

        ' One row per derived classification per month, written by z_Totaliza and read by
        ' z_Carrega, z_Imprimir, z_Gera_Xml and the IASC export.
        strSQL = "CREATE TABLE " & strBD_MelreLia & ".`anexoi_total` ( " & _
                 " `id` int(11) NOT NULL AUTO_INCREMENT," & _
                 " `ano_mes` int(11) NOT NULL DEFAULT '0'," & _
                 " `id_classificacao_comercial` varchar(10) NOT NULL DEFAULT ''," & _
                 " `ds_classificacao_comercial` varchar(255) NOT NULL DEFAULT ''," & _
                 " `recebida` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `procedente` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `improcedente` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `prazo_medio` double(14,2) NOT NULL DEFAULT '0.00'," & _
                 " `valor_der` double(14,2) NOT NULL DEFAULT '0.00'," & _
                 " `valor_fer` double(14,2) NOT NULL DEFAULT '0.00'," & _
                 " `quantidade_uc` int(11) NOT NULL DEFAULT '1'," & _
                 " PRIMARY KEY (`id`, `ano_mes`)," & _
                 " KEY `idx_id_classificacao_comercial` (`id_classificacao_comercial`)" & _
                 ") ENGINE=InnoDB DEFAULT CHARSET=latin1 ROW_FORMAT=COMPACT"
        Call Executar(strSQL)

        ' Same per-month id numbering as the anexoi_os trigger, applied to anexoi_total.
        strSQL = "CREATE DEFINER=`nss_user`@`%` TRIGGER " & strBD_MelreLia & ".`tbi_anexoi_total` BEFORE INSERT ON `anexoi_total`" & vbNewLine & _
                 "  FOR EACH ROW BEGIN   " & vbNewLine & _
                 "           DECLARE binId1 BIGINT;" & vbNewLine & _
                 "           DECLARE binId2 BIGINT;" & vbNewLine & _
                 "           SELECT AUTO_INCREMENT INTO binId1 FROM `information_schema`.`TABLES` WHERE `table_schema` = DATABASE() AND `table_name` = 'anexoi_total';" & vbNewLine & _
                 "           SELECT IFNULL(MAX(`id`),0) + 1 INTO binId2 FROM `anexoi_total` WHERE `ano_mes` = NEW.ano_mes;" & vbNewLine & _
                 "           IF (binId1 > binId2) THEN" & vbNewLine & _
                 "              SET NEW.id = binId2;" & vbNewLine & _
                 "           END IF;" & vbNewLine & _
                 "       END;"
        Call Executar(strSQL)

        ' Holds the two monthly rows, codes '10' and '40', that z_Processa_Manifestacoes writes
        ' and z_Gera_Xml and the IASC export read.
        strSQL = "CREATE TABLE " & strBD_MelreLia & ".`anexoi_manifestacoes_total` ( " & _
                 " `id` int(11) NOT NULL AUTO_INCREMENT," & _
                 " `ano_mes` int(11) NOT NULL DEFAULT '0'," & _
                 " `id_classificacao_comercial` varchar(10) NOT NULL DEFAULT ''," & _
                 " `ds_classificacao_comercial` varchar(255) NOT NULL DEFAULT ''," & _
                 " `recebida` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `encerrada` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `prazo_medio` double(14,2) NOT NULL DEFAULT '0.00'," & _
                 " PRIMARY KEY (`id`, `ano_mes`)," & _
                 " KEY `idx_id_classificacao_comercial` (`id_classificacao_comercial`)" & _
                 ") ENGINE=InnoDB DEFAULT CHARSET=latin1 ROW_FORMAT=COMPACT"
        Call Executar(strSQL)

        ' Same per-month id numbering trigger, for anexoi_manifestacoes_total.
        strSQL = "CREATE DEFINER=`nss_user`@`%` TRIGGER " & strBD_MelreLia & ".`tbi_anexoi_manifestacoes_total` BEFORE INSERT ON `anexoi_manifestacoes_total`" & vbNewLine & _
                 "  FOR EACH ROW BEGIN   " & vbNewLine & _
                 "           DECLARE binId1 BIGINT;" & vbNewLine & _
                 "           DECLARE binId2 BIGINT;" & vbNewLine & _
                 "           SELECT AUTO_INCREMENT INTO binId1 FROM `information_schema`.`TABLES` WHERE `table_schema` = DATABASE() AND `table_name` = 'anexoi_manifestacoes_total';" & vbNewLine & _
                 "           SELECT IFNULL(MAX(`id`),0) + 1 INTO binId2 FROM `anexoi_manifestacoes_total` WHERE `ano_mes` = NEW.ano_mes;" & vbNewLine & _
                 "           IF (binId1 > binId2) THEN" & vbNewLine & _
                 "              SET NEW.id = binId2;" & vbNewLine & _
                 "           END IF;" & vbNewLine & _
                 "       END;"
        Call Executar(strSQL)

        ' The primary key is ano_mes alone, so this table can hold at most one row per month
        ' whatever the classification.
        strSQL = "CREATE TABLE " & strBD_MelreLia & ".`anexoi_manifestacoes` ( " & _
                 " `ano_mes` int(11) NOT NULL DEFAULT '0'," & _
                 " `id_classificacao_comercial` varchar(10) NOT NULL DEFAULT ''," & _
                 " `ds_classificacao_comercial`  varchar(255) NOT NULL DEFAULT ''," & _
                 " `registrada` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `encerrada` tinyint(1) NOT NULL DEFAULT '0'," & _
                 " `prazo_medio` double(14,2) NOT NULL DEFAULT '0.00'," & _
                 " PRIMARY KEY (`ano_mes`)," & _
                 " KEY `idx_id_classificacao_comercial` (`id_classificacao_comercial`)" & _
                 ") ENGINE=InnoDB DEFAULT CHARSET=latin1 ROW_FORMAT=COMPACT"
        Call Executar(strSQL)

        ' Maps each XML element name (id_sigla) to a classification code. z_Gera_Xml emits one
        ' element per row of this table, in the order the query returns them.
        strSQL = "CREATE TABLE " & strBD_MelreLia & ".`anexoi_xml` ( " & _
                 " `id` int(11) NOT NULL AUTO_INCREMENT," & _
                 " `id_sigla` varchar(50) NOT NULL DEFAULT ''," & _
                 " `id_classificacao_comercial` varchar(10) NOT NULL DEFAULT ''," & _
                 " PRIMARY KEY (`id`)," & _
                 " KEY `idx_id_sigla` (`id_sigla`)," & _
                 " KEY `idx_id_classificacao_comercial` (`id_classificacao_comercial`)" & _
                 ") ENGINE=InnoDB DEFAULT CHARSET=latin1 ROW_FORMAT=COMPACT"
        Call Executar(strSQL)

        ' The 18 seeded codes, 20.01 to 20.17 and 200.01, match the shapes z_Processa derives by
        ' cutting commercial codes to 5 or 6 characters. They are the keys z_Gera_Xml looks up in
        ' anexoi_total.
        strSQL = "INSERT INTO " & strBD_MelreLia & ".`anexoi_xml` (`id`, `id_sigla`, `id_classificacao_comercial`) VALUES " & _
                 " ( 1,'Tarifas'                    , '20.01')," & _
                 " ( 2,'Faturas'                    , '20.02')," & _
                 " ( 3,'Suspensao_indevida'         , '20.03')," & _
                 " ( 4,'Atendimento'                , '20.04')," & _
                 " ( 5,'Prazos'                     , '20.05')," & _
                 " ( 6,'Tensao_de_fornecimento'     , '20.06')," & _
                 " ( 7,'Problemas_instalacao'       , '20.07')," & _
                 " ( 8,'Danos_eletricos'            , '20.08')," & _
                 " ( 9,'Indisponibilidade_agencia'  , '20.09')," & _
                 " (10,'Alteracao_Cadastral'        , '20.10')," & _
                 " (11,'Variacao_de_consumo'        , '20.11')," & _
                 " (12,'Erro_de_leitura'            , '20.12')," & _
                 " (13,'Entrega_de_contas'          , '20.13')," & _
                 " (14,'Custo_de_disponibilidade'   , '20.14')," & _
                 " (15,'Cobranca_por_irregularidade', '20.15')," & _
                 " (16,'Cobranca_indevida'          , '20.16')," & _
                 " (17,'Outros'                     , '20.17')," & _
                 " (18,'Reclamacao_de_interrupcao'  ,'200.01')"
        Call Executar(strSQL)

    End Sub

    ''' <summary>
    ''' Rebuilds the month's per-order rows from the os table and then calls z_Totaliza. The month's
    ''' anexoi_os and anexoi_total rows are deleted first, so running it twice gives the same
    ''' result.
    ''' </summary>
    Private Sub z_Processa()
        Dim strSQL As String = ""
        Dim rst As New Recordset
        ' Month window from day 1 at 00:00:00 to the last day at 23:59:59. DateSerial with day 0
        ' of the next month yields the last day of the selected month: Feb 2024 gives
        ' DateSerial(2024, 3, 0) = 29/02/2024, and for December Month+1 = 13 rolls into January,
        ' so day 0 is 31/12.
        Dim dtaInicio As Date = New Date(dtpMesAno.Value.Year, dtpMesAno.Value.Month, 1, 0, 0, 0)
        Dim dtaTermino As Date = Convert.ToDateTime(Format(DateSerial(dtpMesAno.Value.Year, dtpMesAno.Value.Month + 1, 0), "yyyy-MM-dd") & " 23:59:59")
        Dim dblOSId As Double = 0
        Dim dblSequencia As Double = 0
        Dim lngSubSequencia As Long = 0

        Dim strIdClassificacaoComercial As String = ""
        Dim strDescClassificacaoComercial As String = ""
        Dim strIdClassificacaoAneel As String = ""
        Dim strDescClassificacaoAneel As String = ""
        Dim strCliente As String = ""
        Dim intTempSolProc As Integer = 0
        Dim dtaDataInicio As Date
        Dim dtaDataConclusao As Date
        Dim dtaDataReprovacao As Date
        Dim dtaDataCancelamento As Date
        Dim dblIdUC As Double = 0
        Dim dblIdConsumidor As Double = 0
        Dim strZLC As String = ""
        Dim strGrupo As String = ""
        Dim strTI As String = ""
        Dim intOSRecebida As Integer = 0
        Dim intOSProcedente As Integer = 0
        Dim intOSImprocedente As Integer = 0
        Dim dblHoras As Double = 0
        ' Fetched once per run and stored unchanged in every inserted row; z_Totaliza later uses
        ' it as the divisor for valor_fer.
        Dim lngQuantidadeUC As Long = BuscaQtdeUc()
        Dim calcDerFer As Integer = 0

        Try
            'LIMPEZA DAS TABELAS
            strSQL = "DELETE FROM " & strBD_MelreLia & ".`anexoi_os` WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM")
            ' Removes only the selected month's rows, so other months stay untouched.
            Call Executar(strSQL)
            strSQL = "ALTER TABLE " & strBD_MelreLia & ".`anexoi_os` AUTO_INCREMENT = 1"
            ' After the delete, the counter reset lets the per-month trigger and the table counter
            ' start low again; MySQL does not set the counter below the highest remaining id plus
            ' one.
            Call Executar(strSQL)

            strSQL = "DELETE FROM " & strBD_MelreLia & ".`anexoi_total` WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM")
            Call Executar(strSQL)
            strSQL = "ALTER TABLE " & strBD_MelreLia & ".`anexoi_total` AUTO_INCREMENT = 1"
            Call Executar(strSQL)


            ' Only orders whose commercial classification has anexoi = 1 are read, through the
            ' comma join with classificacao_comercial. os_conclusao and uc are LEFT JOINed, so
            ' orders without a conclusion or without a uc row still appear, with NULL fields. An
            ' order qualifies if it was opened or concluded inside the month, so one opened last
            ' month and closed this month is included. ti falls back to uc.regiao when the order
            ' has none.
            strSQL = "SELECT " & _
                     "       `os`.`id` " & _
                     "    , `os`.`sequencia_os` " & _
                     "    , `os`.`id_sub` " & _
                     "    , `os`.`id_class_comercial` " & _
                     "    , `os`.`descr_class_comercial` " & _
                     "    , `os`.`nome` " & _
                     "    , `oc`.`procedente` " & _
                     "    , `os`.`data` " & _
                     "    , `os`.`data_conclusao` " & _
                     "    , `os`.`data_reprovacao` " & _
                     "    , `os`.`data_cancelamento` " & _
                     "    , `os`.`id_uc` " & _
                     "    , `uc`.`id_consumidor` " & _
                     "    , `uc`.`zlc` " & _
                     "    , `uc`.`grupo` " & _
                     "    , IFNULL(`os`.`ti`, `uc`.`regiao`) `regiao`  " & _
                     "    , `cc`.`calc_der_fer` " & _
                     " FROM " & strBD_MelreLia & ".`classificacao_comercial` `cc`, " & strBD_MelreLia & ".`os` " & _
                     "  LEFT JOIN " & strBD_MelreLia & ".`os_conclusao` `oc` ON (`os`.`id` = `oc`.`id` AND `os`.`id_sub` = `oc`.`id_sub`) " & _
                     "  LEFT JOIN " & strBD_MelreLia & ".`uc` ON (`os`.`id_uc` = `uc`.`id`) " & _
                     " WHERE `cc`.`id` = `os`.`id_class_comercial` AND `cc`.`anexoi` = 1 " & _
                     "  AND ( " & _
                     "       (`os`.`data` BETWEEN '" & Format(dtaInicio, "yyyy-MM-dd 00:00:00") & "' AND '" & Format(dtaTermino, "yyyy-MM-dd 23:59:59") & "')" & _
                     " OR " & _
                     "        (`os`.`data_conclusao` BETWEEN '" & Format(dtaInicio, "yyyy-MM-dd 00:00:00") & "' AND '" & Format(dtaTermino, "yyyy-MM-dd 23:59:59") & "')" & _
                     "       ) " & _
                     "ORDER BY `os`.`id_class_comercial` "
            If Consultar(strSQL, rst) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' The progress bar is set up with the record count here and then
                            ' advanced once per processed record inside the loop.
                            Call BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, .RecordCount)
                            Do While Not .EOF
                                ' The flags and hours are reset for every record so values from
                                ' the previous order never carry over.
                                intOSRecebida = 0
                                intOSProcedente = 0
                                intOSImprocedente = 0
                                dblHoras = 0

                                dblOSId = CDbl(IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value))
                                dblSequencia = CDbl(IIf(IsDBNull(.Fields("sequencia_os").Value), 0, .Fields("sequencia_os").Value))
                                lngSubSequencia = CLng(IIf(IsDBNull(.Fields("id_sub").Value), 0, .Fields("id_sub").Value))
                                strIdClassificacaoComercial = CStr(IIf(IsDBNull(.Fields("id_class_comercial").Value), "", .Fields("id_class_comercial").Value))
                                strDescClassificacaoComercial = CStr(IIf(IsDBNull(.Fields("descr_class_comercial").Value), "", .Fields("descr_class_comercial").Value))

                                ' Derives the grouping code by cutting sub-levels. "20.08.03" has
                                ' dots at positions 3 and 6, giving "20.08". "200.01.02" has dots
                                ' at 4 and 7, giving "200.01". Any other shape, such as a bare
                                ' "20.08", is used unchanged with its own description.
                                If Mid(strIdClassificacaoComercial, 3, 1) = "." And Mid(strIdClassificacaoComercial, 6, 1) = "." Then
                                    strIdClassificacaoAneel = Microsoft.VisualBasic.Left(strIdClassificacaoComercial, 5)
                                    ' The parent code's description is looked up in
                                    ' classificacao_comercial, with the order's own description
                                    ' passed as the last argument.
                                    strDescClassificacaoAneel = GetValorCampoTabela("`descricao`", strBD_MelreLia & ".`classificacao_comercial`", "`id` = '" & strIdClassificacaoAneel & "'", strDescClassificacaoComercial)
                                ElseIf Mid(strIdClassificacaoComercial, 4, 1) = "." And Mid(strIdClassificacaoComercial, 7, 1) = "." Then
                                    strIdClassificacaoAneel = Microsoft.VisualBasic.Left(strIdClassificacaoComercial, 6)
                                    strDescClassificacaoAneel = GetValorCampoTabela("`descricao`", strBD_MelreLia & ".`classificacao_comercial`", "`id` = '" & strIdClassificacaoAneel & "'", strDescClassificacaoComercial)
                                Else
                                    strIdClassificacaoAneel = strIdClassificacaoComercial
                                    strDescClassificacaoAneel = strDescClassificacaoComercial
                                End If

                                strCliente = CStr(IIf(IsDBNull(.Fields("nome").Value), "", .Fields("nome").Value))
                                intTempSolProc = CInt(IIf(IsDBNull(.Fields("procedente").Value), 0, .Fields("procedente").Value))
                                ' Missing dates become 1900-01-01, which is never inside the month
                                ' window, so the matching flag stays 0.
                                dtaDataInicio = CDate(IIf(IsDBNull(.Fields("data").Value), "1900-01-01", .Fields("data").Value))
                                dtaDataConclusao = CDate(IIf(IsDBNull(.Fields("data_conclusao").Value), "1900-01-01", .Fields("data_conclusao").Value))
                                dtaDataReprovacao = CDate(IIf(IsDBNull(.Fields("data_reprovacao").Value), "1900-01-01", .Fields("data_reprovacao").Value))
                                dtaDataCancelamento = CDate(IIf(IsDBNull(.Fields("data_cancelamento").Value), "1900-01-01", .Fields("data_cancelamento").Value))

                                dblIdUC = CDbl(IIf(IsDBNull(.Fields("id_uc").Value), 0, .Fields("id_uc").Value))
                                dblIdConsumidor = CDbl(IIf(IsDBNull(.Fields("id_consumidor").Value), 0, .Fields("id_consumidor").Value))
                                strZLC = CStr(IIf(IsDBNull(.Fields("zlc").Value), "", .Fields("zlc").Value))
                                ' A missing group is stored as "B" and a missing ti/regiao as "U".
                                strGrupo = CStr(IIf(IsDBNull(.Fields("grupo").Value), "B", .Fields("grupo").Value))
                                strTI = CStr(IIf(IsDBNull(.Fields("regiao").Value), "U", .Fields("regiao").Value))
                                calcDerFer = CInt(IIf(IsDBNull(.Fields("calc_der_fer").Value), 0, .Fields("calc_der_fer").Value))

                                ' recebida = 1 only when the order was opened inside the selected
                                ' month.
                                If dtaDataInicio >= dtaInicio And dtaDataInicio <= dtaTermino Then
                                    intOSRecebida = 1
                                End If

                                ' Conclusion inside the month makes the order procedente when
                                ' os_conclusao.procedente is 1, and improcedente otherwise,
                                ' including when no conclusion row exists (NULL becomes 0). Only
                                ' procedente orders get a duration; improcedente ones keep 0
                                ' hours.
                                If dtaDataConclusao >= dtaInicio And dtaDataConclusao <= dtaTermino Then
                                    If intTempSolProc = 1 Then
                                        ' Only the exact code "20.08" takes the adjusted start;
                                        ' sub-codes such as "20.08.01" fail this string
                                        ' comparison. The adjusted date is also what gets stored
                                        ' as data_inicial.
                                        If strIdClassificacaoComercial = "20.08" Then
                                            dtaDataInicio = z_Get_Data_Solicitacao_Dano_Eletrico_Registro_Equipamento(dblOSId, dtaDataInicio, dtaDataConclusao, intTempSolProc)
                                        End If
                                        ' Hours are the elapsed seconds divided by 3600, rounded
                                        ' to 2 decimals; e.g. 1 day 6 hours is 108000 s, which
                                        ' gives 30.00.
                                        dblHoras = Math.Round(DateDiff(DateInterval.Second, dtaDataInicio, dtaDataConclusao, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) / (60 * 60), 2)
                                        intOSProcedente = 1
                                    Else
                                        intOSImprocedente = 1
                                    End If
                                End If

                                ' zlc is split by position: first 3 characters become zona,
                                ' characters 4 and 5 become livro, and the last 6 become conta.
                                ' For example "00102123456" gives zona "001", livro "02", conta
                                ' "123456". xml_gerado always starts at 0 here.
                                strSQL = "INSERT INTO " & strBD_MelreLia & ".`anexoi_os` SET " & _
                                         "  `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & "," & _
                                         " `id_classificacao_comercial` = '" & strIdClassificacaoComercial & "'," & _
                                         " `ds_classificacao_comercial` = '" & SetStringMySql(strDescClassificacaoComercial) & "'," & _
                                         " `id_classificacao_aneel` = '" & strIdClassificacaoAneel & "'," & _
                                         " `ds_classificacao_aneel` = '" & SetStringMySql(strDescClassificacaoAneel) & "'," & _
                                         " `sequencia_os` = " & dblSequencia & "," & _
                                         " `protocolo` = " & dblOSId & "," & _
                                         " `protocolo_sub` = " & lngSubSequencia & "," & _
                                         " `data_inicial` = '" & Format(dtaDataInicio, "yyyy/MM/dd HH:mm:ss") & "'," & _
                                         " `data_termino` = '" & Format(dtaDataConclusao, "yyyy/MM/dd HH:mm:ss") & "'," & _
                                         " `nome` = '" & SetStringMySql(strCliente) & "'," & _
                                         " `ti` = '" & strTI & "'," & _
                                         " `id_uc` = " & dblIdUC & "," & _
                                         " `id_consumidor` = " & dblIdConsumidor & "," & _
                                         " `zona` = '" & Microsoft.VisualBasic.Left(strZLC, 3) & "'," & _
                                         " `livro` = '" & Mid(strZLC, 4, 2) & "'," & _
                                         " `conta` = '" & Microsoft.VisualBasic.Right(strZLC, 6) & "'," & _
                                         " `grupo` = '" & strGrupo & "'," & _
                                         " `recebida` = " & intOSRecebida & "," & _
                                         " `procedente` = " & intOSProcedente & "," & _
                                         " `improcedente` = " & intOSImprocedente & "," & _
                                         " `prazo_procedente` = " & SetDoubleMySql(dblHoras) & "," & _
                                         " `quantidade_uc` = " & lngQuantidadeUC & "," & _
                                         " `calc_der_fer` = " & calcDerFer & "," & _
                                         " `xml_gerado` = 0"
                                ' Each order is inserted with its own statement, so rows written
                                ' before an error stay in the table.
                                Call Executar(strSQL)
                                .MoveNext()

                                Call BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1, 0)
                            Loop

                            ' Totals are built only when at least one order was found; otherwise
                            ' the month's anexoi_total stays empty after the delete above.
                            Call z_Totaliza()
                        End If
                        .Close()
                    End If
                End With
            End If


        Catch ex As Exception
            ' Errors are reported, not rethrown, so tsbProcessar_Click carries on with the next
            ' steps.
            MessageBox.Show("Erro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            rst = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the start date used to time electrical-damage claims. It begins from pSolicitacao
    ''' and moves forward to later equipment dates that fall within (pSolicitacao, pConclusao]. With
    ''' pProcedente = 1, only rows marked PROCEDENTE in reclamacao_equipamento are considered.
    ''' </summary>
    Private Function z_Get_Data_Solicitacao_Dano_Eletrico_Registro_Equipamento(pProtocolo As Double, pSolicitacao As Date, pConclusao As Date, Optional pProcedente As Integer = 1) As Date
        Dim strSQL As String = "SELECT `data_encaminhamento`, `data_entrega` " & _
                               "  FROM " & strBD_MelreLia & ".`reclamacao_equipamento` " & _
                               " WHERE `protocolo` = " & pProtocolo & IIf(pProcedente = 1, " AND `tipo_procedencia` = 'PROCEDENTE'", "")
        Dim rst As New Recordset
        Dim dteDataEncaminhamento As Date
        Dim dteDataEntrega As Date
        ' The result falls back to the original request date when no row qualifies.
        Dim dteDataFinal As Date = pSolicitacao

        Try
            If Consultar(strSQL, rst) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            Do While Not .EOF
                                ' Missing equipment dates are replaced by pSolicitacao, which
                                ' fails the strict "greater than" tests below, so such rows never
                                ' move the result.
                                dteDataEncaminhamento = CDate(IIf(IsDBNull(.Fields("data_encaminhamento").Value), pSolicitacao, .Fields("data_encaminhamento").Value))
                                dteDataEntrega = CDate(IIf(IsDBNull(.Fields("data_entrega").Value), pSolicitacao, .Fields("data_entrega").Value))

                                ' A forwarding date strictly after the request and not after the
                                ' conclusion becomes the new start. Rows are handled in recordset
                                ' order, so a later row can overwrite an earlier one.
                                If dteDataEncaminhamento > pSolicitacao And dteDataEncaminhamento <= pConclusao Then
                                    dteDataFinal = dteDataEncaminhamento
                                End If

                                ' Example: request 01/03 10:00, conclusion 20/03 10:00, forwarding
                                ' 05/03, delivery 08/03 10:00. The delivery date wins, so the
                                ' measured time is 12 days, which z_Processa turns into 288.00
                                ' hours.
                                If dteDataFinal < dteDataEntrega Then 'Só acontece se a data final estiver menor que a data de entrega
                                    'A final será substituida apenas se estiver dentro o range
                                    If dteDataEntrega > pSolicitacao And dteDataEntrega <= pConclusao Then
                                        dteDataFinal = dteDataEntrega
                                    End If
                                End If

                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If
            Return dteDataFinal


        Catch ex As Exception
            ' Any query or conversion error leaves timing on the original request date.
            Return pSolicitacao
        Finally
            rst = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Groups the month's anexoi_os rows by id_classificacao_aneel into anexoi_total. It computes
    ''' the average duration and the DER/FER values, then fills DER/FER on rows where either is zero
    ''' with the month maxima.
    ''' </summary>
    Private Sub z_Totaliza()
        Dim strSQL As String = ""
        Dim strIdClassificacaoComercial As String = ""
        Dim strDescClassificacaoComercial As String = ""
        Dim lngQuantidadeUC As Double = 0
        Dim intCalcDerFer As Integer = 0
        Dim dblOSRecebida As Double = 0
        Dim dblOSProcedente As Double = 0
        Dim dblOSImprocedente As Double = 0
        Dim dblPrazoProcedente As Double = 0
        Dim dblPrazoMedio As Double = 0
        Dim dblValorDer As Double = 0
        Dim dblValorFer As Double = 0
        Dim dblMaiorValorDER As Double = 0
        Dim dblMaiorValorFER As Double = 0

        Dim rst As New Recordset

        Try
            ' quantidade_uc and calc_der_fer are not aggregated, so MySQL takes them from one row
            ' of each group. quantidade_uc is the same in every row z_Processa wrote, but
            ' calc_der_fer comes from the individual commercial codes.
            strSQL = "SELECT  " & _
                     " `id_classificacao_aneel`" & _
                     ", `ds_classificacao_aneel`" & _
                     ", `quantidade_uc`" & _
                     ", `calc_der_fer`" & _
                     ", SUM(`recebida`) `recebida` " & _
                     ", SUM(`procedente`) `procedente`" & _
                     ", SUM(`improcedente`) `improcedente`" & _
                     ", SUM(`prazo_procedente`) `prazo_procedente` " & _
                     " FROM " & strBD_MelreLia & ".`anexoi_os`" & _
                     " WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & _
                     " GROUP BY `id_classificacao_aneel` "
            If Consultar(strSQL, rst) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            dblMaiorValorDER = 0
                            dblMaiorValorFER = 0
                            Call BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, .RecordCount)
                            Do While Not .EOF
                                strIdClassificacaoComercial = CStr(IIf(IsDBNull(.Fields("id_classificacao_aneel").Value), "", .Fields("id_classificacao_aneel").Value))
                                strDescClassificacaoComercial = CStr(IIf(IsDBNull(.Fields("ds_classificacao_aneel").Value), "", .Fields("ds_classificacao_aneel").Value))
                                ' A missing quantity becomes 1, which keeps the FER division below
                                ' defined.
                                lngQuantidadeUC = CDbl(IIf(IsDBNull(.Fields("quantidade_uc").Value), 1, .Fields("quantidade_uc").Value))
                                intCalcDerFer = CInt(IIf(IsDBNull(.Fields("calc_der_fer").Value), 0, .Fields("calc_der_fer").Value))
                                dblOSRecebida = CDbl(IIf(IsDBNull(.Fields("recebida").Value), 0, .Fields("recebida").Value))
                                dblOSProcedente = CDbl(IIf(IsDBNull(.Fields("procedente").Value), 0, .Fields("procedente").Value))
                                dblOSImprocedente = CDbl(IIf(IsDBNull(.Fields("improcedente").Value), 0, .Fields("improcedente").Value))
                                dblPrazoProcedente = CDbl(IIf(IsDBNull(.Fields("prazo_procedente").Value), 0, .Fields("prazo_procedente").Value))
                                ' Average hours per procedente order; the divisor becomes 1 when
                                ' there are none, and the summed hours are then 0 as well.
                                ' Example: 3 procedentes with 10, 20 and 30 hours give 60/3 =
                                ' 20.00.
                                dblPrazoMedio = dblPrazoProcedente / IIf(dblOSProcedente > 0, dblOSProcedente, 1)


                                ' DER = procedentes × average hours, which equals the total hours
                                ' up to rounding. FER = procedentes per quantidade_uc times 1000.
                                ' Example: 4 procedentes averaging 12.5 h with quantidade_uc 2000
                                ' give DER 50.00 and FER 2.00. Groups with calc_der_fer = 0 get 0
                                ' for both.
                                If intCalcDerFer = 1 Then
                                    dblValorDer = Math.Round(dblOSProcedente * dblPrazoMedio, 2)
                                    dblValorFer = Math.Round((dblOSProcedente / lngQuantidadeUC) * 1000, 2)
                                Else
                                    dblValorDer = 0
                                    dblValorFer = 0
                                End If

                                ' Keeps the highest DER and FER seen across all groups of the
                                ' month for the final UPDATE.
                                dblMaiorValorDER = If(dblMaiorValorDER < dblValorDer, dblValorDer, dblMaiorValorDER)
                                dblMaiorValorFER = If(dblMaiorValorFER < dblValorFer, dblValorFer, dblMaiorValorFER)

                                ' The grouped code is stored in the id_classificacao_comercial
                                ' column, which z_Carrega, z_Gera_Xml and the IASC export then
                                ' query by that name.
                                strSQL = "INSERT INTO " & strBD_MelreLia & ".`anexoi_total` SET " & _
                                         " `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & "," & _
                                         " `id_classificacao_comercial` = '" & strIdClassificacaoComercial & "'," & _
                                         " `ds_classificacao_comercial` = '" & SetStringMySql(strDescClassificacaoComercial) & "'," & _
                                         " `recebida` =" & SetDoubleMySql(dblOSRecebida) & "," & _
                                         " `procedente` =" & SetDoubleMySql(dblOSProcedente) & "," & _
                                         " `improcedente` =" & SetDoubleMySql(dblOSImprocedente) & "," & _
                                         " `prazo_medio` =" & SetDoubleMySql(dblPrazoMedio) & "," & _
                                         " `valor_der` =" & SetDoubleMySql(dblValorDer) & "," & _
                                         " `valor_fer` =" & SetDoubleMySql(dblValorFer) & "," & _
                                         " `quantidade_uc` = " & SetDoubleMySql(lngQuantidadeUC)
                                Call Executar(strSQL)

                                .MoveNext()

                                Call BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1, 0)
                            Loop

                            ' Runs after every group has been inserted. Each month row where DER
                            ' or FER is 0 gets both columns set to the month maxima. Example:
                            ' maxima 50.00 and 2.00, and a row holding DER 0 with FER 1.50, ends
                            ' with 50.00 and 2.00. Rows with calc_der_fer = 0 therefore end up
                            ' with the maxima.
                            strSQL = "UPDATE " & strBD_MelreLia & ".`anexoi_total` SET " & _
                                     " `valor_der` = " & SetDoubleMySql(dblMaiorValorDER) & ", " & _
                                     "`valor_fer` = " & SetDoubleMySql(dblMaiorValorFER) & " " & _
                                     "WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & _
                                     "   AND (`valor_der` = 0 " & _
                                     " OR `valor_fer` = 0)"
                            Call Executar(strSQL)

                        End If
                        .Close()
                    End If
                End With
            End If


        Catch ex As Exception
            MessageBox.Show("Erro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            rst = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Counts the month's information (codes beginning '10') and public-lighting (codes beginning
    ''' '40') contacts from atendimento_comercial and their average response time in hours, then
    ''' writes exactly two rows to anexoi_manifestacoes_total.
    ''' </summary>
    Private Sub z_Processa_Manifestacoes()
        Dim strSQL As String = ""
        Dim rst As New Recordset
        Dim dtaInicio As Date = CDate(New Date(dtpMesAno.Value.Year, dtpMesAno.Value.Month, 1, 0, 0, 0))
        Dim dtaTermino As Date = CDate(Format(DateSerial(dtpMesAno.Value.Year, dtpMesAno.Value.Month + 1, 0), "yyyy-MM-dd") & " 23:59:59")
        Dim dblProtocolo As Double = 0
        Dim strClassificacaoComercial As String = ""
        Dim dtaDataHora As Date
        Dim dtaDataTermino As Date
        Dim dblPrazo As Double = 0

        'Usado apenas para os codigos 10 e 40 => Informação e Iluminação
        Dim lngOSRecebida(1) As Long
        ' Slot 0 collects codes beginning '10' and slot 1 everything else, which the query
        ' restricts to codes beginning '40'.
        Dim lngOSEncerrada(1) As Long
        Dim dblPrazoAtendimento(1) As Double

        Try
            'LIMPEZA DAS TABELAS
            strSQL = "DELETE FROM " & strBD_MelreLia & ".`anexoi_manifestacoes_total` WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM")
            Call Executar(strSQL)
            strSQL = "ALTER TABLE " & strBD_MelreLia & ".`anexoi_manifestacoes_total` AUTO_INCREMENT = 1"
            Call Executar(strSQL)


            ' Only opening events (evento = 'I') inside the month are read. The sort by code and
            ' time is not needed by the counting loop, which only sums.
            strSQL = "SELECT " & _
                     "       `ac`.`protocolo`  " & _
                     "    , `ac`.`sub_protocolo`  " & _
                     "    , `ac`.`codigo_classificacao_comercial`  " & _
                     "    , `cc`.`descricao` `descricao_classificacao_comercial`  " & _
                     "    , `ac`.`data_hora` " & _
                     " FROM " & strBD_MelreLia & ".`atendimento_comercial` `ac`, " & strBD_MelreLia & ".`classificacao_comercial`  `cc`" & _
                     "WHERE LEFT(`cc`.`id`,2) IN('10','40')  " & _
                     "  AND `ac`.`codigo_classificacao_comercial` = `cc`.`id`   " & _
                     "  AND (`ac`.`data_hora` BETWEEN '" & Format(dtaInicio, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(dtaTermino, "yyyy-MM-dd HH:mm:ss") & "')  " & _
                     "  AND `ac`.`evento` = 'I'" & _
                     "ORDER BY `ac`.`codigo_classificacao_comercial` ASC, `ac`.`data_hora` ASC"


            If Consultar(strSQL, rst) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            Call BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, .RecordCount)
                            ' Counters start at zero for each run. When the query returns no rows,
                            ' they keep their declared zero values, and the two rows are still
                            ' written with zeros.
                            lngOSRecebida(0) = 0
                            lngOSRecebida(1) = 0
                            lngOSEncerrada(0) = 0
                            lngOSEncerrada(1) = 0
                            dblPrazoAtendimento(0) = 0
                            dblPrazoAtendimento(1) = 0

                            Do While Not .EOF

                                dblProtocolo = CDbl(IIf(IsDBNull(.Fields("protocolo").Value), 0, .Fields("protocolo").Value))
                                strClassificacaoComercial = CStr(IIf(IsDBNull(.Fields("codigo_classificacao_comercial").Value), "", .Fields("codigo_classificacao_comercial").Value))
                                ' A missing event time is replaced by a fixed old date so the date
                                ' arithmetic below does not fail.
                                dtaDataHora = CDate(IIf(IsDBNull(.Fields("data_hora").Value), CDate("1951-01-01 00:00:01"), .Fields("data_hora").Value))

                                ' The end is the latest 'F' event in the same month for this
                                ' protocol and code. When none exists, the start time comes back,
                                ' so the duration is 0 hours.
                                dtaDataTermino = z_GetDataConclusaoAtendimentoComercialManifestacoes(dblProtocolo, strClassificacaoComercial, dtaInicio, dtaTermino, dtaDataHora)
                                ' Unlike z_Processa, the hours are not rounded here; they are
                                ' summed at full precision and averaged below.
                                dblPrazo = DateDiff(DateInterval.Second, dtaDataHora, dtaDataTermino, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) / (60 * 60)

                                If Microsoft.VisualBasic.Left(strClassificacaoComercial, 2) = "10" Then
                                    lngOSRecebida(0) += 1
                                    ' Every opening event counts as both received and closed,
                                    ' whether or not a closing event was found.
                                    lngOSEncerrada(0) += 1
                                    dblPrazoAtendimento(0) += dblPrazo
                                Else
                                    lngOSRecebida(1) += 1
                                    lngOSEncerrada(1) += 1
                                    dblPrazoAtendimento(1) += dblPrazo
                                End If

                                .MoveNext()

                                Call BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1, 0)
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If

            ' Averages the summed hours over the closed count. An average of exactly 0, e.g. when
            ' no closing events exist, is stored as 0.01, while a month with no contacts keeps 0.
            If lngOSRecebida(0) > 0 Then
                dblPrazoAtendimento(0) = dblPrazoAtendimento(0) / lngOSEncerrada(0)
                If dblPrazoAtendimento(0) = 0 Then dblPrazoAtendimento(0) = 1 / 100
            End If
            ' The code '10' row always uses the fixed description 'Informação', whatever
            ' description classificacao_comercial holds.
            strSQL = "INSERT INTO " & strBD_MelreLia & ".`anexoi_manifestacoes_total` SET " & _
                     " `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & "," & _
                     " `id_classificacao_comercial` = '10'," & _
                     " `ds_classificacao_comercial` = 'Informação'," & _
                     " `recebida` =" & SetDoubleMySql(lngOSRecebida(0)) & "," & _
                     " `encerrada` =" & SetDoubleMySql(lngOSEncerrada(0)) & "," & _
                     " `prazo_medio` =" & SetDoubleMySql(dblPrazoAtendimento(0))
            Call Executar(strSQL)

            ' Same averaging and 0.01 floor for the public-lighting slot.
            If lngOSRecebida(1) > 0 Then
                dblPrazoAtendimento(1) = dblPrazoAtendimento(1) / lngOSEncerrada(1)
                If dblPrazoAtendimento(1) = 0 Then dblPrazoAtendimento(1) = 1 / 100
            End If
            strSQL = "INSERT INTO " & strBD_MelreLia & ".`anexoi_manifestacoes_total` SET " & _
                     " `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & "," & _
                     " `id_classificacao_comercial` = '40'," & _
                     " `ds_classificacao_comercial` = 'Iluminação Pública'," & _
                     " `recebida` =" & SetDoubleMySql(lngOSRecebida(1)) & "," & _
                     " `encerrada` =" & SetDoubleMySql(lngOSEncerrada(1)) & "," & _
                     " `prazo_medio` =" & SetDoubleMySql(dblPrazoAtendimento(1))
            Call Executar(strSQL)

        Catch ex As Exception
            MessageBox.Show("Erro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            rst = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the time of the most recent closing event ('F') for the protocol and code inside the
    ''' given window, or adtePadrao when there is none, when the value is NULL, or on any error.
    ''' </summary>
    Private Function z_GetDataConclusaoAtendimentoComercialManifestacoes(adblProtocolo As Double,
                                                                         astrClassificacao_Comercial As String,
                                                                         adteInicio As Date,
                                                                         adteTermino As Date,
                                                                         adtePadrao As Date) As Date
        Dim dteRetorno As Date
        Dim strSQL As String
        Dim rst As New Recordset
        Try
            dteRetorno = adtePadrao
            ' Sorting descending with LIMIT 0, 1 keeps only the latest closing event.
            strSQL = "SELECT " & _
                     " `ac`.`data_hora` " & _
                     " FROM " & strBD_MelreLia & ".`atendimento_comercial` `ac`" & _
                     " WHERE `ac`.`protocolo` = " & adblProtocolo & " " & _
                     "  AND `ac`.`codigo_classificacao_comercial` = '" & astrClassificacao_Comercial & "' " & _
                     "  AND (`ac`.`data_hora` BETWEEN '" & Format(adteInicio, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(adteTermino, "yyyy-MM-dd HH:mm:ss") & "') " & _
                     "  AND `ac`.`evento` = 'F'" & _
                     " ORDER BY `ac`.`data_hora` DESC LIMIT 0, 1"
            If Consultar(strSQL, rst) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            dteRetorno = Convert.ToDateTime(IIf(IsDBNull(.Fields("data_hora").Value), adtePadrao, .Fields("data_hora").Value))
                        End If
                        .Close()
                    End If
                End With
            End If

            Return dteRetorno

        Catch ex As Exception
            Return adtePadrao

        Finally
            rst = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the grid from the month's anexoi_total rows and fills the DER, FER and quantity
    ''' text boxes; it never recomputes anything.
    ''' </summary>
    Private Sub z_Carrega()
        Dim strSQL As String = ""
        Dim rst As New Recordset
        Dim strField As String = ""
        Dim dblValorDer As Double = 0
        Dim dblValorFer As Double = 0
        Dim lngQuantidadeUC As Long = 0

        Try
            ' Must run first: it recreates the nine columns whose names the loop below uses when
            ' assigning each recordset field.
            z_PreparaDataGridView()

            strSQL = "SELECT " & _
                     "       `id_classificacao_comercial` " & _
                     "    , `ds_classificacao_comercial` " & _
                     "    , `recebida` " & _
                     "    , `procedente` " & _
                     "    , `prazo_medio` " & _
                     "    , `improcedente` " & _
                     "    , `valor_der` " & _
                     "    , `valor_fer` " & _
                     "    , `quantidade_uc` " & _
                     " FROM " & strBD_MelreLia & ".`anexoi_total` " & _
                     "WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM")
            If Consultar(strSQL, rst) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' The unsaved new row is used only to reach its table and clear the
                            ' rows from the previous load; it is never added.
                            dtwRegistros = dtsDados.Tables(0).NewRow()
                            dtwRegistros.Table.Rows.Clear()

                            Do While Not .EOF
                                dtwRegistros = dtsDados.Tables(0).NewRow()

                                ' These values are overwritten on each record, so after the loop
                                ' the text boxes show the last row read, or 0 when the month has
                                ' no totals.
                                dblValorDer = CDbl(IIf(IsDBNull(.Fields("valor_der").Value), 0, .Fields("valor_der").Value))
                                dblValorFer = CDbl(IIf(IsDBNull(.Fields("valor_fer").Value), 0, .Fields("valor_fer").Value))
                                lngQuantidadeUC = CLng(IIf(IsDBNull(.Fields("quantidade_uc").Value), 0, .Fields("quantidade_uc").Value))
                                ' Each field is turned into formatted text: two decimals for
                                ' amounts and averages, whole numbers for counts. Assigning the
                                ' text to the typed DataTable column converts it back to that
                                ' column's type.
                                For intField As Integer = 0 To .Fields.Count - 1
                                    strField = CStr(IIf(IsDBNull(.Fields(.Fields(intField).Name).Value), "", .Fields(.Fields(intField).Name).Value))
                                    Select Case .Fields(intField).Name
                                        Case "valor_der", "valor_fer", "prazo_medio"
                                            strField = Format(CDbl(IIf(IsNumeric(strField), strField, 0)), "#,##0.00")

                                        Case "recebida", "procedente", "improcedente", "quantidade_uc"
                                            strField = Format(CDbl(IIf(IsNumeric(strField), strField, 0)), "#0")

                                    End Select
                                    dtwRegistros(.Fields(intField).Name) = strField
                                Next

                                dtsDados.Tables(0).Rows.Add(dtwRegistros)
                                ' Marks the rows as unchanged so the grid's table holds no pending
                                ' edits.
                                dtsDados.AcceptChanges()

                                .MoveNext()

                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If

            ' The text box values are used later by z_Gera_Csv, which copies the quantity into the
            ' CSV header row.
            Txt_valor_der.Text = Format(dblValorDer, "#,##0.00")
            Txt_valor_fer.Text = Format(dblValorFer, "#,##0.00")
            Txt_quantidade_unidade_consumidora.Text = Format(lngQuantidadeUC, "#,0")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, strTituloMensagem)
        Finally
            rst = Nothing
        End Try
    End Sub
#End Region

#Region "ROTINAS DE APOIO"

    ''' <summary>
    ''' Unbinds and clears the grid, re-adds dtbTabela to dtsDados, rebuilds its nine columns and
    ''' binds it again. The column names must match the anexoi_total fields read in z_Carrega.
    ''' </summary>
    Private Sub z_PreparaDataGridView()
        ' The data source is cleared first because a data-bound DataGridView does not allow
        ' Columns.Clear or Rows.Clear.
        dwgResultado.DataSource = Nothing
        dwgResultado.Columns.Clear()
        dwgResultado.Rows.Clear()

        With dtsDados
            ' The table is removed from the set before being added back; without this, a second
            ' load would fail because the set already contains that table.
            .Tables.Clear()
            .Tables.Add(dtbTabela)

            If .Tables(0).Columns.Count > 0 Then
                .Tables(0).Columns.Clear()
            End If
            If .Tables(0).Rows.Count > 0 Then
                .Tables(0).Rows.Clear()
            End If

            .Tables(0).Columns.Add("id_classificacao_comercial", GetType(String))
            .Tables(0).Columns.Add("ds_classificacao_comercial", GetType(String))
            ' Counts are typed Long and averages/amounts Double, so the grid formats below apply
            ' to numbers, not text.
            .Tables(0).Columns.Add("recebida", GetType(Long))
            .Tables(0).Columns.Add("procedente", GetType(Long))
            .Tables(0).Columns.Add("prazo_medio", GetType(Double))
            .Tables(0).Columns.Add("improcedente", GetType(Long))
            .Tables(0).Columns.Add("valor_der", GetType(Double))
            .Tables(0).Columns.Add("valor_fer", GetType(Double))
            .Tables(0).Columns.Add("quantidade_uc", GetType(Double))

            dwgResultado.DataSource = .Tables(0)
        End With

        With dwgResultado

            .Columns("id_classificacao_comercial").HeaderText = "Cód."
            .Columns("id_classificacao_comercial").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("id_classificacao_comercial").Width = 50

            .Columns("ds_classificacao_comercial").HeaderText = "Descrição"
            .Columns("ds_classificacao_comercial").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            .Columns("ds_classificacao_comercial").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .Columns("ds_classificacao_comercial").Width = 430

            .Columns("recebida").HeaderText = "Recebidas"
            .Columns("recebida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("recebida").Width = 100
            .Columns("recebida").DefaultCellStyle.Format = "#0"

            .Columns("procedente").HeaderText = "Procedente"
            .Columns("procedente").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("procedente").Width = 100
            .Columns("procedente").DefaultCellStyle.Format = "#0"

            .Columns("prazo_medio").HeaderText = "Prazo Médio"
            .Columns("prazo_medio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("prazo_medio").DefaultCellStyle.Format = "#,##0.00"
            .Columns("prazo_medio").Width = 100

            .Columns("improcedente").HeaderText = "Improcedente"
            .Columns("improcedente").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("improcedente").Width = 100
            .Columns("improcedente").DefaultCellStyle.Format = "#0"

            ' DER, FER and quantity columns are hidden; their values reach the user through the
            ' text boxes that z_Carrega fills.
            .Columns("valor_der").HeaderText = "DER"
            .Columns("valor_der").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("valor_der").Width = 100
            .Columns("valor_der").DefaultCellStyle.Format = "C2"
            .Columns("valor_der").Visible = False

            .Columns("valor_fer").HeaderText = "FER"
            .Columns("valor_fer").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("valor_fer").Width = 100
            .Columns("valor_fer").DefaultCellStyle.Format = "C2"
            .Columns("valor_fer").Visible = False

            .Columns("quantidade_uc").HeaderText = "Qtde"
            .Columns("quantidade_uc").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("quantidade_uc").DefaultCellStyle.Format = "#0"
            .Columns("quantidade_uc").Width = 50
            .Columns("quantidade_uc").Visible = False

        End With

    End Sub

    ''' <summary>
    ''' Loads relatorio_reclamacao.rpt from the rel folder under the application directory. It feeds
    ''' it the month's anexoi_total rows and opens it in the shared report viewer; a month without
    ''' totals opens nothing and shows no message.
    ''' </summary>
    Private Sub z_Imprimir()
        Dim objRelatorio As New Apoio.UI.frmRelatorio
        Dim cryRpt As New ReportDocument
        Dim strSQL As String = ""
        Dim rst As New Recordset

        Try
            cryRpt.Load(My.Application.Info.DirectoryPath & "\rel\relatorio_reclamacao.rpt")

            ' Field aliases give the report the column names it binds to, such as
            ' qtd_reclamacao_recebidas and prazo_med_proced.
            strSQL = "SELECT  " & _
                     " `ds_classificacao_comercial` `descr_class_comercial`" & _
                     ", `recebida` `qtd_reclamacao_recebidas`" & _
                     ", `procedente` `qtd_reclamacao_procedente`" & _
                     ", `prazo_medio` `prazo_med_proced`" & _
                     ", `improcedente` `qtd_reclamacao_improcedente`" & _
                     ", `valor_fer` `valor_fer`" & _
                     ", `valor_der` `valor_der` " & _
                     "  FROM " & strBD_MelreLia & ".`anexoi_total` " & _
                     " WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM")
            If Consultar(strSQL, rst) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then

                            With cryRpt

                                .SetDataSource(rst)

                                ' The header subreport gets its own data source: the title and the
                                ' month as MM/yyyy.
                                .Subreports.Item("cab_retrato.rpt").SetDataSource(GetCabecalhoRelatorio("Relatório de Reclamações", "Mês/Ano: " & Format(dtpMesAno.Value, "MM/yyyy"), ""))
                            End With

                            With objRelatorio
                                .Text = "Relatório de Reclamações - MES/ANO: " & dtpMesAno.Text
                                .cryRpt = cryRpt
                                .Show(Me)
                            End With
                        End If
                        .Close()
                    End If
                End With
            End If

        Catch ex As Exception
            MessageBox.Show("Errro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            rst = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Writes the month's per-order anexoi_os rows to a semicolon-delimited file in a folder picked
    ''' through sfd. The last folder used is remembered in the registry value CaminhoCsv.
    ''' </summary>
    Private Sub z_Gera_Csv()

        Dim strSQL As String = ""
        Dim rst As New Recordset
        Dim strIdClassificacaoComercial As String = ""
        Dim strDescClassificacaoComercial As String = ""
        Dim strCliente As String = ""
        Dim dblSequencia As Double = 0
        Dim dblProtocolo As Double = 0
        Dim strZona As String = ""
        Dim strLivro As String = ""
        Dim strConta As String = ""
        Dim strGrupo As String = ""
        Dim dtaDataInicio As Date
        Dim dtaDataTermino As Date
        Dim intOSRecebida As Integer = 0
        Dim intOSProcedente As Integer = 0
        Dim intOSImprocedente As Integer = 0
        Dim dblPrazo As Double = 0
        Dim xls As New ExcelFile
        Dim caminhoCsv As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\WELDAVIK", "CaminhoCsv", "")
        ' The name carries a timestamp from GetDataHoraMySQL, e.g. Reclamacao_20240315143000.csv,
        ' so repeated exports do not overwrite each other.
        Dim strNomeCsv As String = "Reclamacao_" & Format(GetDataHoraMySQL(), "yyyyMMddHHmmss") & ".csv"
        Dim strDirCsv As String = ""
        Dim intLinha As Integer = 0

        Try

            If caminhoCsv <> "" Then sfd.SelectedPath = caminhoCsv

            ' Cancelling the dialog leaves before anything is written or saved to the registry.
            If sfd.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            strDirCsv = sfd.SelectedPath
            Call My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELDAVIK", "CaminhoCsv", strDirCsv)

            With xls

                .Worksheets.Add("Plan1")
                ' Row 0 holds the consumer count from the text box and the first day of the month;
                ' row 1 holds column titles; order rows start at row 2.
                .Worksheets("Plan1").Cells(0, 0).Value = "Número de Consumidores"
                .Worksheets("Plan1").Cells(0, 1).Value = Txt_quantidade_unidade_consumidora.Text
                .Worksheets("Plan1").Cells(0, 2).Value = Format(New Date(dtpMesAno.Value.Year, dtpMesAno.Value.Month, 1, 0, 0, 0), "dd/MM/yyyy")
                .Worksheets("Plan1").Cells(1, 0).Value = "Código"
                .Worksheets("Plan1").Cells(1, 1).Value = "Descrição"
                .Worksheets("Plan1").Cells(1, 2).Value = "Nome"
                .Worksheets("Plan1").Cells(1, 3).Value = "Sequência"
                .Worksheets("Plan1").Cells(1, 4).Value = "Protocolo"
                .Worksheets("Plan1").Cells(1, 5).Value = "Zona"
                .Worksheets("Plan1").Cells(1, 6).Value = "Livro"
                .Worksheets("Plan1").Cells(1, 7).Value = "Conta"
                .Worksheets("Plan1").Cells(1, 8).Value = "Grupo"
                .Worksheets("Plan1").Cells(1, 9).Value = "Solicitação"
                .Worksheets("Plan1").Cells(1, 10).Value = "Conclusão"
                .Worksheets("Plan1").Cells(1, 11).Value = "Recebida"
                .Worksheets("Plan1").Cells(1, 12).Value = "Procedente"
                .Worksheets("Plan1").Cells(1, 13).Value = "Improcedente"
                .Worksheets("Plan1").Cells(1, 14).Value = "Prazo"
            End With

            ' These are stored per-order rows, so the code is the original commercial code and the
            ' start date is the one z_Processa may have adjusted.
            strSQL = "SELECT * FROM " & strBD_MelreLia & ".`anexoi_os` WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM")
            If Consultar(strSQL, rst) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            intLinha = 2
                            Do While Not .EOF

                                strIdClassificacaoComercial = CStr(IIf(IsDBNull(.Fields("id_classificacao_comercial").Value), "", .Fields("id_classificacao_comercial").Value))
                                strDescClassificacaoComercial = CStr(IIf(IsDBNull(.Fields("ds_classificacao_comercial").Value), "", .Fields("ds_classificacao_comercial").Value))
                                strCliente = CStr(IIf(IsDBNull(.Fields("nome").Value), "", .Fields("nome").Value))
                                dblSequencia = CDbl(IIf(IsDBNull(.Fields("sequencia_os").Value), 0, .Fields("sequencia_os").Value))
                                dblProtocolo = CDbl(IIf(IsDBNull(.Fields("protocolo").Value), 0, .Fields("protocolo").Value))
                                strZona = CStr(IIf(IsDBNull(.Fields("zona").Value), "", .Fields("zona").Value))
                                strLivro = CStr(IIf(IsDBNull(.Fields("livro").Value), "", .Fields("livro").Value))
                                strConta = CStr(IIf(IsDBNull(.Fields("conta").Value), "", .Fields("conta").Value))
                                strGrupo = CStr(IIf(IsDBNull(.Fields("grupo").Value), "", .Fields("grupo").Value))
                                dtaDataInicio = CDate(IIf(IsDBNull(.Fields("data_inicial").Value), "1900-01-01 00:00:01", .Fields("data_inicial").Value))
                                dtaDataTermino = CDate(IIf(IsDBNull(.Fields("data_termino").Value), "1900-01-01 00:00:01", .Fields("data_termino").Value))
                                intOSRecebida = CInt(IIf(IsDBNull(.Fields("recebida").Value), 0, .Fields("recebida").Value))
                                intOSProcedente = CInt(IIf(IsDBNull(.Fields("procedente").Value), 0, .Fields("procedente").Value))
                                intOSImprocedente = CInt(IIf(IsDBNull(.Fields("improcedente").Value), 0, .Fields("improcedente").Value))
                                dblPrazo = CDbl(IIf(IsDBNull(.Fields("prazo_procedente").Value), 0, .Fields("prazo_procedente").Value))

                                With xls
                                    .Worksheets("Plan1").Cells(intLinha, 0).Value = strIdClassificacaoComercial
                                    .Worksheets("Plan1").Cells(intLinha, 1).Value = strDescClassificacaoComercial
                                    .Worksheets("Plan1").Cells(intLinha, 2).Value = strCliente
                                    .Worksheets("Plan1").Cells(intLinha, 3).Value = dblSequencia
                                    .Worksheets("Plan1").Cells(intLinha, 4).Value = dblProtocolo
                                    .Worksheets("Plan1").Cells(intLinha, 5).Value = strZona
                                    .Worksheets("Plan1").Cells(intLinha, 6).Value = strLivro
                                    .Worksheets("Plan1").Cells(intLinha, 7).Value = strConta
                                    .Worksheets("Plan1").Cells(intLinha, 8).Value = strGrupo
                                    .Worksheets("Plan1").Cells(intLinha, 9).Value = Format(dtaDataInicio, "dd/MM/yyyy HH:mm:ss")
                                    .Worksheets("Plan1").Cells(intLinha, 10).Value = Format(dtaDataTermino, "dd/MM/yyyy HH:mm:ss")
                                    .Worksheets("Plan1").Cells(intLinha, 11).Value = Format(intOSRecebida, "#0")
                                    .Worksheets("Plan1").Cells(intLinha, 12).Value = Format(intOSProcedente, "#0")
                                    .Worksheets("Plan1").Cells(intLinha, 13).Value = Format(intOSImprocedente, "#0")
                                    .Worksheets("Plan1").Cells(intLinha, 14).Value = Format(dblPrazo, "#,##0.00")
                                End With

                                .MoveNext()
                                intLinha += 1
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If

            ' GemBox writes the file first; it is then read back and rewritten as UTF-16
            ' (Encoding.Unicode) at the same path.
            xls.SaveCsv(strDirCsv & "\" & strNomeCsv, CsvType.SemicolonDelimited)

            System.IO.File.WriteAllText(strDirCsv & "\" & strNomeCsv, System.IO.File.ReadAllText(strDirCsv & "\" & strNomeCsv), System.Text.Encoding.Unicode)

        Catch ex As Exception
            MessageBox.Show("Errro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            xls = Nothing
            rst = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the XML text by string concatenation with tab indentation, writes it to a folder
    ''' picked through sfd, and marks the month as exported in anexoi_os.
    ''' </summary>
    Private Sub z_Gera_Xml()
        Dim strSQL As String = ""
        Dim rst As New Recordset
        Dim strTipologiaXml As String = ""
        Dim strIdClassificacaoComercial As String = ""
        Dim dblValor As Double = 0
        Dim aReclamacao() As String = {"Quantidade_recebidas", "Quantidade_procedentes", "Quantidade_improcedentes", "Prazo_tratamento"}
        Dim aManifestacao() As String = {"Quantidade_registrada_mes", "Quantidade_encerrada_mes", "Prazo_de_resposta"}
        Dim arquivoXml As String = ""
        Dim strTab As String = Chr(9)
        ' The configured code is padded to 5 digits by prefixing zeros and taking the last 5, e.g.
        ' "123" becomes "00123".
        Dim strAgente As String = Microsoft.VisualBasic.Right("00000" & classPrincipal.GetConfig("aneel.codigo_distribuidora", "00000", strBD_MelreLia), 5)
        Dim caminhoCsv As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\WELDAVIK", "CaminhoCsvQualidade", "")
        ' Example: agent 00123, March 2024 and sequence 2 give APLSCR00123_RCACTA_032024_S002.XML;
        ' the sequence is padded or cut to its last 3 characters.
        Dim strNomeArquivo As String = "APLSCR" & strAgente & "_RCACTA_" & Format(dtpMesAno.Value, "MMyyyy") & "_S" & Microsoft.VisualBasic.Right("000" & TxtSequencia.Text, 3) & ".XML"

        Try

            arquivoXml = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>" & vbNewLine
            arquivoXml &= "<servicoSCR>" & vbNewLine
            arquivoXml &= strTab & "<referencia>" & vbNewLine
            arquivoXml &= StrDup(2, strTab) & "<agente>" & strAgente & "</agente>" & vbNewLine
            ' Month and year are written with fixed widths of 2 and 4 digits.
            arquivoXml &= StrDup(2, strTab) & "<mes_referencia>" & Format(dtpMesAno.Value.Month, "00") & "</mes_referencia>" & vbNewLine
            arquivoXml &= StrDup(2, strTab) & "<ano_referencia>" & Format(dtpMesAno.Value.Year, "0000") & "</ano_referencia>" & vbNewLine
            arquivoXml &= strTab & "</referencia>" & vbNewLine

            arquivoXml &= strTab & "<CTA>" & vbNewLine
            arquivoXml &= StrDup(2, strTab) & "<CTA_Lista>" & vbNewLine

            arquivoXml &= StrDup(3, strTab) & "<Tipologia_Reclamacoes>" & vbNewLine

            strSQL = "SELECT * FROM " & strBD_MelreLia & ".`anexoi_xml` "
            If Consultar(strSQL, rst) Then
                With rst

                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' For each of the four measures, one element is written per anexoi_xml
                            ' row. The recordset is rewound after each pass so the next measure
                            ' walks the same rows again.
                            For intIndiceXML As Integer = LBound(aReclamacao) To UBound(aReclamacao)
                                arquivoXml &= StrDup(4, strTab) & "<" & aReclamacao(intIndiceXML) & ">" & vbNewLine
                                Do While Not .EOF
                                    strTipologiaXml = CStr(IIf(IsDBNull(.Fields("id_sigla").Value), "", .Fields("id_sigla").Value))
                                    strIdClassificacaoComercial = CStr(IIf(IsDBNull(.Fields("id_classificacao_comercial").Value), "", .Fields("id_classificacao_comercial").Value))
                                    ' Index 0 reads recebida, 1 procedente, 2 improcedente and 3
                                    ' prazo_medio from anexoi_total for this code and month; a
                                    ' code with no total row yields 0.
                                    dblValor = CDbl(classPrincipal.GetValorCampoTabela(IIf(intIndiceXML = 0, "`recebida`", IIf(intIndiceXML = 1, "`procedente`", IIf(intIndiceXML = 2, "`improcedente`", "`prazo_medio`"))), strBD_MelreLia & ".`anexoi_total`", "`id_classificacao_comercial` = '" & strIdClassificacaoComercial & "' AND `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM"), 0))
                                    arquivoXml &= StrDup(5, strTab) & "<" & strTipologiaXml & ">"
                                    ' The first three measures are counts written as whole
                                    ' numbers; the duration is written with the "#,##0.00"
                                    ' pattern, whose separators follow the current culture.
                                    If intIndiceXML < 3 Then
                                        arquivoXml &= CLng(dblValor)
                                    Else
                                        arquivoXml &= Format(dblValor, "#,##0.00")
                                    End If
                                    arquivoXml &= "</" & strTipologiaXml & ">" & vbNewLine
                                    .MoveNext()
                                Loop

                                arquivoXml &= StrDup(4, strTab) & "</" & aReclamacao(intIndiceXML) & ">" & vbNewLine
                                .MoveFirst()

                            Next
                        End If
                        .Close()
                    End If
                End With
            End If
            arquivoXml &= StrDup(3, strTab) & "</Tipologia_Reclamacoes>" & vbNewLine
            arquivoXml &= StrDup(3, strTab) & "<Tipologia_Manifestacoes>" & vbNewLine

            ' Each of the three manifestation measures writes one Informacao value from code '10'
            ' and one Iluminacao_publica value from code '40', reading recebida, encerrada and
            ' prazo_medio in that order.
            For intIndiceXml As Integer = LBound(aManifestacao) To UBound(aManifestacao)
                arquivoXml &= StrDup(4, strTab) & "<" & aManifestacao(intIndiceXml) & ">" & vbNewLine

                dblValor = CDbl(classPrincipal.GetValorCampoTabela(IIf(intIndiceXml = 0, "`recebida`", IIf(intIndiceXml = 1, "`encerrada`", "`prazo_medio`")), strBD_MelreLia & ".`anexoi_manifestacoes_total`", "`id_classificacao_comercial` = '10' AND `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM"), 0))
                arquivoXml &= StrDup(5, strTab) & "<Informacao>"
                If intIndiceXml < 2 Then
                    arquivoXml &= CLng(dblValor)
                Else
                    arquivoXml &= Format(dblValor, "#,##0.00")
                End If

                arquivoXml &= "</Informacao>" & vbNewLine


                dblValor = CDbl(classPrincipal.GetValorCampoTabela(IIf(intIndiceXml = 0, "`recebida`", IIf(intIndiceXml = 1, "`encerrada`", "`prazo_medio`")), strBD_MelreLia & ".`anexoi_manifestacoes_total`", "`id_classificacao_comercial` = '40' AND `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM"), 0))
                arquivoXml &= StrDup(5, strTab) & "<Iluminacao_publica>"
                If intIndiceXml < 2 Then
                    arquivoXml &= CLng(dblValor)
                Else
                    arquivoXml &= Format(dblValor, "#,##0.00")
                End If
                arquivoXml &= "</Iluminacao_publica>" & vbNewLine


                arquivoXml &= StrDup(4, strTab) & "</" & aManifestacao(intIndiceXml) & ">" & vbNewLine
            Next
            arquivoXml &= StrDup(3, strTab) & "</Tipologia_Manifestacoes>" & vbNewLine

            arquivoXml &= StrDup(2, strTab) & "</CTA_Lista>" & vbNewLine
            arquivoXml &= strTab & "</CTA>" & vbNewLine

            arquivoXml &= "</servicoSCR>" & vbNewLine
            ' The dialog's result is not tested; the file goes to whatever SelectedPath holds
            ' afterwards, and that path is saved back to the registry value CaminhoCsvQualidade.
            If caminhoCsv <> "" Then sfd.SelectedPath = caminhoCsv
            sfd.ShowDialog()
            caminhoCsv = sfd.SelectedPath
            Call My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELDAVIK", "CaminhoCsvQualidade", caminhoCsv)

            If arquivoXml.Trim <> "" Then
                ' Any earlier file of the same name is deleted before writing; File.Delete does
                ' not throw when the file is absent. UTF8 here writes a byte-order mark.
                System.IO.File.Delete(caminhoCsv & IIf(Microsoft.VisualBasic.Right(caminhoCsv, 1) = "\", "", "\") & strNomeArquivo)
                System.IO.File.WriteAllText(caminhoCsv & "\" & strNomeArquivo, arquivoXml, System.Text.Encoding.UTF8)
            End If
            ' Setting xml_gerado on all of the month's rows locks the month: tsbProcessar_Click
            ' then refuses to recompute it. This statement names the table without a schema, so it
            ' depends on the connection's default database.
            Call dbConnection.Execute("UPDATE `anexoi_os` SET `xml_gerado` = 1 WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM"))
            MsgBox("Gerado arquivo " & strNomeArquivo & " com sucesso em " & vbNewLine & caminhoCsv, MsgBoxStyle.Information, strTituloMensagem)

        Catch ex As Exception
            MessageBox.Show("Erro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            rst = Nothing
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Counts the rows of the month in the nf table of the strBD_FatWin database. It returns 1 when
    ''' the month has none, the value is NULL, or an error occurs, so the FER divisor in z_Totaliza
    ''' is never 0 from this source.
    ''' </summary>
    Private Function BuscaQtdeUc() As Long
        Dim retorno As Long = 1
        Dim strSql As String
        Dim rst As New Recordset
        Try

            strSql = "SELECT `mesano_ref`, COUNT(*) `qtd` " & _
                     "  FROM `" & strBD_FatWin & "`.`nf` " & _
                     " WHERE `mesano_ref` = '" & Format(dtpMesAno.Value, "yyyyMM") & "' " & _
                     " GROUP BY `mesano_ref`"

            If Consultar(strSql, rst) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' GROUP BY on the single filtered month gives at most one row, whose
                            ' qtd is the count.
                            retorno = CLng(IIf(IsDBNull(.Fields("qtd").Value), 1, .Fields("qtd").Value))
                        End If
                        .Close()
                    End If
                End With
            End If

            Return retorno

        Catch ex As Exception
            Return 1

        Finally
            rst = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Prepares the IASC workbook and target: a new exc_arq with header row 0, a file name from the
    ''' IASC options, and a folder picked through sfd, remembered in the registry value
    ''' CaminhoCsvIASC.
    ''' </summary>
    Private Sub CriaCabecalhoCsvIASC()

        exc_arq = New ExcelFile

        exc_arq.Worksheets.Add("Plan1")

        'Define o nome das colunas
        exc_arq.Worksheets("Plan1").Cells(0, 0).Value = "Código Empresa"
        exc_arq.Worksheets("Plan1").Cells(0, 1).Value = "Ano"
        exc_arq.Worksheets("Plan1").Cells(0, 2).Value = "Mes"
        exc_arq.Worksheets("Plan1").Cells(0, 3).Value = "Municipio"
        exc_arq.Worksheets("Plan1").Cells(0, 4).Value = "IBGE"
        exc_arq.Worksheets("Plan1").Cells(0, 5).Value = "Tipologia"
        exc_arq.Worksheets("Plan1").Cells(0, 6).Value = "QtdRcaRec"
        exc_arq.Worksheets("Plan1").Cells(0, 7).Value = "QtdRcaPcd"
        exc_arq.Worksheets("Plan1").Cells(0, 8).Value = "QtdRcaIpc"
        exc_arq.Worksheets("Plan1").Cells(0, 9).Value = "PzMedSolRcaPcd"

        Dim caminhoCsv As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\WELDAVIK", "CaminhoCsvIASC", "")

        If caminhoCsv <> "" Then sfd.SelectedPath = caminhoCsv

        ' With the range option checked, the name carries the start and end months, e.g.
        ' IASC-ANEXOI_202401_202403.csv, prefixed with OV_ when Ouvidoria is checked; otherwise it
        ' carries a timestamp.
        If chk_IASC.Checked Then
            If Not chk_Ouvidoria.Checked Then
                pNomeArquivo = "IASC-ANEXOI_" & Format(dtp_IASC_MesAno_Ini.Value.Date, "yyyyMM") & "_" & Format(dtp_IASC_MesAno_Fim.Value.Date, "yyyyMM") & ".csv"
            Else
                pNomeArquivo = "OV_IASC-ANEXOI_" & Format(dtp_IASC_MesAno_Ini.Value.Date, "yyyyMM") & "_" & Format(dtp_IASC_MesAno_Fim.Value.Date, "yyyyMM") & ".csv"
            End If
        Else
            pNomeArquivo = "IASC-ANEXOI_" & Format(GetDataHoraMySQL, "yyyyMMddHHmmss") & ".csv"
        End If


        ' On cancel the path is set to "" so the caller can tell the export was abandoned.
        If sfd.ShowDialog() <> DialogResult.OK Then
            pCaminhoCsv = ""
            Exit Sub
        End If
        pCaminhoCsv = sfd.SelectedPath
        Call My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELDAVIK", "CaminhoCsvIASC", pCaminhoCsv)

    End Sub

    ''' <summary>
    ''' Writes one CSV row per iasc_tabela_1 entry for every month from the start picker to the end
    ''' picker. Counts come from the stored monthly totals, with zeros where the entry has no anexo1
    ''' flag, no stored row, or Ouvidoria is checked.
    ''' </summary>
    Private Sub IASCResumidoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IASCResumidoToolStripMenuItem.Click

        Dim pCodigoDistribuidora As String = ""
        Dim pAnoMes As Integer = 0
        Dim pMesAno As Integer = 0
        Dim pMunicipio As String = ""
        Dim pCodIbgeMunicipio As String = ""
        Dim pIdTipologia As Integer = 0
        Dim pIdClassificacaoAneel As String = ""
        Dim pPossuiAnexoI As Boolean = False
        Dim pRecebida As Long = 0
        Dim pProcedente As Long = 0
        Dim pImprocedente As Long = 0
        Dim pPrazoMedio As Double = 0
        Dim strSql As String = ""
        Dim rst_aux_1 As New Recordset
        Dim rst_aux_2 As New Recordset
        Dim intLinha As Integer = 1

        ' Must run first: it creates exc_arq, writes its header and sets pCaminhoCsv and
        ' pNomeArquivo, which this handler depends on.
        CriaCabecalhoCsvIASC()
        If pCaminhoCsv = "" Then Exit Sub

        ' One progress step per month in the range, inclusive; January to March gives 2 + 1 = 3.
        Call BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, DateDiff(DateInterval.Month, dtp_IASC_MesAno_Ini.Value.Date, dtp_IASC_MesAno_Fim.Value.Date) + 1)
        ' Loops over yyyyMM integers, not dates. At December the body sets AnoMes to the next year
        ' followed by 00, and the loop increment then gives month 01; e.g. 202312 becomes 202400,
        ' then 202401.
        For AnoMes As Integer = CInt(Convert.ToInt64(Format(dtp_IASC_MesAno_Ini.Value, "yyyyMM"))) To CInt(Convert.ToInt64(Format(dtp_IASC_MesAno_Fim.Value, "yyyyMM")))

            strSql = "SELECT * FROM `iasc_tabela_1` ORDER BY `id` ASC "
            If Consultar(strSql, rst_aux_1) Then
                With rst_aux_1
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' Numeric distributor codes lose leading zeros, e.g. "0123" becomes
                            ' "123"; the city name (upper-cased) and its IBGE code come from the
                            ' empresa row of intIdEmpresa.
                            pCodigoDistribuidora = GetConfig("aneel.codigo_distribuidora", "0000")
                            If IsNumeric(pCodigoDistribuidora) Then pCodigoDistribuidora = Convert.ToInt64(pCodigoDistribuidora).ToString
                            pMunicipio = GetValorCampoTabela("cidade", "empresa", "id_empresa = " & intIdEmpresa, "").ToString.ToUpper
                            pCodIbgeMunicipio = GetValorCampoTabela("cod_cidade", "empresa", "id_empresa = " & intIdEmpresa, "")

                            Do While Not .EOF
                                pIdTipologia = CInt(IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value))
                                pIdClassificacaoAneel = CStr(IIf(IsDBNull(.Fields("id_classificacao_comercial").Value), "", .Fields("id_classificacao_comercial").Value))
                                pPossuiAnexoI = CBool(IIf(IsDBNull(.Fields("anexo1").Value), False, .Fields("anexo1").Value))
                                ' Values are reset per entry, so entries that skip the query below
                                ' are written with zeros.
                                pRecebida = 0
                                pProcedente = 0
                                pImprocedente = 0
                                pPrazoMedio = 0

                                If pPossuiAnexoI Then

                                    ' Codes beginning "20" read complaint totals. Other codes read
                                    ' manifestation totals, with encerrada aliased as procedente
                                    ' and a literal 0 as improcedente, so the same field reads
                                    ' below work for both tables.
                                    If Microsoft.VisualBasic.Left(pIdClassificacaoAneel, 2) = "20" Then

                                        strSql = "SELECT `id`, `ano_mes`, `id_classificacao_comercial`, `recebida`, `procedente`, `improcedente`, `prazo_medio` " & _
                                                 "  FROM `anexoi_total` " & _
                                                 " WHERE `ano_mes` = " & AnoMes & _
                                                 "   AND `id_classificacao_comercial` = '" & pIdClassificacaoAneel & "'"
                                    Else

                                        strSql = "SELECT `id`, `ano_mes`, `id_classificacao_comercial`, `recebida`, `encerrada` `procedente`, 0 `improcedente`, `prazo_medio` " & _
                                                 "  FROM `anexoi_manifestacoes_total` " & _
                                                 " WHERE `ano_mes` = " & AnoMes & _
                                                 "   AND `id_classificacao_comercial` = '" & pIdClassificacaoAneel & "'"
                                    End If

                                    ' With Ouvidoria checked no totals are queried, so every row
                                    ' of the file carries zero counts.
                                    If Not chk_Ouvidoria.Checked Then
                                        If Consultar(strSql, rst_aux_2) Then
                                            With rst_aux_2
                                                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                                                    If .RecordCount > 0 Then
                                                        pRecebida = CLng(IIf(IsDBNull(.Fields("recebida").Value), 0, .Fields("recebida").Value))
                                                        pProcedente = CLng(IIf(IsDBNull(.Fields("procedente").Value), 0, .Fields("procedente").Value))
                                                        pImprocedente = CLng(IIf(IsDBNull(.Fields("improcedente").Value), 0, .Fields("improcedente").Value))
                                                        pPrazoMedio = CDbl(IIf(IsDBNull(.Fields("prazo_medio").Value), 0, .Fields("prazo_medio").Value))

                                                    End If
                                                    .Close()
                                                End If
                                            End With
                                        End If
                                    End If
                                End If

                                ' Year and month are split from the yyyyMM number: 202403 gives
                                ' year 2024 and month 3.
                                exc_arq.Worksheets("Plan1").Cells(intLinha, 0).Value = pCodigoDistribuidora
                                exc_arq.Worksheets("Plan1").Cells(intLinha, 1).Value = Convert.ToInt64(Microsoft.VisualBasic.Left(CStr(AnoMes), 4))
                                exc_arq.Worksheets("Plan1").Cells(intLinha, 2).Value = Convert.ToInt64(Microsoft.VisualBasic.Right(CStr(AnoMes), 2))
                                exc_arq.Worksheets("Plan1").Cells(intLinha, 3).Value = pMunicipio
                                exc_arq.Worksheets("Plan1").Cells(intLinha, 4).Value = pCodIbgeMunicipio
                                exc_arq.Worksheets("Plan1").Cells(intLinha, 5).Value = pIdTipologia
                                exc_arq.Worksheets("Plan1").Cells(intLinha, 6).Value = pRecebida
                                exc_arq.Worksheets("Plan1").Cells(intLinha, 7).Value = pProcedente
                                exc_arq.Worksheets("Plan1").Cells(intLinha, 8).Value = pImprocedente
                                exc_arq.Worksheets("Plan1").Cells(intLinha, 9).Value = Format(pPrazoMedio, "#,##0.00")

                                intLinha += 1

                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If

            If Convert.ToDouble(Microsoft.VisualBasic.Right(CStr(AnoMes), 2)) = 12 Then
                AnoMes = Convert.ToInt64(Convert.ToDouble(Microsoft.VisualBasic.Left(CStr(AnoMes), 4)) + 1 & "00")
            End If

            Call BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1, 0)
        Next

        ' Saved by GemBox, then read back and rewritten at the same path as UTF-8.
        exc_arq.SaveCsv(pCaminhoCsv & "\" & pNomeArquivo, CsvType.SemicolonDelimited)
        System.IO.File.WriteAllText(pCaminhoCsv & "\" & pNomeArquivo, System.IO.File.ReadAllText(pCaminhoCsv & "\" & pNomeArquivo), System.Text.Encoding.UTF8)
        MsgBox("Arquivo CSV gerado com sucesso!", MsgBoxStyle.Information, pstrSistema)
    End Sub

    Private Sub IASCCompletoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IASCCompletoToolStripMenuItem.Click

    End Sub

    Private Function SqlIASC() As String
        Dim retorno As String = ""

        Return retorno
    End Function

    ''' <summary>
    ''' The IASC month range pickers are usable only while the IASC option is checked.
    ''' </summary>
    Private Sub chk_IASC_CheckedChanged(sender As Object, e As EventArgs) Handles chk_IASC.CheckedChanged
        dtp_IASC_MesAno_Ini.Enabled = sender.Checked
        dtp_IASC_MesAno_Fim.Enabled = sender.Checked
    End Sub


End Class
