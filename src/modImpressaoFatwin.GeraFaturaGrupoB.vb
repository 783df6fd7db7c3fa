Imports Modulos.classPrincipal
Imports Modulos.classMySQL

Partial Module modImpressaoFatwin

    ''' <summary>
    ''' Fills temp_fatura for this workstation from the invoices selected and opens a print preview
    ''' of it. With adblNumNf &gt; 0, one invoice is chosen by number and reference month
    ''' (astrMesAno as MM/YYYY). Otherwise pCriterio filters the invoices. aintSegVia 1 heads the
    ''' message with "SEGUNDA VIA", 2 with the demonstrative notice, and any other value adds no
    ''' heading. aintBarras 1 selects the "_barras" layout, and a negative value skips the
    ''' consumption subreport.
    ''' </summary>
    Public Sub GeraFaturaGrupoB_Eflul(ByVal aintSegVia As Integer,
                                      ByVal adblNumNf As Double,
                                      ByVal astrMesAno As String,
                                      ByVal pFormOrigem As System.Windows.Forms.Form,
                                      Optional ByVal aintBarras As Integer = 0,
                                      Optional ByVal pCriterio As String = "")

        ' Most of these locals are reassigned from the current invoice row on every pass of the
        ' loop below. The ones read after the loop are intConjugeFatura, strNomeConjuge and the
        ' loop counter i. The conjugal pair therefore reflects whichever invoice the recordset
        ' delivered last, not any particular one.
        Dim strEmpresa As String
        ' Holds the layout file name that LeConfig returns for FATURA_MODELO_GRUPOB, possibly
        ' rewritten to the _barras variant. The same text is used both to build the load path
        ' under the rel folder and inside the load-failure message.
        Dim strModelo As String
        ' The invoice number is kept as a Double, like adblNumNf. It is passed to MontaCodBarras
        ' when the barcode must be built, and it is written unquoted as the numnf value after any
        ' decimal comma is swapped for a dot.
        Dim dblNUMNF As Double
        Dim strNumNf As String
        Dim dblCfop As Double
        ' Zona, livro and conta are kept as text and default to "0" when empty. Together they
        ' identify the account in RefazConsumos, MontaCodBarras, the pending-bill UPDATE joins and
        ' the consumption subreport query, so the three must stay consistent across all of those
        ' uses.
        Dim strZona As String
        Dim strLivro As String
        Dim strConta As String
        Dim strRota As String
        ' Holds the invoice's unid_id, read from the faturas side rather than from the joined
        ' unit. It feeds RefazConsumos and MaiorMenorMediaConsumos and is written to
        ' temp_fatura.unid_id. The subreport query later reads that column back from the first
        ' temp row.
        Dim lngUnidb_Id As Long
        Dim lngClasseId As Long
        Dim dblValorTot As Double
        Dim dblValorLiq As Double
        Dim strCodClas As String
        Dim dtDataVenc As Date
        Dim strBanident As String
        Dim strBancoFatur As String
        ' Starts empty and then takes each invoice's mesano text unchanged. It is handed to
        ' MontaCodBarras when a barcode is built and stored in temp_fatura.mesano, which the
        ' pending-bill UPDATE compares against each consumos slot.
        Dim strMesAno As String = ""
        ' Holds the caller's reference month for the tariff-flag lookup. It also refills
        ' astrMesAno in the class-9 notice check, so both places see the same MM/YYYY text.
        Dim strMesAnoFT As String = ""
        Dim lngMesAnoRef As Long ' mesano de referencia de 6 digitos (YYYYMM)
        Dim lngMesAnoFat As Long ' mesano de faturamento de 6 digitos (YYYYMM)
        ' Each date defaults to 1900-01-01 when its field is empty, and each is written to
        ' temp_fatura as yyyy-MM-dd. The last two also drive the day count used for the per-day
        ' averages.
        Dim datDataApr As Date
        Dim datDataEm As Date
        Dim datDataProxLeit As Date
        Dim datDataLeit As Date
        Dim datDataLeitAnt As Date
        Dim strFase As String
        Dim strTa As String
        Dim strTensao As String
        Dim strHashCode As String
        ' The trimmed itensserv text is the only input for every BuscaVlrItem and BuscaRefItem
        ' call on a row. Every reading, consumption, indicator and tax figure below is pulled from
        ' it by a fixed item code.
        Dim strItensServ As String
        ' Trimmed itensimp text copied as-is into the itensImp column. Apart from the TextoSql
        ' escaping it is not parsed or changed here.
        Dim strItensImp As String
        ' Read as text with a "0" default and then converted to Long. Only a value above zero adds
        ' the NSU line to the bill message, so 0, a negative number or an empty field all produce
        ' a message without it.
        Dim lngNsu As Long
        Dim strCodBarra As String
        Dim strDVCodBarra As String
        ' The region defaults to "U" and is trimmed. Its only use is the " (RURAL)" suffix test on
        ' the class description.
        Dim strUnidb_Regiao As String
        Dim strClasse_Descricao As String
        Dim strUnidb_Num_Med As String
        Dim dblUnidb_Const_med As Double
        Dim strUnidb_Cpf_Cnpj As String
        Dim strUnidb_Insc As String
        Dim strUnidb_Rg As String
        Dim strUnidb_Agenc As String
        Dim strUnidb_Cc As String
        Dim strUnidb_Nome As String
        Dim strUnidb_Cidade As String
        Dim strUnidb_Distrito As String
        Dim strUnidb_Bairro As String
        Dim strUnidb_End As String
        Dim strUnidb_Numero As String
        Dim strUnidb_Complement As String
        Dim strUnidb_Cep As String
        Dim strUnidb_Uf As String
        Dim strUnidb_Lote As String
        Dim strUnidb_Quadra As String
        ' The delivery flag is converted to Long with a 0 default. It is written unquoted into the
        ' entrega column, unlike most neighbouring address fields, which are quoted text.
        Dim lngUnidb_Entrega As Long
        Dim strUnidb_Cid_Entrega As String
        Dim strUnidb_Dis_Entrega As String
        Dim strUnidb_Bai_Entrega As String
        Dim strUnidb_End_Entrega As String
        Dim strUnidb_Num_Entrega As String
        Dim strUnidb_Compl_Entrega As String
        Dim strUnidb_Cep_Entrega As String
        Dim strUnidb_Uf_Entrega As String
        Dim strUnidb_Qua_Entrega As String
        Dim strUnidb_Lot_Entrega As String
        Dim strUnidb_Grupo As String
        Dim lngUnidb_Unid_Id As Long
        Dim lngUnidb_Cons_Id As Long
        Dim strConsumidor_Nome As String
        Dim strConsumidor_Cep As String
        Dim strConsumidor_Uf As String
        Dim strConsumidor_Cgc As String
        Dim strConsumidor_Insc As String
        Dim strConsumidor_Rg As String
        ' The configured message is read once before the loop and shared by every invoice row. Per
        ' row it is replaced by occurrence text when that exists, and it follows any copy heading
        ' and NSU line.
        Dim strMensagem As String
        Dim dblLeitura As Double
        Dim dblLeituraAnt As Double
        Dim dblConsFaturado As Double
        Dim dblConsLido As Double
        Dim dblConsResiduo As Double
        Dim curvlrConsumo As Double
        ' Declared Long because DateDiff with the "d" interval returns a whole number of days. It
        ' is also written unquoted into diasconsumo, so no decimal separator can appear.
        Dim iTotalDiasMes As Long
        Dim dblvlrMedDias As Double
        Dim dblLeiturasMedia As Double
        ' These five values and the two month labels go to MaiorMenorMediaConsumos with the unit,
        ' the cons id and the read consumption. They are then written to maiorconsumo through
        ' mediaconsumo3meses in that order.
        Dim dblMaiorConsumo As Double
        Dim strMaiorConsumoMes As String = ""
        Dim dblMenorConsumo As Double
        Dim strMenorConsumoMes As String = ""
        Dim dblMedia3Meses As Double
        Dim dblTFLIDias As Double
        Dim dblCIPDias As Double
        Dim dblDEC_META As Double
        Dim dblFEC_META As Double
        Dim dblDIC_META As Double
        Dim dblFIC_META As Double
        Dim dblDMIC_META As Double
        Dim dblDEC_REA As Double
        Dim strINC_REF As String
        Dim dblIRPJ_recolher As Double
        Dim dblPIS_recolher As Double
        Dim dblCSLL_recolher As Double
        Dim dblCOFINS_recolher As Double
        Dim dblEncargos As Double
        Dim dblIRPJ_sumconsud As Double
        Dim dblIRPJ_a_recolher As Double
        Dim dblPIS_a_recolher As Double
        Dim dblCOFINS_a_recolher As Double
        Dim dblICMS_presumido As Double
        Dim dblPIS_presumido As Double
        Dim dblCOFINS_presumido As Double
        Dim dblICMS_consumidor As Double
        Dim dblPIS_consumidor As Double
        Dim dblCOFINS_consumidor As Double
        Dim dblICMS_recolher As Double
        Dim dblPIS_recolher1 As Double
        Dim dblCOFINS_recolher1 As Double
        Dim dblPIS_sumconsud1 As Double
        Dim dblPIS_lido1 As Double
        Dim dblCOFINS_lido1 As Double
        Dim dblPIS_faturado1 As Double
        Dim dblCOFINS_faturado1 As Double
        Dim dblPIS_suspensa1 As Double
        Dim dblCOFINS_suspensa1 As Double
        Dim dblIRPJ_a_recolher1 As Double
        Dim dblPIS_a_recolher1 As Double
        Dim dblIcmssubtitu As Double
        Dim dblIcmsantec As Double
        ' Built fresh for each row from three parts: an optional heading, an optional NSU line,
        ' and either the occurrence text or the configured message. It ends up in the mensagem
        ' column.
        Dim strMensagem_barras As String
        ' Stays 0 unless a single invoice number was given. It is then written quoted into every
        ' tuple of this run.
        Dim lngBandeira As Long
        ' Reset to an empty string at the start of each row so that a notice built for one class-9
        ' invoice does not spill into the next invoice's message.
        Dim strOcorrencia As String
        Dim intConjugeFatura As Integer = 0
        Dim strNomeConjuge As String = ""
        ' Counter for the pending-bill loop. It takes the values 0 through 11 and is concatenated
        ' into the column names valor, datapag and mesano.
        Dim i As Long
        Dim strConsumos As String

        ' Created up front but only loaded once the temp rows exist. If no rows are found it is
        ' never loaded or shown.
        Dim objReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim strComputer As String
        ' Despite its name, this accumulates the VALUES tuples of the INSERT. Each row adds a line
        ' break, "(", its values and "),". The trailing comma of the last tuple is cut before
        ' execution.
        Dim strFileToShow As String = ""
        ' Only rsFatura is created here. rsRel and rsConsumos are created just before the report
        ' queries, after the temp rows have been written and updated.
        Dim rsFatura As New ADODB.Recordset
        Dim rsConsumos As ADODB.Recordset
        Dim rsRel As ADODB.Recordset
        Dim strNomePC As String

        ' Reused in turn for the DELETE, the invoice SELECT, the INSERT column list, each pending
        ' UPDATE, the report SELECT and the consumption SELECT. Each stage starts by reassigning
        ' it, never by appending to the previous statement.
        Dim strSQL As String

        ' The machine name keys every row written to temp_fatura and the later reads and updates
        ' of those rows.
        strNomePC = System.Environment.MachineName()

        ' LeConfig supplies the text for the key FATURA_MESSAGEM, which is checked just below for
        ' blank or "-1".
        strMensagem = LeConfig("FATURA_MENSAGEM")
        ' A blank setting or the value "-1" is treated as no message.
        If Len(Trim(strMensagem)) = 0 Or strMensagem = "-1" Then
            ' With an empty message, the IIf that builds strMensagem_barras contributes nothing
            ' after the heading and NSU line. A normal first copy with no NSU and no occurrence
            ' then has an empty mensagem.
            strMensagem = ""
        End If

        If aintSegVia > 0 Then
        End If

        strNumNf = CStr(adblNumNf)

        ' strMesAnoFT ends up equal to astrMesAno whatever the copy mode. It therefore carries the
        ' caller's MM/YYYY text into the tariff-flag date and the class-9 refill.
        If aintSegVia > 0 Then
            strMesAnoFT = astrMesAno
        Else
            strMesAnoFT = astrMesAno
        End If

        ' The tariff flag is looked up only for a single invoice. It uses the first day of the
        ' month built from strMesAnoFT as "01/MM/YYYY". In criterion mode lngBandeira stays 0 for
        ' every row.
        If adblNumNf > 0 Then
            ' CDate parses "01/MM/YYYY" using the current culture's date order. BuscaBandeira
            ' therefore receives the first day of that month only where the day comes first.
            lngBandeira = BuscaBandeira(CDate("01/" & strMesAnoFT))
        End If

        strSQL = ""
        ' Temp rows are keyed by machine name, so only this workstation's previous print data is
        ' cleared. Other stations printing at the same time keep their rows.
        strSQL = strSQL & "DELETE FROM " & strBD_FatWin & ".`temp_fatura` "
        ' The machine name is trimmed here and in the report query, so rows written with the
        ' untrimmed name still line up with the later reads.
        strSQL = strSQL & "      WHERE `temp_fatura`.`nomemaquina` = """ & Trim(strNomePC) & """ "

        ' The delete must run before the INSERT and the pending UPDATEs. The UPDATEs add to
        ' valorpend and totalpend, so rows left from an earlier run on this machine would
        ' otherwise be summed again and printed alongside the new invoices.
        Executar(strSQL, True, True, 0)
        strSQL = ""
        ' Every selected column gets a prefixed alias: faturas_, classe_, unidb_ or consumidor_.
        ' The loop reads fields only through these aliases, so renaming an alias means changing
        ' the matching Fields call as well.
        strSQL = strSQL & "SELECT " & vbCrLf
        strSQL = strSQL & "       `faturas`.`numnf`           AS `faturas_numnf`        , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`cfop`            AS `faturas_cfop`         , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`zona`            AS `faturas_zona`         , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`livro`           AS `faturas_livro`        , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`conta`           AS `faturas_conta`        , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`agrupa_rota`     AS `faturas_rota`         , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`unid_id`         AS `faturas_unid_id`      , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`cons_id`         AS `faturas_cons_id`      , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`valortot`        AS `faturas_valortot`     , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`valorliq`        AS `faturas_valorliq`     , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`codclas`         AS `faturas_codclas`      , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`datavenc`        AS `faturas_datavenc`     , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`banident`        AS `faturas_banident`     , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`banco_fatur`     AS `faturas_banco_fatur`  , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`mesano`          AS `faturas_mesano`       , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`mesano_ref`      AS `faturas_mesano_ref`   , " & vbCrLf
        ' The column anomes_fat is read under the alias faturas_mesano_fat and later written back
        ' to temp_fatura.anomes_fat. The loop must use the alias, not the column name.
        strSQL = strSQL & "       `faturas`.`anomes_fat`      AS `faturas_mesano_fat`   , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`dataapr`         AS `faturas_dataapr`      , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`dataem`          AS `faturas_dataem`       , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`dataproxleit`    AS `faturas_dataproxleit` , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`dataleit`        AS `faturas_dataleit`     , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`dataleitant`     AS `faturas_dataleitant`  , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`fase`            AS `faturas_fase`         , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`ta`              AS `faturas_ta`           , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`tensao`          AS `faturas_tensao`       , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`codhash`         AS `faturas_codhash`      , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`itensserv`       AS `faturas_itensserv`    , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`nsu`             AS `faturas_nsu`          , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`codbarra`        AS `faturas_codbarra`     , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`dvcodbarra`      AS `faturas_dvcodbarra`   , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`num_med`         AS `faturas_num_med`      , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`const_med`       AS `faturas_const_med`    , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`itensimp`        AS `faturas_itensimp`     , " & vbCrLf
        strSQL = strSQL & "       `faturas`.`dias`            AS `faturas_dias`         , " & vbCrLf
        strSQL = strSQL & "       `classe`.`codigo`           AS `classe_codigo`        , " & vbCrLf
        strSQL = strSQL & "       `classe`.`descricao`        AS `classe_descricao`     , " & vbCrLf
        ' The unidb_ prefix marks columns taken from uc_faturamento. The loop treats them as the
        ' billing unit's data, as opposed to the consum side.
        strSQL = strSQL & "       `uc_faturamento`.`cpf_cnpj`          AS `unidb_cpf_cnpj`       , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`insc`              AS `unidb_insc`           , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`rg`                AS `unidb_rg`             , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`agenc`             AS `unidb_agenc`          , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`cc`                AS `unidb_cc`             , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`nome`              AS `unidb_nome`           , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`cidade`            AS `unidb_cidade`         , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`distrito`          AS `unidb_distrito`       , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`bairro`            AS `unidb_bairro`         , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`end`               AS `unidb_end`            , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`numero`            AS `unidb_numero`         , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`complement`        AS `unidb_complement`     , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`cep`               AS `unidb_cep`            , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`uf`                AS `unidb_uf`             , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`quadra`            AS `unidb_quadra`         , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`lote`              AS `unidb_lote`           , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`entrega`           AS `unidb_entrega`        , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`cid_entrega`       AS `unidb_cid_entrega`    , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`dis_entrega`       AS `unidb_dis_entrega`    , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`bai_entrega`       AS `unidb_bai_entrega`    , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`end_entrega`       AS `unidb_end_entrega`    , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`num_entrega`       AS `unidb_num_entrega`    , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`compl_entrega`     AS `unidb_compl_entrega`  , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`cep_entrega`       AS `unidb_cep_entrega`    , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`uf_entrega`        AS `unidb_uf_entrega`     , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`qua_entrega`       AS `unidb_qua_entrega`    , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`lot_entrega`       AS `unidb_lot_entrega`    , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`ultleit`           AS `unidb_ultleit`        , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`leit`              AS `unidb_leit`           , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`grupo`             AS `unidb_grupo`          , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`regiao`            AS `unidb_regiao`         , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`unid_id`           AS `unidb_unid_id`        , " & vbCrLf
        strSQL = strSQL & "       `uc_faturamento`.`cons_id`           AS `unidb_cons_id`        , " & vbCrLf
        ' conjuge_fatura decides, after the loop, whether the spouse name is passed to the report.
        ' An empty value reads as 0.
        strSQL = strSQL & "       `uc_faturamento`.`conjuge_fatura`    AS `unidb_conjuge_fatura` , " & vbCrLf
        strSQL = strSQL & "       `consum`.`consreg`          AS `consumidor_consreg`   , " & vbCrLf
        strSQL = strSQL & "       `consum`.`nome`             AS `consumidor_nome`      , " & vbCrLf
        ' The spouse name comes from the consumer record. It is only passed to the report when
        ' consumption rows exist for the subreport.
        strSQL = strSQL & "       `consum`.`nome_conjuge`     AS `consumidor_nome_conjuge`, " & vbCrLf
        strSQL = strSQL & "       `consum`.`cep`              AS `consumidor_cep`       , " & vbCrLf
        strSQL = strSQL & "       `consum`.`uf`               AS `consumidor_uf`        , " & vbCrLf
        strSQL = strSQL & "       `consum`.`cgc`              AS `consumidor_cgc`       , " & vbCrLf
        strSQL = strSQL & "       `consum`.`insc`             AS `consumidor_insc`      , " & vbCrLf
        strSQL = strSQL & "       `consum`.`rg`               AS `consumidor_rg`          " & vbCrLf
        ' The three LEFT JOINs keep an invoice even when its unit, consumer or class row is
        ' missing. The joined fields then come back NULL, ToString turns them into "", and the
        ' loop applies its defaults.
        strSQL = strSQL & "   FROM " & strBD_FatWin & ".nf AS `faturas` " & vbCrLf
        ' The unit is matched on uc_faturamento.id, not on the unit's own unid_id column, which is
        ' selected separately as unidb_unid_id.
        strSQL = strSQL & "   LEFT JOIN " & strBD_FatWin & ".`uc_faturamento` ON(`uc_faturamento`.`id` =  `faturas`.`unid_id`) " & vbCrLf
        ' The consumer is matched through consreg against the invoice's cons_id. That is the same
        ' value the loop keeps in lngClasseId and compares with the unit's cons_id.
        strSQL = strSQL & "   LEFT JOIN " & strBD_FatWin & ".`consum` ON(`consum`.`consreg` =  `faturas`.`cons_id`) " & vbCrLf
        ' The class join supplies the description that may receive the " (RURAL)" suffix. Without
        ' a matching class, the description starts empty.
        strSQL = strSQL & "   LEFT JOIN " & strBD_FatWin & ".`classe` ON(`classe`.`codigo` =  `faturas`.`codclas`) " & vbCrLf
        If adblNumNf > 0 Then
            ' astrMesAno is expected as MM/YYYY and is rearranged into the six-digit YYYYMM form
            ' stored in mesano_ref. For example, "MM/YYYY" becomes "YYYYMM" and then a Long.
            strSQL = strSQL & "  WHERE `faturas`.`mesano_ref` = """ & CLng(Right(astrMesAno, 4) & Left(astrMesAno, 2)) & """ " & vbCrLf
            ' The number is concatenated without quotes, so an invoice 1234 with month "MM/YYYY"
            ' gives "AND faturas.numnf = 1234" after the YYYYMM month test.
            strSQL = strSQL & "    AND `faturas`.`numnf` = " & adblNumNf & vbCrLf
        Else
            ' pCriterio is appended as raw SQL after "1 = 1", so it must start with a connective
            ' such as AND, or be empty to select every invoice.
            strSQL = strSQL & "  WHERE 1 = 1 " & pCriterio
        End If

        ' Consultar is expected to open rsFatura. The State test below guards the case where it
        ' leaves the recordset closed.
        Consultar(strSQL, rsFatura, True, True)

        With rsFatura
            ' In ADO a closed recordset has State 0. If the query did not open, nothing is
            ' inserted. The report query then finds no rows for this machine, because the DELETE
            ' already cleared them, and no preview opens.
            If .State > 0 Then
                ' Guarding on a positive count also keeps the trimming of strFileToShow safe. With
                ' no tuples, Left would be asked for a length of -1, which raises an
                ' ArgumentException.
                If .RecordCount > 0 Then
                    ' The column order here is the contract with the per-row value list. segvia
                    ' and nomemaquina come first, so every row carries the copy mode and the
                    ' machine name that the UPDATE and report SELECT filter on.
                    strSQL = "INSERT INTO " & vbCrLf
                    strSQL = strSQL & strBD_FatWin & ".`temp_fatura` ( " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`segvia`                  , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`nomemaquina`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`numnf`                   , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`cfop`                    , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`zona`                    , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`livro`                   , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`conta`                   , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`cons_id`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`unid_id`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`rota`                    , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`valortot`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`valorliq`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`codclas`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`datavenc`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`banident`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`banco_fatur`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`mesano`                  , " & vbCrLf
                    ' mesanoref receives lngMesAnoRef as an unquoted number in YYYYMM form, while
                    ' mesano receives the invoice's mesano text quoted.
                    strSQL = strSQL & "`temp_fatura`.`mesanoref`               , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`anomes_fat`               , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dataapr`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dataemissao`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dataproxleit`            , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dataleit`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dataleitant`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`fase`                    , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`ta`                      , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`tensao`                  , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`codhash`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`codbarra`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dvcodbarra`              , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`descclasse`              , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`num_med`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`const_med`               , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`cpf_cnpj`                , " & vbCrLf
                    ' rg_ie takes the unit's insc or rg, cgc the consumer's cgc, and insc the
                    ' consumer's insc or rg. Unit and consumer identifiers land in neighbouring
                    ' but different columns.
                    strSQL = strSQL & "`temp_fatura`.`rg_ie`                   , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`cgc`                     , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`insc`                    , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`agenc`                   , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`cc`                      , " & vbCrLf
                    ' nomecons always receives the unit's own name. refcons receives the name
                    ' chosen between consumer and unit by the cons_id comparison.
                    strSQL = strSQL & "`temp_fatura`.`nomecons`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`refcons`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`cidade`                  , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`distrito`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`bairro`                  , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`rua`                     , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`numero`                  , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`complement`              , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`cep`                     , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`uf`                      , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`quadra`                  , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`lote`                    , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`entrega`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`cid_entrega`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dis_entrega`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`bai_entrega`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`end_entrega`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`num_entrega`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`compl_entrega`           , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`cep_entrega`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`uf_entrega`              , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`qua_entrega`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`lot_entrega`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`grupo`                   , " & vbCrLf
                    ' leit and leituraant receive the current and previous readings found in
                    ' itensserv, not the unit's ultleit or leit columns, which the SELECT returns
                    ' but the loop does not read.
                    strSQL = strSQL & "`temp_fatura`.`leit`                    , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`leituraant`              , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`consfaturado`            , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`conslido`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`consresiduo`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`valorconsumo`            , " & vbCrLf
                    ' diasconsumo, vlrdiario and mediaconsumodiario receive the day count and the
                    ' two per-day figures derived from it, in that order.
                    strSQL = strSQL & "`temp_fatura`.`diasconsumo`             , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`vlrdiario`               , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`mediaconsumodiario`      , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`maiorconsumo`            , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`mesmaiorconsumo`         , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`menorconsumo`            , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`mesmenorconsumo`         , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`mediaconsumo3meses`      , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`baseicms`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`aliqicms`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`vlricms`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`baseicms1`               , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`aliqicms1`               , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`vlricms1`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`basepis`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`aliqpis`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`vlrpis`                  , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`basecofins`              , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`aliqcofins`              , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`vlrcofins`               , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`vlrconsutrib`            , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`baseicmstotal`           , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`vlricmstotal`            , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dec_meta`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`fec_meta`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dic_meta`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`fic_meta`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dmic`                    , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dec_rea`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`fec_rea`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dic_rea`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`fic_rea`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`dmic_rea`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`refindicador`            , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`ret_irpj`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`ret_pis`                 , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`ret_csll`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`ret_cofins`              , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`comp_energia`            , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`comp_transmissao`        , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`comp_distribuicao`       , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`comp_encargos_setoriais` , " & vbCrLf
                    ' mensagem receives strMensagem_barras, which already combines the heading,
                    ' the NSU line and either the occurrence notice or the configured text.
                    strSQL = strSQL & "`temp_fatura`.`mensagem`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`itensImp`                , " & vbCrLf
                    ' bandeira is filled from lngBandeira but written as a quoted string.
                    strSQL = strSQL & "`temp_fatura`.`bandeira`                , " & vbCrLf
                    strSQL = strSQL & "`temp_fatura`.`ocorrencia`               " & vbCrLf
                    ' The six reaviso columns are added only for company 204. The VALUES tuple
                    ' adds the same six fields under the same test, so the two blocks must change
                    ' together or the column and value counts will differ.
                    If intIdEmpresa = 204 Then
                        ' The block opens with its own leading comma because the shared list ends
                        ' at ocorrencia without one. Both the four-digit-company case and the
                        ' default case therefore produce a well-formed column list.
                        strSQL &= ",`temp_fatura`.`reaviso_vecto`                    ," & vbCrLf
                        strSQL &= "`temp_fatura`.`reaviso_numnf`                    ," & vbCrLf
                        strSQL &= "`temp_fatura`.`reaviso_valor`                    ," & vbCrLf
                        strSQL &= "`temp_fatura`.`reaviso_mesano`                   ," & vbCrLf
                        strSQL &= "`temp_fatura`.`reaviso_identificador`            ," & vbCrLf
                        strSQL &= "`temp_fatura`.`reaviso_mensagem`"
                    End If
                    ' Only the statement head is kept in strSQL. The tuples collected in
                    ' strFileToShow are appended at execution time after the loop.
                    strSQL &= " ) VALUES " & vbCrLf

                    ' Nothing is written while the loop runs. An exception on any row, such as a
                    ' failed conversion, ends the method before the single INSERT, so none of the
                    ' selected invoices reach temp_fatura.
                    While Not .EOF
                        ' Value.ToString turns a DBNull field into an empty string, which selects
                        ' the default. IIf evaluates both branches and returns Object, so the
                        ' string is converted to the target type on assignment using the current
                        ' culture.
                        dblNUMNF = IIf(String.IsNullOrEmpty(.Fields("faturas_numnf").Value.ToString), 0, .Fields("faturas_numnf").Value.ToString)
                        ' The cfop value follows the same pattern as the invoice number, and is
                        ' later written unquoted after the comma-to-dot swap.
                        dblCfop = IIf(String.IsNullOrEmpty(.Fields("faturas_cfop").Value.ToString), 0, .Fields("faturas_cfop").Value.ToString)
                        strZona = IIf(String.IsNullOrEmpty(.Fields("faturas_zona").Value.ToString), "0", .Fields("faturas_zona").Value.ToString)
                        strLivro = IIf(String.IsNullOrEmpty(.Fields("faturas_livro").Value.ToString), "0", .Fields("faturas_livro").Value.ToString)
                        strConta = IIf(String.IsNullOrEmpty(.Fields("faturas_conta").Value.ToString), "0", .Fields("faturas_conta").Value.ToString)
                        strRota = IIf(String.IsNullOrEmpty(.Fields("faturas_rota").Value.ToString), "0", .Fields("faturas_rota").Value.ToString)
                        ' The "0" default and the field text are converted to Long on assignment.
                        ' A non-numeric value raises an InvalidCastException here and stops the
                        ' whole run.
                        lngUnidb_Id = IIf(String.IsNullOrEmpty(.Fields("faturas_unid_id").Value.ToString), "0", .Fields("faturas_unid_id").Value.ToString)
                        ' lngClasseId holds the invoice's cons_id, not a class id. It is passed to
                        ' RefazConsumos, written to the cons_id column, and compared with the
                        ' unit's cons_id to choose the printed name.
                        lngClasseId = IIf(String.IsNullOrEmpty(.Fields("faturas_cons_id").Value.ToString), "0", .Fields("faturas_cons_id").Value.ToString)

                        ' This runs once per invoice row, before the pending-bill UPDATE reads the
                        ' consumos table after the loop.
                        RefazConsumos(lngClasseId, lngUnidb_Id, strZona, strLivro, strConta)

                        ' The net value, not the total, is the one passed to MontaCodBarras. Both
                        ' are written to their own columns.
                        dblValorTot = IIf(String.IsNullOrEmpty(.Fields("faturas_valortot").Value.ToString), 0, .Fields("faturas_valortot").Value.ToString)
                        dblValorLiq = IIf(String.IsNullOrEmpty(.Fields("faturas_valorliq").Value.ToString), 0, .Fields("faturas_valorliq").Value.ToString)
                        ' The class code defaults to "0", so an invoice without a class never
                        ' passes the leading-"9" tests for the notice and the rural suffix.
                        strCodClas = IIf(String.IsNullOrEmpty(.Fields("faturas_codclas").Value.ToString), "0", .Fields("faturas_codclas").Value.ToString)
                        ' Missing dates default to 1900-01-01 so that the Date conversion and the
                        ' yyyy-MM-dd formatting in the INSERT still have a value.
                        dtDataVenc = IIf(String.IsNullOrEmpty(.Fields("faturas_datavenc").Value.ToString), "1900-01-01", .Fields("faturas_datavenc").Value.ToString)
                        ' Bank identifiers default to empty strings and are written quoted.
                        strBanident = IIf(String.IsNullOrEmpty(.Fields("faturas_banident").Value.ToString), "", .Fields("faturas_banident").Value.ToString)
                        strBancoFatur = IIf(String.IsNullOrEmpty(.Fields("faturas_banco_fatur").Value.ToString), "", .Fields("faturas_banco_fatur").Value.ToString)
                        strMesAno = IIf(String.IsNullOrEmpty(.Fields("faturas_mesano").Value.ToString), "", .Fields("faturas_mesano").Value.ToString)
                        ' Reference and billing months are stored as YYYYMM numbers and default to
                        ' 0 when empty.
                        lngMesAnoRef = IIf(String.IsNullOrEmpty(.Fields("faturas_mesano_ref").Value.ToString), 0, .Fields("faturas_mesano_ref").Value.ToString)
                        lngMesAnoFat = IIf(String.IsNullOrEmpty(.Fields("faturas_mesano_fat").Value.ToString), 0, .Fields("faturas_mesano_fat").Value.ToString)
                        datDataApr = IIf(String.IsNullOrEmpty(.Fields("faturas_dataapr").Value.ToString), "1900-01-01", .Fields("faturas_dataapr").Value.ToString)
                        datDataEm = IIf(String.IsNullOrEmpty(.Fields("faturas_dataem").Value.ToString), "1900-01-01", .Fields("faturas_dataem").Value.ToString)
                        datDataProxLeit = IIf(String.IsNullOrEmpty(.Fields("faturas_dataproxleit").Value.ToString), "1900-01-01", .Fields("faturas_dataproxleit").Value.ToString)
                        datDataLeit = IIf(String.IsNullOrEmpty(.Fields("faturas_dataleit").Value.ToString), "1900-01-01", .Fields("faturas_dataleit").Value.ToString)
                        datDataLeitAnt = IIf(String.IsNullOrEmpty(.Fields("faturas_dataleitant").Value.ToString), "1900-01-01", .Fields("faturas_dataleitant").Value.ToString)
                        ' When these fields are empty, fixed defaults are used and then trimmed.
                        ' Fase defaults to "M", ta to "01B100" and tensao to "220".
                        strFase = IIf(String.IsNullOrEmpty(.Fields("faturas_fase").Value.ToString), "M", .Fields("faturas_fase").Value.ToString)
                        ' Trimming after the default means padded values from the table print
                        ' without spaces, while the defaults themselves are unchanged.
                        strFase = Trim(strFase)
                        strTa = IIf(String.IsNullOrEmpty(.Fields("faturas_ta").Value.ToString), "01B100", .Fields("faturas_ta").Value.ToString)
                        strTa = Trim(strTa)
                        strTensao = IIf(String.IsNullOrEmpty(.Fields("faturas_tensao").Value.ToString), "220", .Fields("faturas_tensao").Value.ToString)
                        strTensao = Trim(strTensao)
                        ' The hash code is trimmed and written as text. An empty field gives an
                        ' empty column.
                        strHashCode = IIf(String.IsNullOrEmpty(.Fields("faturas_codhash").Value.ToString), "", .Fields("faturas_codhash").Value.ToString)
                        strHashCode = Trim(strHashCode)
                        strItensServ = IIf(String.IsNullOrEmpty(.Fields("faturas_itensserv").Value.ToString), "", .Fields("faturas_itensserv").Value.ToString)
                        strItensServ = Trim(strItensServ)
                        strItensImp = IIf(String.IsNullOrEmpty(.Fields("faturas_itensimp").Value.ToString), "", .Fields("faturas_itensimp").Value.ToString)
                        strItensImp = Trim(strItensImp)
                        ' A blank NSU becomes 0 and so never prints.
                        lngNsu = IIf(String.IsNullOrEmpty(.Fields("faturas_nsu").Value.ToString), "0", .Fields("faturas_nsu").Value.ToString)

                        ' Cleared here for every row, before the class test decides whether to
                        ' fill it.
                        strOcorrencia = ""
                        ' For class codes starting with "9" and the six listed reference months, a
                        ' fixed notice becomes the occurrence text. It then replaces the
                        ' configured message on the bill. astrMesAno is ByVal, so filling it from
                        ' strMesAnoFT does not affect the caller.
                        If Left(strCodClas, 1) = "9" Then
                            If Len(Trim(astrMesAno)) = 0 Then
                                ' Only class-9 rows refill a blank month this way, and the refill
                                ' lasts for the remaining rows of this call.
                                astrMesAno = strMesAnoFT
                            End If
                            ' The comparison is on exact text, so only the two-digit month, a
                            ' slash and the four-digit year match. In criterion mode astrMesAno is
                            ' the same for every row, so all class-9 rows share the same outcome.
                            If astrMesAno = "09/2010" Or astrMesAno = "10/2010" Or astrMesAno = "11/2010" Or astrMesAno = "12/2010" Or astrMesAno = "01/2011" Or astrMesAno = "02/2011" Then
                                ' The notice lines are joined with CR LF, and the last one ends
                                ' with the company acronym and no line break. The lines pass
                                ' through TextoSql into the quoted mensagem value as they are.
                                strOcorrencia = strOcorrencia & "TARIFA SOCIAL DE ENERGIA ELETRICA PARA TODAS AS" & vbCrLf
                                strOcorrencia = strOcorrencia & "FAMILIAS QUE ESTEJAM INSCRITAS NO CADASTRO UNICO" & vbCrLf
                                strOcorrencia = strOcorrencia & "DE PROGRAMAS SOCIAIS, E SEUS MORADORES QUE" & vbCrLf
                                strOcorrencia = strOcorrencia & "RECEBAM BENEFICIOS DE PRESTACAO DA ASSISTENCIA" & vbCrLf
                                strOcorrencia = strOcorrencia & "SOCIAL CONFORME LEI Nº 12.212 DE 2010." & vbCrLf
                                strOcorrencia = strOcorrencia & "QUALQUER DUVIDA, FAVOR DIRIGIR-SE A " & gstrEmpresa_Sigla & "."
                            End If
                        End If

                        ' With aintSegVia 1, an NSU of 1234 and no notice, the message is "SEGUNDA
                        ' VIA", a line break, "NSU: 0000001234", a line break, then the configured
                        ' text.
                        If aintSegVia = 1 Then
                            ' The NSU is printed only when positive and is zero-padded to ten
                            ' digits, so 1234 prints as "0000001234". Occurrence text, when
                            ' present, takes the place of the FATURA_MENSAGEM text.
                            strMensagem_barras = "SEGUNDA VIA" & vbCrLf & IIf(lngNsu > 0, "NSU: " & Format(lngNsu, "0000000000") & vbCrLf, "") & IIf(Trim(strOcorrencia) <> "", strOcorrencia, strMensagem)
                        ElseIf aintSegVia = 2 Then
                            ' This heading follows the same layout as the second-copy case and
                            ' differs only in the first line.
                            strMensagem_barras = "DEMONSTRATIVO DA FATURA, SEM VALOR FISCAL" & vbCrLf & IIf(lngNsu > 0, "NSU: " & Format(lngNsu, "0000000000") & vbCrLf, "") & IIf(Trim(strOcorrencia) <> "", strOcorrencia, strMensagem)
                        Else
                            ' Without a heading the message may be empty. That happens when the
                            ' NSU is not positive, no notice applies and no message is configured.
                            strMensagem_barras = IIf(lngNsu > 0, "NSU: " & Format(lngNsu, "0000000000") & vbCrLf, "") & IIf(Trim(strOcorrencia) <> "", strOcorrencia, strMensagem)
                        End If

                        ' A stored barcode and check digit are used as they are, after trimming.
                        ' Only an empty barcode triggers building one below.
                        strCodBarra = IIf(String.IsNullOrEmpty(.Fields("faturas_codbarra").Value.ToString), "", .Fields("faturas_codbarra").Value.ToString)
                        strCodBarra = Trim(strCodBarra)
                        strDVCodBarra = IIf(String.IsNullOrEmpty(.Fields("faturas_dvcodbarra").Value.ToString), "", .Fields("faturas_dvcodbarra").Value.ToString)
                        strDVCodBarra = Trim(strDVCodBarra)

                        ' MontaCodBarras is called only when the invoice has no stored barcode. It
                        ' receives the invoice number, month, net value and zona/livro/conta
                        ' together with the two barcode variables.
                        If Len(strCodBarra) = 0 Then
                            ' MontaCodBarras receives strCodBarra and strDVCodBarra as the
                            ' variables to fill. Whatever they hold afterwards is what the INSERT
                            ' writes.
                            Call MontaCodBarras(dblNUMNF, strMesAno, dblValorLiq, strZona, strLivro, strConta, strCodBarra, strDVCodBarra)
                        Else
                        End If

                        ' Trimmed after the default is applied, so a region stored with padding
                        ' still compares correctly with "R".
                        strUnidb_Regiao = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_regiao").Value.ToString), "U", .Fields("unidb_regiao").Value.ToString))

                        ' " (RURAL)" is appended only for class codes starting with "9" and region
                        ' "R". The region defaults to "U" when empty, so an unset region never
                        ' gets the suffix.
                        strClasse_Descricao = Trim(IIf(String.IsNullOrEmpty(.Fields("classe_descricao").Value.ToString), "", .Fields("classe_descricao").Value.ToString)) & IIf(Left(strCodClas, 1) = "9", IIf(strUnidb_Regiao = "R", " (RURAL)", ""), "")

                        ' The meter number and constant come from the invoice columns num_med and
                        ' const_med, though the variable names suggest the unit.
                        strUnidb_Num_Med = Trim(IIf(String.IsNullOrEmpty(.Fields("faturas_num_med").Value.ToString), "", .Fields("faturas_num_med").Value.ToString))

                        ' The constant becomes a Double with a 0 default and is written unquoted
                        ' after the comma swap.
                        dblUnidb_Const_med = IIf(String.IsNullOrEmpty(.Fields("faturas_const_med").Value.ToString), "0", .Fields("faturas_const_med").Value.ToString)

                        ' Unit identifiers and bank data are trimmed and default to empty strings.
                        strUnidb_Cpf_Cnpj = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cpf_cnpj").Value.ToString), "", .Fields("unidb_cpf_cnpj").Value.ToString))
                        strUnidb_Insc = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_insc").Value.ToString), "", .Fields("unidb_insc").Value.ToString))
                        strUnidb_Rg = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_rg").Value.ToString), "", .Fields("unidb_rg").Value.ToString))
                        strUnidb_Agenc = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_agenc").Value.ToString), "", .Fields("unidb_agenc").Value.ToString))
                        strUnidb_Cc = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cc").Value.ToString), "", .Fields("unidb_cc").Value.ToString))
                        ' The unit's name is written to nomecons and is also the fallback name for
                        ' refcons.
                        strUnidb_Nome = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_nome").Value.ToString), "", .Fields("unidb_nome").Value.ToString))
                        strUnidb_Cidade = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cidade").Value.ToString), "", .Fields("unidb_cidade").Value.ToString))
                        strUnidb_Distrito = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_distrito").Value.ToString), "", .Fields("unidb_distrito").Value.ToString))
                        strUnidb_Bairro = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_bairro").Value.ToString), "", .Fields("unidb_bairro").Value.ToString))
                        strUnidb_End = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_end").Value.ToString), "", .Fields("unidb_end").Value.ToString))
                        strUnidb_Numero = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_numero").Value.ToString), "", .Fields("unidb_numero").Value.ToString))
                        strUnidb_Complement = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_complement").Value.ToString), "", .Fields("unidb_complement").Value.ToString))
                        strUnidb_Cep = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cep").Value.ToString), "", .Fields("unidb_cep").Value.ToString))
                        strUnidb_Uf = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_uf").Value.ToString), "", .Fields("unidb_uf").Value.ToString))
                        strUnidb_Lote = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_lote").Value.ToString), "", .Fields("unidb_lote").Value.ToString))
                        strUnidb_Quadra = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_quadra").Value.ToString), "", .Fields("unidb_quadra").Value.ToString))
                        ' The delivery flag is numeric, unlike the delivery address parts that
                        ' follow, which are trimmed text.
                        lngUnidb_Entrega = IIf(String.IsNullOrEmpty(.Fields("unidb_entrega").Value.ToString), "0", .Fields("unidb_entrega").Value.ToString)
                        strUnidb_Cid_Entrega = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cid_entrega").Value.ToString), "", .Fields("unidb_cid_entrega").Value.ToString))
                        strUnidb_Dis_Entrega = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_dis_entrega").Value.ToString), "", .Fields("unidb_dis_entrega").Value.ToString))
                        strUnidb_Bai_Entrega = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_bai_entrega").Value.ToString), "", .Fields("unidb_bai_entrega").Value.ToString))
                        strUnidb_End_Entrega = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_end_entrega").Value.ToString), "", .Fields("unidb_end_entrega").Value.ToString))
                        strUnidb_Num_Entrega = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_num_entrega").Value.ToString), "", .Fields("unidb_num_entrega").Value.ToString))
                        strUnidb_Compl_Entrega = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_compl_entrega").Value.ToString), "", .Fields("unidb_compl_entrega").Value.ToString))
                        strUnidb_Cep_Entrega = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cep_entrega").Value.ToString), "", .Fields("unidb_cep_entrega").Value.ToString))
                        strUnidb_Uf_Entrega = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_uf_entrega").Value.ToString), "", .Fields("unidb_uf_entrega").Value.ToString))
                        strUnidb_Lot_Entrega = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_lot_entrega").Value.ToString), "", .Fields("unidb_lot_entrega").Value.ToString))
                        strUnidb_Qua_Entrega = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_qua_entrega").Value.ToString), "", .Fields("unidb_qua_entrega").Value.ToString))
                        strUnidb_Grupo = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_grupo").Value.ToString), "", .Fields("unidb_grupo").Value.ToString))
                        lngUnidb_Unid_Id = IIf(String.IsNullOrEmpty(.Fields("unidb_unid_id").Value.ToString), "0", .Fields("unidb_unid_id").Value.ToString)
                        ' An empty unit cons_id becomes 0. The name choice then compares 0 with
                        ' the invoice's cons_id.
                        lngUnidb_Cons_Id = IIf(String.IsNullOrEmpty(.Fields("unidb_cons_id").Value.ToString), "0", .Fields("unidb_cons_id").Value.ToString)
                        ' CLng converts the flag text, and the result is stored in an Integer.
                        ' Only zero versus non-zero matters later.
                        intConjugeFatura = CLng(IIf(String.IsNullOrEmpty(.Fields("unidb_conjuge_fatura").Value.ToString), "0", .Fields("unidb_conjuge_fatura").Value.ToString))
                        ' The consumer name is used only when the cons_id comparison selects it.
                        ' The other consumer fields feed cgc and insc.
                        strConsumidor_Nome = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_nome").Value.ToString), "", .Fields("consumidor_nome").Value.ToString))
                        strNomeConjuge = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_nome_conjuge").Value.ToString), "", .Fields("consumidor_nome_conjuge").Value.ToString))
                        strConsumidor_Cep = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_cep").Value.ToString), "", .Fields("consumidor_cep").Value.ToString))
                        strConsumidor_Uf = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_uf").Value.ToString), "", .Fields("consumidor_uf").Value.ToString))
                        strConsumidor_Cgc = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_cgc").Value.ToString), "", .Fields("consumidor_cgc").Value.ToString))
                        strConsumidor_Insc = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_insc").Value.ToString), "", .Fields("consumidor_insc").Value.ToString))
                        strConsumidor_Rg = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_rg").Value.ToString), "", .Fields("consumidor_rg").Value.ToString))

                        ' Each reading and consumption figure comes from strItensServ through
                        ' BuscaVlrItem under its fixed item code. The returned value goes to the
                        ' matching temp column.
                        dblLeitura = BuscaVlrItem(strItensServ, "0302990039")
                        dblLeituraAnt = BuscaVlrItem(strItensServ, "0302990040")
                        dblConsFaturado = BuscaVlrItem(strItensServ, "030201009")
                        dblConsLido = BuscaVlrItem(strItensServ, "030201008")
                        dblConsResiduo = BuscaVlrItem(strItensServ, "0302020998")
                        curvlrConsumo = BuscaVlrItem(strItensServ, "030202009")
                        ' iTotalDiasMes is the number of days from the previous reading to the
                        ' current one. It divides the consumption value and the billed
                        ' consumption. With 30 days, a value of 150 gives 5 per day and 300 billed
                        ' gives 10 per day before rounding.
                        iTotalDiasMes = DateDiff("d", datDataLeitAnt, datDataLeit)
                        ' If(...) evaluates only the chosen branch, so when both reading dates are
                        ' equal the division is never performed and 0 is written.
                        dblvlrMedDias = If(iTotalDiasMes <> 0, Arredondar(curvlrConsumo / iTotalDiasMes, 2), 0)
                        ' The billed consumption per day is rounded to a whole number, so 310 over
                        ' 30 days gives 10.33 before rounding and 10 stored.
                        dblLeiturasMedia = If(iTotalDiasMes <> 0, Arredondar(dblConsFaturado / iTotalDiasMes, 0), 0)
                        ' The current read consumption is passed in alongside the unit and cons
                        ' id. The maximum, minimum, three-month average and their month labels are
                        ' then written for this row.
                        Call MaiorMenorMediaConsumos(lngUnidb_Id, lngClasseId, dblConsLido, dblMaiorConsumo, dblMenorConsumo, dblMedia3Meses, strMaiorConsumoMes, strMenorConsumoMes)
                        ' These indicator values go into the ICMS base, rate and value columns, as
                        ' the positional map below explains.
                        dblDEC_META = BuscaVlrItem(strItensServ, "0302030001")
                        dblFEC_META = BuscaVlrItem(strItensServ, "0302030002")
                        dblDIC_META = BuscaVlrItem(strItensServ, "0302030009")
                        dblFIC_META = BuscaVlrItem(strItensServ, "0302030003")
                        dblDMIC_META = BuscaVlrItem(strItensServ, "0302030013")
                        dblDEC_REA = BuscaVlrItem(strItensServ, "0302030010")

                        ' Four further item values read separately. In the value list they fill
                        ' the PIS and COFINS columns.
                        dblIRPJ_recolher = BuscaVlrItem(strItensServ, "0302020033")
                        dblPIS_recolher = BuscaVlrItem(strItensServ, "0302990303")
                        dblCSLL_recolher = BuscaVlrItem(strItensServ, "0302020029")
                        dblCOFINS_recolher = BuscaVlrItem(strItensServ, "0302020034")

                        ' Two more single-code values that precede the summed figure in the value
                        ' list.
                        dblEncargos = BuscaVlrItem(strItensServ, "0302990304")
                        dblIRPJ_sumconsud = BuscaVlrItem(strItensServ, "0302020030")
                        ' This is the sum of four item values. Two of them are also read
                        ' separately above: 030202009 as curvlrConsumo and 0302030009 as
                        ' dblDIC_META. The other two are 0302020029 as dblCSLL_recolher and
                        ' 0302020030 as dblIRPJ_sumconsud.
                        dblIRPJ_a_recolher = BuscaVlrItem(strItensServ, "030202009") + BuscaVlrItem(strItensServ, "0302030009") + BuscaVlrItem(strItensServ, "0302020029") + BuscaVlrItem(strItensServ, "0302020030")
                        ' The presumido, consumidor, recolher and sumconsud values are written in
                        ' an order that differs from the order they are read here. The value list,
                        ' not this block, decides which column each one fills.
                        dblPIS_a_recolher = BuscaVlrItem(strItensServ, "0302030015")
                        dblCOFINS_a_recolher = BuscaVlrItem(strItensServ, "0302030014")
                        dblICMS_presumido = BuscaVlrItem(strItensServ, "0302080101")
                        dblPIS_presumido = BuscaVlrItem(strItensServ, "0302080001")
                        dblCOFINS_presumido = BuscaVlrItem(strItensServ, "0302080102")
                        dblICMS_consumidor = BuscaVlrItem(strItensServ, "0302080002")
                        dblPIS_consumidor = BuscaVlrItem(strItensServ, "0302080103")
                        dblCOFINS_consumidor = BuscaVlrItem(strItensServ, "0302080003")
                        dblICMS_recolher = BuscaVlrItem(strItensServ, "0302080104")
                        dblPIS_recolher1 = BuscaVlrItem(strItensServ, "0302080004")
                        dblCOFINS_recolher1 = BuscaVlrItem(strItensServ, "0302080105")
                        dblPIS_sumconsud1 = BuscaVlrItem(strItensServ, "0302080005")
                        ' BuscaRefItem returns text, not a number. This one is written quoted into
                        ' refindicador.
                        strINC_REF = BuscaRefItem(strItensServ, "0302080099")
                        ' The four 9090000 codes fill the first four ret_ columns.
                        dblPIS_lido1 = BuscaVlrItem(strItensServ, "9090000004")
                        dblCOFINS_lido1 = BuscaVlrItem(strItensServ, "9090000001")
                        dblPIS_faturado1 = BuscaVlrItem(strItensServ, "9090000003")
                        dblCOFINS_faturado1 = BuscaVlrItem(strItensServ, "9090000002")
                        ' These four are always written as 0 for every invoice.
                        dblPIS_suspensa1 = 0
                        dblCOFINS_suspensa1 = 0
                        dblIRPJ_a_recolher1 = 0
                        dblPIS_a_recolher1 = 0

                        ' The item 90410000 is read as text through BuscaRefItem and written last
                        ' in the shared value list.
                        strConsumos = BuscaRefItem(strItensServ, "90410000")

                        ' Each tuple starts on a new line, which only affects the layout of the
                        ' statement text.
                        strFileToShow = strFileToShow & vbCrLf & "("
                        ' The copy mode is written as a plain integer, so every row of a run
                        ' carries the same segvia.
                        strFileToShow = strFileToShow & aintSegVia & ", "
                        ' Text values are escaped with TextoSql and wrapped in double quotes,
                        ' which MySQL accepts as string delimiters in its default mode.
                        strFileToShow = strFileToShow & """" & TextoSql(strNomePC) & """, "
                        ' A Double concatenated into a string uses the current culture, so in a
                        ' comma-decimal locale 1234,56 would reach SQL as two values. Swapping the
                        ' comma for a dot gives 1234.56. The default conversion emits no thousands
                        ' separator, so this is the only comma to expect.
                        strFileToShow = strFileToShow & Replace(dblNUMNF, ",", ".") & ", "
                        ' The cfop value is numeric and unquoted, like numnf.
                        strFileToShow = strFileToShow & Replace(dblCfop, ",", ".") & ", "
                        ' Zona, livro, conta and rota are written as quoted text. The pending-bill
                        ' UPDATE compares them with consumos.
                        strFileToShow = strFileToShow & """" & TextoSql(strZona) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strLivro) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strConta) & """, "
                        ' cons_id and unid_id are wrapped in quotes even though they are Longs.
                        ' MySQL converts them when the target column is numeric.
                        strFileToShow = strFileToShow & """" & lngClasseId & """, "
                        strFileToShow = strFileToShow & """" & lngUnidb_Id & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strRota) & """, "
                        ' Total and net values go in as decimal numbers with a dot, after the
                        ' comma swap.
                        strFileToShow = strFileToShow & Replace(dblValorTot, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblValorLiq, ",", ".") & ", "
                        strFileToShow = strFileToShow & """" & TextoSql(strCodClas) & """, "
                        ' Every date is formatted yyyy-MM-dd, so a missing date appears as
                        ' 1900-01-01 rather than an empty value.
                        strFileToShow = strFileToShow & """" & Format(dtDataVenc, "yyyy-MM-dd") & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strBanident) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strBancoFatur) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strMesAno) & """, "
                        ' The YYYYMM months are Longs and need no separator handling.
                        strFileToShow = strFileToShow & lngMesAnoRef & ", "
                        strFileToShow = strFileToShow & lngMesAnoFat & ", "
                        strFileToShow = strFileToShow & """" & Format(datDataApr, "yyyy-MM-dd") & """, "
                        strFileToShow = strFileToShow & """" & Format(datDataEm, "yyyy-MM-dd") & """, "
                        strFileToShow = strFileToShow & """" & Format(datDataProxLeit, "yyyy-MM-dd") & """, "
                        strFileToShow = strFileToShow & """" & Format(datDataLeit, "yyyy-MM-dd") & """, "
                        strFileToShow = strFileToShow & """" & Format(datDataLeitAnt, "yyyy-MM-dd") & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strFase) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strTa) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strTensao) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strHashCode) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strCodBarra) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strDVCodBarra) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strClasse_Descricao) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Num_Med) & """, "
                        ' The meter constant shares the comma-to-dot handling of the other
                        ' Doubles.
                        strFileToShow = strFileToShow & Replace(dblUnidb_Const_med, ",", ".") & ", "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Cpf_Cnpj) & """, "
                        ' The unit's registration number is preferred, falling back to its rg when
                        ' insc is empty. The same rule applies to the consumer on the next value
                        ' but one.
                        strFileToShow = strFileToShow & """" & TextoSql(CStr(IIf(Len(strUnidb_Insc) > 0, strUnidb_Insc, strUnidb_Rg))) & """, "
                        ' The consumer's cgc is written as it is, with no fallback.
                        strFileToShow = strFileToShow & """" & TextoSql(strConsumidor_Cgc) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(CStr(IIf(Len(strConsumidor_Insc) > 0, strConsumidor_Insc, strConsumidor_Rg))) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Agenc) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Cc) & """, "
                        ' The unit name, always written to nomecons.
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Nome) & """, "
                        ' The consumer's name prints when the unit's cons_id differs from the
                        ' invoice's cons_id; otherwise the unit's own name prints. A failed LEFT
                        ' JOIN gives 0 on the unit side, which also selects the consumer name.
                        strFileToShow = strFileToShow & """" & TextoSql(CStr(IIf(lngUnidb_Cons_Id <> lngClasseId, strConsumidor_Nome, strUnidb_Nome))) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Cidade) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Distrito) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Bairro) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_End) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Numero) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Complement) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Cep) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Uf) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Quadra) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Lote) & """, "
                        ' Unquoted because lngUnidb_Entrega is numeric.
                        strFileToShow = strFileToShow & lngUnidb_Entrega & ", "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Cid_Entrega) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Dis_Entrega) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Bai_Entrega) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_End_Entrega) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Num_Entrega) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Compl_Entrega) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Cep_Entrega) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Uf_Entrega) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Qua_Entrega) & """, "
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Lot_Entrega) & """, "
                        ' The group is the unit's grupo column, trimmed, and it closes the
                        ' address-related values.
                        strFileToShow = strFileToShow & """" & TextoSql(strUnidb_Grupo) & """, "
                        ' Readings and consumption values are written in the order leit,
                        ' leituraant, consfaturado, conslido, consresiduo, valorconsumo.
                        strFileToShow = strFileToShow & Replace(dblLeitura, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblLeituraAnt, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblConsFaturado, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblConsLido, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblConsResiduo, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(curvlrConsumo, ",", ".") & ", "
                        ' A whole number of days. It can be zero, and then both per-day values
                        ' that follow are 0.
                        strFileToShow = strFileToShow & iTotalDiasMes & ", "
                        strFileToShow = strFileToShow & Replace(dblvlrMedDias, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblLeiturasMedia, ",", ".") & ", "
                        ' Each month label from MaiorMenorMediaConsumos follows its numeric value
                        ' as quoted text.
                        strFileToShow = strFileToShow & Replace(dblMaiorConsumo, ",", ".") & ", "
                        strFileToShow = strFileToShow & """" & TextoSql(strMaiorConsumoMes) & """, "
                        strFileToShow = strFileToShow & Replace(dblMenorConsumo, ",", ".") & ", "
                        strFileToShow = strFileToShow & """" & TextoSql(strMenorConsumoMes) & """, "
                        strFileToShow = strFileToShow & Replace(dblMedia3Meses, ",", ".") & ", "
                        ' The first value of the block that fills the ICMS columns, following the
                        ' positional map.
                        strFileToShow = strFileToShow & Replace(dblDEC_META, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblFEC_META, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblDIC_META, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblFIC_META, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblDMIC_META, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblDEC_REA, ",", ".") & ", "
                        ' The PIS and COFINS columns begin here and run through
                        ' dblCOFINS_a_recolher.
                        strFileToShow = strFileToShow & Replace(dblIRPJ_recolher, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblPIS_recolher, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblCSLL_recolher, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblCOFINS_recolher, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblEncargos, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblIRPJ_sumconsud, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblIRPJ_a_recolher, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblPIS_a_recolher, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblCOFINS_a_recolher, ",", ".") & ", "
                        ' Values in this list are positional, and from the tax block onward the
                        ' variable names do not match the columns they fill. dblDEC_META through
                        ' dblDEC_REA fill baseicms through vlricms1. dblIRPJ_recolher through
                        ' dblCOFINS_a_recolher fill basepis through vlricmstotal.
                        ' dblICMS_presumido through dblPIS_sumconsud1 fill dec_meta through
                        ' dmic_rea. strINC_REF fills refindicador, and dblPIS_lido1 through
                        ' dblPIS_a_recolher1 fill ret_irpj through comp_encargos_setoriais. The
                        ' report layout reads these columns, so moving a line here or in the
                        ' column list shifts data into a different printed field.
                        strFileToShow = strFileToShow & Replace(dblICMS_presumido, ",", ".") & ", "
                        ' Two values are read into the presumido, consumidor and recolher
                        ' variables and each lands in the dec/fec/dic/fic columns according to its
                        ' position here.
                        strFileToShow = strFileToShow & Replace(dblCOFINS_presumido, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblPIS_consumidor, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblICMS_recolher, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblCOFINS_recolher1, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblPIS_presumido, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblICMS_consumidor, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblCOFINS_consumidor, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblPIS_recolher1, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblPIS_sumconsud1, ",", ".") & ", "
                        ' The only text value inside the tax block. It keeps the quoted form.
                        strFileToShow = strFileToShow & """" & TextoSql(strINC_REF) & """, "
                        strFileToShow = strFileToShow & Replace(dblPIS_lido1, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblCOFINS_lido1, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblPIS_faturado1, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblCOFINS_faturado1, ",", ".") & ", "
                        ' These four positions always receive 0 as written, whatever the invoice
                        ' holds.
                        strFileToShow = strFileToShow & Replace(dblPIS_suspensa1, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblCOFINS_suspensa1, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblIRPJ_a_recolher1, ",", ".") & ", "
                        strFileToShow = strFileToShow & Replace(dblPIS_a_recolher1, ",", ".") & ", "
                        ' TextoSql escapes quotes and backslashes but leaves CR LF as it is. MySQL
                        ' keeps the line breaks inside the quoted literal, so the report receives
                        ' the message on several lines.
                        strFileToShow = strFileToShow & """" & TextoSql(strMensagem_barras) & """, "
                        ' The trimmed itensimp text, escaped and quoted.
                        strFileToShow = strFileToShow & """" & TextoSql(strItensImp) & """, "
                        ' lngBandeira is the same for every row, because it is computed once
                        ' before the loop.
                        strFileToShow = strFileToShow & """" & lngBandeira & """, "
                        ' strConsumos lands in the ocorrencia column, while the occurrence text
                        ' built above reaches the report through mensagem via strMensagem_barras.
                        ' This is the last value of the shared column list, so anything appended
                        ' must go after it and before the closing parenthesis.
                        strFileToShow = strFileToShow & """" & TextoSql(strConsumos) & """ "
                        ' This test is repeated for every tuple and must give the same answer as
                        ' the column-list test, since intIdEmpresa does not change between them.
                        If intIdEmpresa = 204 Then
                            ' These are fixed placeholder values for the six reaviso columns, in
                            ' the same order as their column list.
                            strFileToShow &= ",'1991-01-01',"
                            ' The reaviso numnf and valor positions take 0, and mesano takes the
                            ' literal '99/9999'.
                            strFileToShow &= "0,"
                            strFileToShow &= "0,"
                            strFileToShow &= "'99/9999',"
                            ' The identifier and message are written as empty single-quoted
                            ' strings.
                            strFileToShow &= "'',"
                            strFileToShow &= "''"
                        End If
                        ' The closing comma is kept on every tuple and removed once after the
                        ' loop.
                        strFileToShow &= "),"
                        ' Advancing is the last step of each pass, so an early Continue added
                        ' above it would loop on the same row forever.
                        rsFatura.MoveNext()

                    End While

                    ' Each tuple ends with "),", so dropping the last character removes the
                    ' trailing comma. All invoices go in as one multi-row INSERT, and
                    ' strFileToShow starts with a line break, which MySQL accepts between VALUES
                    ' and the first tuple.
                    Executar(strSQL & Left(strFileToShow, Len(strFileToShow) - 1), True, True, 0)

                End If

                ' The recordset is closed only when it is open, since State above only proved it
                ' was not closed.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    ' Closing here releases the invoice recordset before the report recordsets are
                    ' created.
                    .Close()
                End If
            End If
        End With

        ' Adds each customer's unpaid earlier bills to valorpend and counts them in totalpend. The
        ' consumos row holds twelve slots, valor0..valor11 with matching datapag and mesano
        ' columns, and this loop makes one UPDATE per slot. A slot counts when its payment date is
        ' NULL or '0000-00-00', its mesano is set, and its mesano differs from the printed bill's
        ' own month. The INSERT above does not set valorpend or totalpend, so the sums build on
        ' the column defaults. Running the loop a second time on the same rows would add every
        ' slot again.
        i = 0
        ' The body runs before the test, so the twelve statements for slots 0 to 11 always run,
        ' even when no temp rows were inserted; they then simply match nothing.
        Do
            ' For i = 3 the statement adds consumos.valor3 to valorpend and 1 to totalpend,
            ' wherever datapag3 is empty and mesano3 is set and differs from the row's mesano.
            ' Every temp row of this machine with the same zona, livro and conta receives the
            ' slot.
            strSQL = "UPDATE " &
                  strBD_FatWin & ".temp_fatura, " &
                  strBD_FatWin & ".`consumos` " &
                  "SET temp_fatura.valorpend = temp_fatura.valorpend + consumos.valor" & i & ", " &
                  "temp_fatura.totalpend = temp_fatura.totalpend + 1 " &
                  "WHERE (consumos.datapag" & i & " IS NULL or consumos.datapag" & i & " = '0000-00-00')   " &
                  "AND consumos.mesano" & i & " IS NOT NULL   " &
                  "AND temp_fatura.zona = consumos.zona   " &
                  "AND temp_fatura.livro = consumos.livro   " &
                  "AND temp_fatura.conta = consumos.conta   " &
                  "AND temp_fatura.nomemaquina = '" & TextoSql(strNomePC) & "'   " &
                  "AND temp_fatura.mesano <> consumos.mesano" & i & "; "

            ' Each slot is a separate statement, so every slot's conditions are applied in turn to
            ' the totals left by the slots before it.
            Executar(strSQL, True, True, 0)

            ' The Loop While test stops after i reaches 12, having processed slot 11.
            i = i + 1

        Loop While i <= 11

        strSQL = "trim({temp_fatura.nomemaquina}) = """ & Trim(strNomePC) & """"

        ' LeConfig supplies the base layout name. The "_barras" rewrite below applies only when
        ' aintBarras is exactly 1.
        strModelo = LeConfig("FATURA_MODELO_GRUPOB")
        If aintBarras = 1 Then
            ' The barcode layout is the configured file name with "_barras" before the extension;
            ' for example, "fatura.rpt" becomes "fatura_barras.rpt".
            strModelo = Replace(strModelo, ".rpt", "_barras.rpt")
        End If

        ' Fresh recordsets for the report rows and the consumption subreport. Both are handed to
        ' the report document and not closed here.
        rsRel = New ADODB.Recordset
        rsConsumos = New ADODB.Recordset

        ' TRIM on the stored nomemaquina lets rows match even if the column keeps padding, in line
        ' with the trimmed name used in the DELETE.
        strSQL = "SELECT "
        strSQL = strSQL & "FROM " & strBD_FatWin & ".`temp_fatura` "
        strSQL = strSQL & "WHERE TRIM(`temp_fatura`.`nomemaquina`) = '" & Trim(strNomePC) & "' "
        ' "SELECT " is seven characters, so Substring(7) drops it and the column list becomes "*".
        ' For example, "SELECT FROM x WHERE …" becomes "SELECT * FROM x WHERE …".
        strSQL = "SELECT * " & strSQL.Substring(7)

        ' The report's data comes from this workstation's temp rows, after the pending totals were
        ' added.
        If Consultar(strSQL, rsRel, True, True) Then
            ' With no temp rows, no preview opens and no message is shown, so an empty selection
            ' ends silently.
            If rsRel.RecordCount > 0 Then

                With rsRel
                    ' The subreport filter comes from the first temp row only. When several
                    ' invoices are printed, the consumption subreport is bound to that row's zona,
                    ' livro, conta and unid_id.
                    Dim strZona_imp As String = CStr(ValidarCampo(.Fields("zona"), ""))
                    ' ValidarCampo is given "" as the fallback for each field, and the result is
                    ' converted to String.
                    Dim strLivro_imp As String = CStr(ValidarCampo(.Fields("livro"), ""))
                    Dim strConta_imp As String = CStr(ValidarCampo(.Fields("conta"), ""))
                    ' Kept as text and concatenated unquoted into the numeric unid_id comparison
                    ' of the consumption query.
                    Dim lngUnid_imp As String = CStr(ValidarCampo(.Fields("unid_id"), ""))

                    Try
                        ' Layouts are loaded from the "rel" folder beside the executable. If
                        ' loading fails, a message is shown and the method returns without a
                        ' preview, leaving this workstation's temp rows in place.
                        objReport.Load(My.Application.Info.DirectoryPath & "\rel\" & strModelo)
                    Catch vrError As Exception
                        ' Any exception from Load, not only a missing file, shows this same
                        ' message.
                        MsgBox("Não foi possível localizar o arquivo `" & strModelo & "!", MsgBoxStyle.Critical)
                        ' Returning here skips the preview and everything after it, including the
                        ' subreport binding.
                        Exit Sub
                    End Try

                    ' The main report is bound to every temp row of this machine, including the
                    ' pending totals added by the UPDATE loop.
                    objReport.SetDataSource(rsRel)

                    ' aintBarras defaults to 0, so the subreport is bound unless the caller passes
                    ' a negative value.
                    If aintBarras >= 0 Then

                        ' The subreport takes every consumos row for the first temp row's account
                        ' and unit, with all columns.
                        strSQL = "SELECT * "
                        strSQL = strSQL & "FROM " & strBD_FatWin & ".`consumos` "
                        strSQL = strSQL & "WHERE `zona` = '" & TextoSql(strZona_imp) & "' "
                        strSQL = strSQL & "AND `livro` = '" & TextoSql(strLivro_imp) & "' "
                        strSQL = strSQL & "AND `conta` = '" & TextoSql(strConta_imp) & "' "
                        ' unid_id is compared as a number, while zona, livro and conta are
                        ' compared as escaped quoted text.
                        strSQL = strSQL & "AND `unid_id` = " & lngUnid_imp & " "

                        ' If the query fails or returns nothing, the subreport keeps whatever data
                        ' source the layout itself defines and the two spouse parameters are not
                        ' set.
                        If Consultar(strSQL, rsConsumos, True, True) Then
                            ' A positive count is required before binding, so an account without
                            ' consumption history leaves the subreport unbound.
                            If rsConsumos.RecordCount > 0 Then
                                ' The subreport must be named "consumoEflul" in the layout, or the
                                ' lookup fails.
                                objReport.Subreports.Item("consumoEflul").SetDataSource(rsConsumos)
                                ' intConjugeFatura and strNomeConjuge hold the last invoice row's
                                ' values. The spouse name is blanked when that unit does not bill
                                ' the spouse. Both parameters are set only when consumption rows
                                ' were found.
                                If intConjugeFatura = 0 Then
                                    ' A zero flag forces an empty name, so pConjuge carries text
                                    ' only when pConjuge_fatura is non-zero.
                                    strNomeConjuge = ""
                                End If
                                ' Both parameter names must exist in the loaded layout, since
                                ' SetParameterValue looks them up by name.
                                objReport.SetParameterValue("pConjuge", strNomeConjuge)
                                ' The flag is passed as the Integer read from the last invoice
                                ' row.
                                objReport.SetParameterValue("pConjuge_fatura", intConjugeFatura)
                            End If
                        End If

                    End If

                    ' A new preview form is created for each call, so repeated prints open
                    ' separate windows.
                    Dim frmRelTemp As New Apoio.UI.frmRelatorio
                    With frmRelTemp
                        ' With invoice 1234 the title reads "Impressão Fatura 01234". In criterion
                        ' mode adblNumNf is 0, so the title ends in "00000".
                        .Text = "Impressão Fatura " & Format(adblNumNf, "00000")
                        ' The loaded and bound report document is assigned to the form's cryRpt
                        ' member before the form is shown.
                        .cryRpt = objReport
                        ' The preview is shown modeless with the calling form as owner, so it
                        ' stays in front of that form and this method returns at once. The report
                        ' document is handed to the preview form and not disposed here.
                        .Show(pFormOrigem)
                    End With
                End With

            End If
        End If

    End Sub

    ''' <summary>
    ''' Escapes a value for a MySQL string literal quoted with either quote character. Backslash is
    ''' replaced first so the escapes added afterwards are not doubled again. For example, a\b
    ''' becomes a\\b and O'Neil becomes O\'Neil. Nothing returns an empty string.
    ''' </summary>
    Private Function TextoSql(ByVal valor As String) As String
        ' A Nothing input becomes an empty string, so callers always get a string to place between
        ' quotes.
        If valor Is Nothing Then Return ""
        ' A double quote gains a backslash as well, so a"b becomes a\"b. Line breaks and other
        ' control characters pass through unchanged.
        Return valor.Replace("\", "\\").Replace("""", "\""").Replace("'", "\'")
    End Function

End Module
