' Builds the Anexo III commercial-service quality report for the month picked in dtpMesAno, either
' as a Crystal Reports preview or as a semicolon-delimited CSV. On load the form creates the
' anexoiii_ressarcimento table if needed, copies anexoiii into the session table
' tmp_relatorio_atendimento and shows model 414 in the grid. Imprimir rebuilds that session table
' with a report-only layout and fills it one row per call to GravaQuantidadesProtocolo. The
' booExportar flag chooses between the report and the CSV path, which shares the exc_arq workbook,
' pCaminhoCsv and pNomeArquivo with CriaCabecalhoCsv. Opening and closing the form both warn about
' months whose reimbursements are still unsent.
Imports System.Math
Imports ADODB
Imports System.IO
Imports System.Text
Imports Modulos

Partial Public Class frmRelatorioAnexo3QualidadeAtendimento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives the report period from the month in dtpMesAno, clears the month's unsent
    ''' reimbursements when printing, and rebuilds tmp_relatorio_atendimento with 28 rows. It then
    ''' either saves the CSV or opens the Crystal report. The wait form opened here is closed on
    ''' every exit path.
    ''' </summary>
    Private Sub Imprimir()
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim strSQL As String = ""
        Dim rst As New ADODB.Recordset
        Dim pDataIni As DateTime
        Dim pDataFim As DateTime

        ' Start of the period: day 1 of the chosen month at 00:00:00, whatever day is shown in the
        ' picker.
        pDataIni = New DateTime(dtpMesAno.Value.Year, dtpMesAno.Value.Month, 1, 0, 0, 0)
        ' DateSerial with day 0 of the next month gives the last day of the chosen month. For
        ' month 12 it asks for month 13, day 0, which DateSerial rolls back to 31 December. The
        ' date is formatted as yyyy-MM-dd and " 23:59:59" is added, so the period covers the whole
        ' last day.
        pDataFim = Convert.ToDateTime(Format(DateSerial(dtpMesAno.Value.Year, dtpMesAno.Value.Month + 1, 0), "yyyy-MM-dd") & " 23:59:59")

        Dim frm As New Apoio.UI.frmAguarde
        frm.Show(Me)

        ' On export, the header row and the folder choice must come first. pintLinha restarts at 1
        ' because CriaCabecalhoCsv fills row 0 of the sheet.
        If booExportar Then
            pintLinha = 1
            CriaCabecalhoCsv()
            ' An empty path means the folder dialog was cancelled. The flag is reset and the wait
            ' form is closed, so a later click prints instead of exporting again.
            If pCaminhoCsv = "" Then
                booExportar = False
                frm.Close()
                Exit Sub
            End If
        End If

        If Not booExportar Then
            ' Runs only when printing. It removes the chosen month's rows that are still unsent
            ' (enviado = 0). anomes is the picker's yyyyMM number, and rows already sent for that
            ' month are kept.
            classMySQL.Executar("DELETE FROM `anexoiii_ressarcimento` WHERE `enviado` = 0 AND `anomes` = " & Format(dtpMesAno.Value, "yyyyMM"), True, True, 0)
        End If

        ' Both the temporary and any permanent table with this name are dropped. Without the
        ' drops, the CREATE ... IF NOT EXISTS below would silently keep the table built at load
        ' with its wider layout.
        classMySQL.Executar("DROP TEMPORARY TABLE IF EXISTS `tmp_relatorio_atendimento` ", True, True, 0)
        classMySQL.Executar("DROP TABLE IF EXISTS `tmp_relatorio_atendimento` ", True, True, 0)

        ' This layout holds only the report columns, with ordem defaulting to 1. It replaces the
        ' session table that CriaTabelaTemporaria built with id_modelo and the other lookup
        ' columns.
        strSQL = "CREATE TEMPORARY TABLE IF NOT EXISTS `tmp_relatorio_atendimento` ("
        strSQL &= "  `ordem` int(11) DEFAULT 1, "
        strSQL &= "  `descricao` text, "
        strSQL &= "  `artigo` varchar(255) DEFAULT NULL, "
        strSQL &= "  `padrao` varchar(255) DEFAULT NULL, "
        strSQL &= "  `quantidade` double DEFAULT NULL, "
        strSQL &= "  `prazo_medio` double DEFAULT NULL, "
        strSQL &= "  `quantidade_maior` double DEFAULT NULL, "
        strSQL &= "  `valor` double DEFAULT NULL "
        strSQL &= ") ENGINE=InnoDB DEFAULT CHARSET=latin1; "
        classMySQL.Executar(strSQL, True, True, 0)

        ' The Ressarcir button is disabled while the table is rebuilt. Nothing in this method
        ' enables it again.
        tsbRessarcir.Enabled = False

        ' Each call passes, in order: classification code (empty when none), description, article,
        ' standard text, type code, limit as a string, area "U"/"R" or empty, group "A"/"B" or
        ' empty, and the report order. Unchecked, the full regulatory texts keep the articles in
        ' sequence, 1 to 28.
        If Not chkModAneel.Checked Then
            GravaQuantidadesProtocolo("", "Prazo máximo para informar ao interessado o resultado da análise do projeto após sua apresentação.", "art. 27-B", "30 dias", "DU", "30", "", "", 1)
            GravaQuantidadesProtocolo("", "Prazo máximo para reanálise do projeto quando de reprovação por falta de informação da distribuidora na análise anterior.", "art. 27-B", "10 dias", "DU", "10", "", "", 2)
            GravaQuantidadesProtocolo("30.01.01", "Prazo máximo de vistoria de unidade consumidora, localizada em área urbana.", "art. 30", "3 dias úteis", "DU", "3", "U", "", 3)
            GravaQuantidadesProtocolo("30.01.01", "Prazo máximo de vistoria de unidade consumidora, localizada em área rural.", "art. 30", "5 dias úteis", "DU", "5", "R", "", 4)
            GravaQuantidadesProtocolo("30.01", "Prazo máximo de ligação de unidade consumidora do grupo B, localizada em área urbana, a partir da data da aprovação das instalações.", "art. 31", "2 dias úteis", "DU", "2", "U", "B", 5)
            GravaQuantidadesProtocolo("30.01", "Prazo máximo de ligação de unidade consumidora do grupo B, localizada em área rural, a partir da data da aprovação das instalações.", "art. 31", "5 dias úteis", "DU", "5", "R", "B", 6)
            GravaQuantidadesProtocolo("30.01", "Prazo máximo de ligação de unidade consumidora do grupo A, a partir da data da aprovação das instalações.", "art. 31", "7 dias úteis", "DU", "7", "", "A", 7)
            GravaQuantidadesProtocolo("", "Prazo máximo para elaborar os estudos, orçamentos e projetos e informar ao interessado, por escrito, quando da necessidade de realização de obras para viabilização do fornecimento.", "art. 32", "30 dias", "DC", "30", "", "", 8)
            GravaQuantidadesProtocolo("", "Prazo máximo de conclusão das obras, na rede de distribuição aérea de tensão secundária, incluindo a instalação ou substituição de posto de transformação.", "art.34", "60 dias", "DC", "60", "", "", 9)
            GravaQuantidadesProtocolo("", "Prazo máximo de conclusão das obras com dimensão de até 1 (um) quilômetro na rede de distribuição aérea de tensão primária, incluindo nesta distância a complementação de fases na rede existente e as obras do inciso I do art. 34.", "art.34", "120 dias", "DC", "120", "", "", 10)
            ' The standard follows the distributor's schedule, so the limit passed is "0" and not
            ' a day count.
            GravaQuantidadesProtocolo("", "Prazo máximo de conclusão das obras não abrangidas nos incisos I e II do art. 34.", "art.34", "Cronograma da distribuidora", "DC", "0", "", "", 11)
            GravaQuantidadesProtocolo("", "Prazo máximo para informar ao interessado o resultado do comissionamento das obras após sua solicitação.", "art.37", "30 dias", "DC", "30", "", "", 12)
            GravaQuantidadesProtocolo("", "Prazo máximo para novo comissionamento das obras quando de reprovação por falta de informação da distribuidora no comissionamento anterior.", "art.37", "10 dias", "DC", "10", "", "", 13)
            GravaQuantidadesProtocolo("30.10", "Prazo máximo para substituição do medidor e demais equipamentos de medição após a data de constatação da deficiência, com exceção para os casos previstos no art. 72.", "art. 115", "30 dias", "DC", "30", "", "", 14)
            GravaQuantidadesProtocolo("", "Prazo máximo para comunicar, por escrito, o resultado da reclamação ao consumidor referente à discordância em relação à cobrança ou devolução de diferenças apuradas.", "art. 133", "15 dias", "DC", "15", "", "", 15)
            GravaQuantidadesProtocolo("30.07", "Prazo máximo para o atendimento de solicitações de aferição dos medidores e demais equipamentos de medição.", "art. 137", "30 dias", "DC", "30", "", "", 16)
            GravaQuantidadesProtocolo("", "Prazo máximo para religação, sem ônus para o consumidor, quando constatada a suspensão indevida do fornecimento.", "art. 176", "4 horas", "HS", "4", "", "", 17)
            GravaQuantidadesProtocolo("30.02.01", "Prazo máximo de atendimento a pedidos de religação para unidade consumidora localizada em área urbana, quando cessado o motivo da suspensão.", "art. 176", "24 horas", "HS", "24", "U", "", 18)
            GravaQuantidadesProtocolo("30.02.01", "Prazo máximo de atendimento a pedidos de religação para unidade consumidora localizada em área rural, quando cessado o motivo da suspensão.", "art. 176", "48 horas", "HS", "48", "R", "", 19)
            GravaQuantidadesProtocolo("30.02.02", "Prazo máximo de atendimento a pedidos de religação de urgência em área urbana, quando cessado o motivo da suspensão.", "art. 176", "4 horas", "HS", "4", "U", "", 20)
            GravaQuantidadesProtocolo("30.02.02", "Prazo máximo de atendimento a pedidos de religação de urgência em área rural, quando cessado o motivo da suspensão.", "art. 176", "8 horas", "HS", "8", "R", "", 21)
            GravaQuantidadesProtocolo("20", "Prazo máximo para solução de reclamação do consumidor, observando-se as condições específicas e os prazos de execução de cada situação, sempre que previstos em normas e regulamentos editados pelo Poder Concedente e pela ANEEL, com exceção das reclamações que implicarem realização de visita técnica ao consumidor ou avaliação referente à danos não elétricos reclamados.", "art. 197", "5 dias úteis", "DU", "5", "", "", 22)
            GravaQuantidadesProtocolo("20", "Prazo máximo para solução de reclamação, nas situações onde seja necessária a realização de visita técnica ao consumidor.", "art. 197", "15 dias", "DC", "15", "", "", 23)
            GravaQuantidadesProtocolo("", "Prazo máximo para informar por escrito ao consumidor a relação de todos os seus atendimentos comerciais.", "art. 199", "30 dias", "DC", "30", "", "", 24)
            GravaQuantidadesProtocolo("20.08", "Prazo máximo para verificação de equipamento em processo de ressarcimento de dano elétrico.", "art. 206", "10 dias", "DC", "10", "", "", 25)
            GravaQuantidadesProtocolo("20.08", "Prazo máximo para verificação de equipamento utilizado no acondicionamento de alimentos perecíveis ou de medicamentos em processo de ressarcimento de dano elétrico.", "art. 206", "1 dia útil", "DU", "1", "", "", 26)
            GravaQuantidadesProtocolo("20.08", "Prazo máximo para informar ao consumidor o resultado da solicitação de ressarcimento por meio de documento padronizado e do meio de comunicação escolhido, contados a partir da data da verificação ou, na falta desta, a partir da data da solicitação de ressarcimento.", "art. 207", "15 dias", "DC", "15", "", "", 27)
            GravaQuantidadesProtocolo("20.08", "Prazo máximo para efetuar o ressarcimento por meio do pagamento em moeda corrente, conserto ou substituição do equipamento danificado, contados do vencimento do prazo disposto no art. 207 ou da resposta, o que ocorrer primeiro.", "art. 208", "20 dias", "DC", "20", "", "", 28)
        Else
            GravaQuantidadesProtocolo("", "Análise de Projeto", "art. 27-B", "30 dias", "DU", "30", "", "", 1)
            GravaQuantidadesProtocolo("", "Reanálise do projeto", "art. 27-B", "10 dias", "DU", "10", "", "", 2)
            GravaQuantidadesProtocolo("30.01.01", "Vistoria, UC, área urbana.", "art. 30", "3 dias úteis", "DU", "3", "U", "", 3)
            GravaQuantidadesProtocolo("30.01.01", "Vistoria, UC, área rural.", "art. 30", "5 dias úteis", "DU", "5", "R", "", 4)
            GravaQuantidadesProtocolo("30.01", "Ligação, UC, grupo B, área urbana.", "art. 31", "2 dias úteis", "DU", "2", "U", "B", 5)
            GravaQuantidadesProtocolo("30.01", "Ligação, UC, grupo B, área rural", "art. 31", "5 dias úteis", "DU", "5", "R", "B", 6)
            GravaQuantidadesProtocolo("30.01", "Ligação, UC, grupo A.", "art. 31", "7 dias úteis", "DU", "7", "", "A", 7)
            GravaQuantidadesProtocolo("", "Elaborar os estudos, orçamentos e projetos e informar ao interessado.", "art. 32", "30 dias", "DC", "30", "", "", 8)
            GravaQuantidadesProtocolo("30.10", "Substituição de medidor/equipamentos de medição com deficiência.", "art. 115", "30 dias", "DC", "30", "", "", 9)
            GravaQuantidadesProtocolo("", "Tratar reclamação sobre cobrança / devolução de diferenças apuradas.", "art. 133", "15 dias", "DC", "15", "", "", 10)
            GravaQuantidadesProtocolo("30.07", "Aferição dos medidores / equipamentos de medição.", "art. 137", "30 dias", "DC", "30", "", "", 11)
            GravaQuantidadesProtocolo("", "Religação, suspensão indevida.", "art. 176", "4 horas", "HS", "4", "", "", 12)
            GravaQuantidadesProtocolo("30.02.01", "Religação, área urbana.", "art. 176", "24 horas", "HS", "24", "U", "", 13)
            GravaQuantidadesProtocolo("30.02.01", "Religação, área rural.", "art. 176", "48 horas", "HS", "48", "R", "", 14)
            GravaQuantidadesProtocolo("30.02.02", "Religação de urgência, área urbana.", "art. 176", "4 horas", "HS", "4", "U", "", 15)
            GravaQuantidadesProtocolo("30.02.02", "Religação de urgência, área rural.", "art. 176", "8 horas", "HS", "8", "R", "", 16)
            GravaQuantidadesProtocolo("20", "Solução de reclamação, caso geral.", "art. 197", "5 dias úteis", "DU", "5", "", "", 17)
            GravaQuantidadesProtocolo("20", "Solução de reclamação, com visita técnica.", "art. 197", "15 dias", "DC", "15", "", "", 18)
            GravaQuantidadesProtocolo("", "Prestar informação sobre os atendimentos comerciais.", "art. 199", "30 dias", "DC", "30", "", "", 19)
            GravaQuantidadesProtocolo("20.08", "Verificação de equipamento, ressarcimento de dano elétrico.", "art. 206", "10 dias", "DC", "10", "", "", 20)
            GravaQuantidadesProtocolo("20.08", "Verif. de equip., acond. de alimentos perecíveis/medicamentos, ressarcimento de dano elétrico.", "art. 206", "1 dia útil", "DU", "1", "", "", 21)
            GravaQuantidadesProtocolo("20.08", "Resultado da solicitação de ressarcimento.", "art. 207", "15 dias", "DC", "15", "", "", 22)
            GravaQuantidadesProtocolo("20.08", "Efetuar o ressarcimento de danos.", "art. 208", "20 dias", "DC", "20", "", "", 23)
            GravaQuantidadesProtocolo("", "Conclusão das obras, na rede tensão secundária.", "art.34", "60 dias", "DC", "60", "", "", 24)
            GravaQuantidadesProtocolo("", "Conclusão das obras de até 1 km na rede de tensão primária.", "art.34", "120 dias", "DC", "120", "", "", 25)
            GravaQuantidadesProtocolo("", "Conclusão das obras não abrangidas nos incisos I e II do art. 34.", "art.34", "Cronograma da distribuidora", "DC", "0", "", "", 26)
            GravaQuantidadesProtocolo("", "Comissionamento das obras.", "art.37", "30 dias", "DC", "30", "", "", 27)
            GravaQuantidadesProtocolo("", "Novo comissionamento quando de reprovação.", "art.37", "10 dias", "DC", "10", "", "", 28)
        End If

        If booExportar Then
            ' Writes the sheet as semicolon-delimited text to the chosen folder.
            exc_arq.SaveCsv(pCaminhoCsv & "\" & pNomeArquivo, GemBox.Spreadsheet.CsvType.SemicolonDelimited)
            ' Reads the file back and rewrites it with Encoding.UTF8. File.WriteAllText then
            ' writes a UTF-8 byte-order mark ahead of the accented header text.
            File.WriteAllText(pCaminhoCsv & "\" & pNomeArquivo, File.ReadAllText(pCaminhoCsv & "\" & pNomeArquivo), System.Text.Encoding.UTF8)
            ' Clears the flag so that the next run of this method prints unless export is chosen
            ' again.
            booExportar = False
            MsgBox("Arquivo CSV gerado com sucesso!", vbInformation, classPrincipal.pstrSistema)
        Else
            ' Reads the rows in ordem, so the report follows the order values passed to
            ' GravaQuantidadesProtocolo.
            strSQL = "SELECT * "
            strSQL &= "FROM tmp_relatorio_atendimento ORDER BY `ordem` ASC"
            If classMySQL.Consultar(strSQL, rst, True, True) Then
                If rst.RecordCount > 0 Then
                    Try
                        ' The .rpt file is loaded from the rel folder beside the executable.
                        cryRpt.Load(My.Application.Info.DirectoryPath & "\rel\RelQualidadeAtendimento.rpt")
                    Catch exc As Exception
                        ' When the layout is missing, the recordset and the wait form are closed
                        ' here, because Exit Sub skips the closing code at the end.
                        MsgBox("Não foi possível localizar o arquivo `RelQualidadeAtendimento.rpt`!" & exc.Message, MsgBoxStyle.Critical)
                        rst.Close()
                        frm.Close()
                        Exit Sub
                    End Try
                    ' The open ADODB recordset becomes the report's data. The header subreport
                    ' gets its own data set, titled with the report name and the full period from
                    ' pDataIni to pDataFim.
                    cryRpt.SetDataSource(rst)
                    cryRpt.Subreports("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("Anexo III - Relatório da Qualidade do Atendimento Comercial", "Período de " & Format(pDataIni, "dd/MM/yyyy HH:mm:ss") & " até " & Format(pDataFim, "dd/MM/yyyy HH:mm:ss"), ""))

                    Dim frmRelatorio As New Apoio.UI.frmRelatorio
                    ' The viewer receives the loaded document and is shown without blocking, owned
                    ' by this form.
                    frmRelatorio.cryRpt = cryRpt
                    frmRelatorio.Show(Me)
                Else
                    MsgBox("Sem registros para imprimir!", vbExclamation)
                End If
            Else
                MsgBox("Erro ao consultar!", vbCritical)
            End If
            rst.Close()
        End If

        frm.Close()
    End Sub

    Private Sub tsbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImprimir.Click
        ' The print button goes through ImprimirNovo, not through Imprimir above.
        ImprimirNovo()
    End Sub

    ''' <summary>
    ''' Warns about unsent reimbursement months when the form closes. e.Cancel is never set, so the
    ''' warning never stops the close.
    ''' </summary>
    Private Sub frmRelatorioAnexo3QualidadeAtendimento_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim pRessrcimentosNaoEnviados As String

        pRessrcimentosNaoEnviados = BuscaRessarcimentosNaoEnviados()

        If pRessrcimentosNaoEnviados.Trim <> "" Then
            MsgBox(pRessrcimentosNaoEnviados, vbExclamation, classPrincipal.strTituloMensagem)
        End If
    End Sub

    ''' <summary>
    ''' Icon = Owner.Icon needs the form to be shown with an owner. The picker starts on the first
    ''' day of the current month by the database server's clock.
    ''' </summary>
    Private Sub frmRelQualidadeAtendimento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frm As New Apoio.UI.frmAguarde
        Dim strMsg As String = ""
        Dim pNaoEnviados As String = ""
        Dim strSQL As String = ""
        Dim rst As New ADODB.Recordset
        Dim pDataHora As DateTime = classPrincipal.GetDataHoraMySQL()

        frm.Show(Me)
        Icon = Owner.Icon

        dtpMesAno.Value = DateSerial(pDataHora.Year, pDataHora.Month, 1)

        ' The unsent months are read before the CREATE TABLE below. On the very first run the
        ' table does not exist yet, and the result is "".
        pNaoEnviados = BuscaRessarcimentosNaoEnviados()

        ' Permanent table of reimbursements per month. Its key (anomes, id_consumidor, id_uc,
        ' sequencia_os) allows one row per month, consumer, unit and order-sequence, and
        ' enviado/data_envio mark whether the row has been sent.
        strSQL = "CREATE TABLE IF NOT EXISTS `anexoiii_ressarcimento`("
        strSQL &= "  `anomes`                int(6)  NOT NULL DEFAULT '0',"
        strSQL &= "  `id_consumidor`         int(11) NOT NULL DEFAULT '0',"
        strSQL &= "  `id_uc`                 int(11) NOT NULL DEFAULT '0',"
        strSQL &= "  `sequencia_os`          bigint(1) NOT NULL DEFAULT '0',"
        strSQL &= "  `cons_id`               int(11) NOT NULL DEFAULT '0',"
        strSQL &= "  `unid_id`               int(11) NOT NULL DEFAULT '0',"
        strSQL &= "  `zona`                  varchar(3) NOT NULL DEFAULT '000',"
        strSQL &= "  `livro`                 varchar(2) NOT NULL DEFAULT '00',"
        strSQL &= "  `conta`                 varchar(6) NOT NULL DEFAULT '000000',"
        strSQL &= "  `id_codigo`             bigint(20) NOT NULL DEFAULT '0',"
        strSQL &= "  `descricao`             varchar(255) DEFAULT '',"
        strSQL &= "  `valor`                 double NOT NULL DEFAULT '0.00',"
        strSQL &= "  `referencia`            varchar(255) NOT NULL DEFAULT '',"
        strSQL &= "  `id_usuario`            bigint(20) DEFAULT NULL,"
        strSQL &= "  `data_hora_usuario`     datetime DEFAULT NULL,"
        strSQL &= "  `id_class_comercial`    varchar(10) DEFAULT NULL,"
        strSQL &= "  `descr_class_comercial` varchar(255) DEFAULT NULL,"
        strSQL &= "  `protocolo`             bigint(20) NOT NULL DEFAULT '0',"
        strSQL &= "  `sub_protocolo`         int(11) NOT NULL DEFAULT '0',"
        strSQL &= "  `enviado`               tinyint(1) NOT NULL DEFAULT '0',"
        strSQL &= "  `data_envio`            datetime DEFAULT NULL,"
        strSQL &= "PRIMARY KEY(`anomes`,`id_consumidor`,`id_uc`,`sequencia_os`),"
        strSQL &= "KEY keycons_id (`cons_id`),"
        strSQL &= "KEY keyunid_id (`unid_id`),"
        strSQL &= "KEY keyzona (`zona`),"
        strSQL &= "KEY keylivro (`livro`),"
        strSQL &= "KEY keyconta (`conta`),"
        strSQL &= "KEY keyid_codigo (`id_codigo`),"
        strSQL &= "KEY keyenviado (`enviado`)"
        strSQL &= ")ENGINE=InnoDB DEFAULT CHARSET=latin1;"
        ' Runs directly on the ADODB connection instead of through classMySQL.Executar.
        classMySQL.dbConnection.Execute(strSQL)

        ' The session table must exist and be filled before the grid reads model 414 from it.
        CriaTabelaTemporaria()
        CarregaDataGridView(414)

        frm.Close()

        ' The message is shown only after the wait form closes. It adds the steps for handling the
        ' pending months: pick the month, search, then reimburse.
        If pNaoEnviados.Trim <> "" Then
            MsgBox(pNaoEnviados & vbNewLine & vbNewLine & "1) Informe o mês e ano indicado acima." & vbNewLine & "2) Clique em pesquisar." & vbNewLine & "3) Clique em ressarcir.", vbExclamation, classPrincipal.strTituloMensagem)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the session table tmp_relatorio_atendimento and copies every row of anexoiii into
    ''' it. Both drops come first, so the CREATE without IF NOT EXISTS cannot fail on a leftover
    ''' table. The city combo is loaded at the end.
    ''' </summary>
    Private Sub CriaTabelaTemporaria()
        Dim pCampos As String = ""
        Dim strSQL As String = ""
        Dim pRecordset As New ADODB.Recordset

        classMySQL.Executar("DROP TEMPORARY TABLE IF EXISTS `tmp_relatorio_atendimento` ", True, True, 0)
        classMySQL.dbConnection.Execute("DROP TABLE IF EXISTS `tmp_relatorio_atendimento` ")

        ' id_modelo defaults to 414, the model the grid shows on load. When anexoiii leaves
        ' id_modelo out, copied rows fall into that model.
        strSQL = "CREATE TEMPORARY TABLE `tmp_relatorio_atendimento` ("
        strSQL &= "  `id` int(11) NOT NULL AUTO_INCREMENT,"
        strSQL &= "  `id_modelo` int(11) NOT NULL DEFAULT '414',"
        strSQL &= "  `id_classificacao_comercial` varchar(10) NOT NULL DEFAULT '',"
        strSQL &= "  `descricao` text,"
        strSQL &= "  `artigo` varchar(10) DEFAULT '',"
        strSQL &= "  `padrao` varchar(30) DEFAULT '',"
        strSQL &= "  `tipo_padrao` char(2) DEFAULT '',"
        strSQL &= "  `prazo` char(3) DEFAULT '',"
        strSQL &= "  `ti` char(1) DEFAULT '',"
        strSQL &= "  `grupo` char(1) DEFAULT '',"
        strSQL &= "  `ordem` int(11) NOT NULL DEFAULT '0',"
        strSQL &= "  `quantidade` double DEFAULT NULL, "
        strSQL &= "  `prazo_medio` double DEFAULT NULL, "
        strSQL &= "  `quantidade_maior` double DEFAULT NULL, "
        strSQL &= "  `valor` double DEFAULT NULL, "
        strSQL &= "  PRIMARY KEY (`id`),"
        strSQL &= "  KEY `idx_id_classificacao_comercial` (`id_classificacao_comercial`),"
        strSQL &= "  KEY `idx_ordem` (`ordem`),"
        strSQL &= "  KEY `idx_id_modelo` (`id_modelo`)"
        strSQL &= ") ENGINE=InnoDB DEFAULT CHARSET=latin1"
        classMySQL.dbConnection.Execute(strSQL)

        strSQL = "SELECT * FROM `anexoiii` "

        If classMySQL.Consultar(strSQL, pRecordset, True, True) Then
            With pRecordset
                If .State = ObjectStateEnum.adStateOpen Then
                    'Verifica quantidade de registros
                    If .RecordCount > 0 Then
                        'Cria string com lista de campos
                        pCampos = ""
                        ' The column list is taken from anexoiii's own fields, with commas only
                        ' between names; fields id and descricao give "id,descricao". Every
                        ' anexoiii column must also exist in this table, or the INSERT fails.
                        For i = 0 To .Fields.Count - 1
                            pCampos &= If(pCampos.Trim <> "", ",", "") & .Fields(i).Name
                        Next

                        ' Copies with INSERT ... SELECT on the server instead of row by row. With
                        ' no rows in anexoiii, the copy is skipped and the table stays empty.
                        strSQL = "INSERT INTO `tmp_relatorio_atendimento` (" & pCampos & ") (SELECT " & pCampos & " FROM `anexoiii`) "
                        classMySQL.dbConnection.Execute(strSQL)
                    End If

                    .Close()
                End If
            End With
        End If

        CarregaComboCidade()

    End Sub

    Private Sub tsbExportar_Click(sender As Object, e As EventArgs) Handles tsbExportar.Click
        Exportar()
    End Sub

    ''' <summary>
    ''' Starts a fresh workbook in exc_arq with one sheet, and writes the 21 column titles into row
    ''' 0, columns 0 to 20. It then asks for the export folder. On OK it sets pCaminhoCsv and stores
    ''' that folder in the current user's registry. pNomeArquivo is set before the dialog either
    ''' way.
    ''' </summary>
    Private Sub CriaCabecalhoCsv()
        Dim strPadrao As Object

        exc_arq = New GemBox.Spreadsheet.ExcelFile
        exc_arq.Worksheets.Add("Plan1")

        exc_arq.Worksheets("Plan1").Cells(0, 0).Value = "Código"
        exc_arq.Worksheets("Plan1").Cells(0, 1).Value = "Tipo"
        exc_arq.Worksheets("Plan1").Cells(0, 2).Value = "Prazo"
        exc_arq.Worksheets("Plan1").Cells(0, 3).Value = "Região"
        exc_arq.Worksheets("Plan1").Cells(0, 4).Value = "Nome"
        exc_arq.Worksheets("Plan1").Cells(0, 5).Value = "Cidade"
        exc_arq.Worksheets("Plan1").Cells(0, 6).Value = "Sequência"
        exc_arq.Worksheets("Plan1").Cells(0, 7).Value = "Protocolo"
        exc_arq.Worksheets("Plan1").Cells(0, 8).Value = "Zona"
        exc_arq.Worksheets("Plan1").Cells(0, 9).Value = "Livro"
        exc_arq.Worksheets("Plan1").Cells(0, 10).Value = "Conta"
        exc_arq.Worksheets("Plan1").Cells(0, 11).Value = "Grupo"
        exc_arq.Worksheets("Plan1").Cells(0, 12).Value = "Solicitação"
        exc_arq.Worksheets("Plan1").Cells(0, 13).Value = "Conclusão"
        exc_arq.Worksheets("Plan1").Cells(0, 14).Value = "Dia Rea"
        exc_arq.Worksheets("Plan1").Cells(0, 15).Value = "Pri Vis"
        exc_arq.Worksheets("Plan1").Cells(0, 16).Value = "Seg Vis"
        exc_arq.Worksheets("Plan1").Cells(0, 17).Value = "EUSD"
        exc_arq.Worksheets("Plan1").Cells(0, 18).Value = "PP"
        exc_arq.Worksheets("Plan1").Cells(0, 19).Value = "PV"
        ' Only the title text of the last column is written here. No formula is placed in the
        ' cell.
        exc_arq.Worksheets("Plan1").Cells(0, 20).Value = "((EUSD / 730) * (PV / PP)) * 100"

        'Busca o caminho do CSV no registro de configuração
        strPadrao = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\WELDAVIK", "CaminhoCsvQualidade", "")
        ' The folder saved last time is pre-selected. When nothing was saved, GetValue returns the
        ' "" default and the dialog keeps its own starting folder.
        If strPadrao <> "" Then
            sfd.SelectedPath = strPadrao
        End If

        ' The file name carries the database server's time as yyyyMMddHHmmss, so each export gets
        ' a new file rather than overwriting the last one.
        pNomeArquivo = "QualidadeAtendimento_" & Format(classPrincipal.GetDataHoraMySQL(), "yyyyMMddHHmmss") & ".csv"
        ' After Cancel the path is left empty and nothing is stored, so the export is abandoned.
        If sfd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            pCaminhoCsv = ""
            Exit Sub
        End If
        pCaminhoCsv = sfd.SelectedPath

        ' SetValue creates the key if it is missing.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELDAVIK", "CaminhoCsvQualidade", pCaminhoCsv)
    End Sub

    ''' <summary>
    ''' Shows the rows of one model of the working table (414, or 1 for the ANEEL model), in report
    ''' order. The ordem column is read by the double-click detail.
    ''' </summary>
    Private Sub CarregaDataGridView(ByVal pIdModelo As Integer)
        ' The ? placeholder is bound to pIdModelo by ExecutarParametros. The recordset is turned
        ' into a DataTable and bound to the grid, replacing what it showed before.
        dwgResultado.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros("SELECT `ordem`, `descricao`, `artigo`, `padrao`, `quantidade`, `prazo_medio`, `quantidade_maior`, `valor` FROM `tmp_relatorio_atendimento` WHERE `id_modelo` = ? ORDER BY `ordem`", pIdModelo))
    End Sub

    ''' <summary>
    ''' Names the months that still hold reimbursements not sent (enviado = 0), or returns "" when
    ''' there are none. Before the table is first created the query fails quietly and gives "".
    ''' </summary>
    Private Function BuscaRessarcimentosNaoEnviados() As String
        Dim rst As New ADODB.Recordset
        Dim strMeses As String = ""

        ' Each distinct month is read in ascending anomes order. The names are joined with ", ".
        If classMySQL.Consultar("SELECT DISTINCT `anomes` FROM `anexoiii_ressarcimento` WHERE `enviado` = 0 ORDER BY `anomes`", rst, False, False) Then
            Do While Not rst.EOF
                ' anomes is read as its six-digit text, last two digits first. For example, 123456
                ' is shown as "56/1234".
                strMeses &= If(strMeses <> "", ", ", "") & Strings.Right(rst.Fields("anomes").Value.ToString, 2) & "/" & Strings.Left(rst.Fields("anomes").Value.ToString, 4)
                rst.MoveNext()
            Loop
            rst.Close()
        End If

        ' An empty list returns "". Callers test this with Trim to decide whether to show the
        ' warning.
        If strMeses = "" Then Return ""
        Return "Existem ressarcimentos não enviados no(s) mês(es): " & strMeses & "."
    End Function

End Class
