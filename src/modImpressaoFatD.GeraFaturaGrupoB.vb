Imports CrystalDecisions.CrystalReports.Engine
Imports Modulos
Imports Modulos.classPrincipal

Partial Module modImpressaoFatD
#Region "Imprimir 1ª Via, 2ª Via e 2ª Via Fiscal Grupo B Pritavex"
    ''' <summary>
    ''' Prints invoices using the report template named by the FATURA_MODELO_GRUPOB setting, staging
    ''' the data in temp_fatura under this workstation's name. It first deletes the machine's old
    ''' staging rows. It then reads either one invoice (by number and reference month) or every nf
    ''' row matched by pCriterio, joined to unit, consumer and class data, and builds messages, a
    ''' barcode, item values and daily averages for each row. All rows go into one multi-row INSERT,
    ''' and twelve UPDATEs add unpaid history amounts from consumos. Finally it reads the rows back,
    ''' binds them with one unit's consumption history to the template, and shows the viewer owned
    ''' by pFormOrigem.
    ''' </summary>
    Sub GeraFaturaGrupoB_Pritavex(ByVal aintSegVia As Integer, _
                               ByVal adblNumNf As Double, _
                               ByVal astrMesAno As String, _
                               ByVal pFormOrigem As Form, _
                               Optional ByVal aintBarras As Integer = 0, _
                               Optional ByVal pCriterio As String = "")
        ''''''''''''''''''''''''''''''''''''''''''
        '' Grupo de dados principais,sem reg repet
        Dim dblNumNf As Double
        ' The invoice locals below are refilled on every pass of the row loop. Each read
        ' substitutes a fallback when the column is NULL, such as 0, "0", an empty string or a
        ' fixed placeholder date. DBNull.ToString() yields an empty string, so
        ' String.IsNullOrEmpty catches both NULL and blank columns.
        Dim dblCfop As Double
        Dim strZona As String
        Dim strLivro As String
        Dim strConta As String
        Dim strRota As String
        Dim lngUnidId As Long
        Dim lngConsId As Long
        ' These hold Double values despite the sng prefix. valortot and valorliq are written
        ' unchanged, and valorliq is also the amount handed to MontaCodBarras when the row has no
        ' stored barcode.
        Dim sngValorTot As Double
        Dim sngValorLiq As Double
        Dim strCodClas As String
        ' A NULL date becomes the same fixed placeholder date. If both reading dates are NULL they
        ' are therefore equal, the day count below is 0, and both per-day figures take their zero
        ' branch.
        Dim dtaDataVenc As Date
        Dim strBanIdent As String
        Dim strBanco_fatur As String
        ' strMesAno is the invoice row's own mesano text; it is passed to MontaCodBarras and
        ' stored in temp_fatura.mesano, where the pending-balance UPDATEs compare it with each
        ' history slot. strMesAnoAux is the caller's month/year and is used for the tariff-flag
        ' lookup and the social-tariff test.
        Dim strMesAno As String = ""
        Dim strMesAnoAux As String = ""
        ' These are numeric year-month keys copied from nf and written into the SQL as bare,
        ' unquoted numbers.
        Dim lngMesAnoRef As Long
        Dim lngMesAnoFat As Long
        Dim dtaDataApr As Date
        Dim dtaDataEmis As Date
        Dim dtaDataProxLeit As Date
        Dim dtaDataLeit As Date
        Dim dtaDataLeitAnt As Date
        ' fase, ta and tensao are trimmed, and each has its own fallback when NULL ("M", "01B100"
        ' and "220"), so the report never receives these three empty.
        Dim strFase As String
        Dim strTa As String
        Dim strTensao As String
        Dim strCodHash As String
        Dim strItensServ As String
        ' When the NSU is positive it is printed in the message as ten zero-padded digits: 123
        ' becomes "NSU: 0000000123". When it is zero or NULL, no NSU line is written.
        Dim lngNSU As Long
        Dim strItensImp As String
        ' Despite its name, this carries the social-tariff notice. When it is not blank it
        ' replaces the configured message in strMessage, so a row shows either the notice or the
        ' FATURA_MENSAGEM text, never both.
        Dim strInfoPix As String
        ' This is set only when an invoice number is given; on the criterion path it keeps its
        ' default of 0. Its value is written, quoted, into the bandeira column of every row this
        ' call inserts.
        Dim lngDIAS As Long
        ''
        ''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''
        '' Grupo do CODIGO DE BARRAS
        Dim strCodBarra As String
        ' A stored barcode and check digit are used as they are. Only when codbarra is blank does
        ' the loop call MontaCodBarras with these two variables as its last arguments, and the
        ' INSERT uses whatever they hold afterwards.
        Dim strDVCodBarra As String
        ''
        ''''''''''''''''''
        ''''''''''''''''''
        '' Grupo do CLIENTE
        Dim strDescClasse As String
        ' This holds the class description from the joined classe row, with " (RURAL)" appended
        ' when the class code starts with 9 and the unit's region is R.
        Dim strNum_Med As String
        Dim sngConst_Med As Double
        ' The unit's INSC is preferred over its RG for the rg_ie column. For the consumer, INSC is
        ' likewise preferred over RG when filling the insc column.
        Dim strCPF_CNPJ As String
        Dim strINSC As String
        Dim strRG As String
        Dim strAGE As String
        Dim strCC As String
        ' strNomeCons is the unit's name. refcons receives the consumer's name from consum only
        ' when the unit's cons_id differs from the invoice's cons_id; otherwise the unit's name is
        ' written there again.
        Dim strNomeCons As String
        Dim strCidade As String
        Dim strDistrito As String
        Dim strBairro As String
        Dim strRua As String
        Dim strNumero As String
        Dim strComplement As String
        Dim strCep As String
        Dim strUF As String
        Dim strQuadra As String
        Dim strLote As String

        ' The delivery address fields are copied one to one into the *_entrega columns. lngEntrega
        ' is written as a bare number, and a NULL value becomes 0.
        Dim lngEntrega As Long
        Dim strCidEnt As String
        Dim strDisEnt As String
        Dim strBaiEnt As String
        Dim strEndEnt As String
        Dim strNumEnt As String
        Dim strComple As String
        Dim strCepEnt As String
        Dim strUFEnt As String
        Dim strLoteEnt As String
        Dim strQuaEnt As String

        Dim strGrupo As String

        Dim lngUnidIdUc As Long
        ' lngConsIdUc is compared with the invoice's cons_id to choose the refcons name. A NULL
        ' unit cons_id becomes 0, which differs from any nonzero invoice cons_id.
        Dim lngConsIdUc As Long

        ' This is overwritten on every row, so after the loop it holds the last row read. It and
        ' strNomeEntConjuge reach the report as parameters only when the consumption subreport
        ' gets rows, and the name is blanked when this flag is 0.
        Dim iConjuge_fatura As Integer = 0
        Dim strNomeEnt As String
        Dim strNomeEntConjuge As String = ""
        Dim strCepEntCon As String
        Dim strUFEntCon As String
        Dim strCnpjEntCon As String
        Dim strInsEntCon As String
        Dim strRgEntCon As String


        ' A NULL region becomes "U". Only the value "R" changes anything here: it adds the rural
        ' suffix for class codes starting with 9.
        Dim strRegiao As String

        ''
        ''''''''''''''''''''''

        Dim sngVlrSobreOfertaUso As Double
        Dim sngVlrTUSD As Double
        Dim sngVlrTE As Double
        Dim sngVlrTIFaturada As Double

        ' The quantity for code 0302020998 fills consresiduo, the one for 030202009 fills
        ' valorconsumo, lngQtdDiasAberto fills diasconsumo, and the per-day average fills
        ' vlrdiario.
        Dim sngQtdConsKWhTarifado As Double
        Dim lngQtdDiasAberto As Long
        Dim SngQtdMediaKWhTarifado As Double
        Dim sngQtdMediaDiaKWhTarifados As Double

        ' These are passed to MaiorMenorMediaConsumos along with the unit, the consumer and the TI
        ' value. Whatever they hold afterwards is written into maiorconsumo, mesmaiorconsumo,
        ' menorconsumo, mesmenorconsumo and mediaconsumo3meses, in that order.
        Dim strMaiorMesConsumo As String = ""
        Dim sngMaiorConsumo As Double
        Dim strMenorMesConsumo As String = ""
        Dim sngMenorConsumo As Double
        Dim csgMediaConsumo As Double

        ' By position, the retained Cofins, PIS, IRPJ and CSLL values land in baseicms, aliqicms,
        ' vlricms and baseicms1 respectively.
        Dim sngVlrCofinsRetido As Double
        Dim sngVlrPISRetido As Double
        Dim sngVlrIRPJRetido As Double
        Dim sngVlrCSLLRetido As Double

        ' The numeric suffixes of these names do not match the item codes they read. For example,
        ' sngVlr0302020027 reads 0302020033, and sngVlr0302020026 is the sum of four codes. They
        ' are appended in the order 031, 032, 027, 034, 035, 036, 037, 038, 026, 028, 029, which
        ' lands them in aliqicms1 through vlricmstotal.
        Dim sngVlr0302020026 As Double
        Dim sngVlr0302020027 As Double
        Dim sngVlr0302020028 As Double
        Dim sngVlr0302020029 As Double

        Dim sngVlr0302020031 As Double
        Dim sngVlr0302020032 As Double

        Dim sngVlr0302020034 As Double
        Dim sngVlr0302020035 As Double
        Dim sngVlr0302020036 As Double
        Dim sngVlr0302020037 As Double
        Dim sngVlr0302020038 As Double

        ' By position, the five 03020801xx values fill dec_meta, fec_meta, dic_meta, fic_meta and
        ' dmic in numeric order. The five 03020800xx values then fill dec_rea through dmic_rea in
        ' the same order.
        Dim sngVlr0302080101 As Double
        Dim sngVlr0302080001 As Double
        Dim sngVlr0302080102 As Double
        Dim sngVlr0302080002 As Double
        Dim sngVlr0302080103 As Double
        Dim sngVlr0302080003 As Double
        Dim sngVlr0302080104 As Double
        Dim sngVlr0302080004 As Double
        Dim sngVlr0302080105 As Double
        Dim sngVlr0302080005 As Double

        ' This is the TE value divided by the open days and passed to Arredondar with 0 as the
        ' second argument, and it lands in mediaconsumodiario. For example, TE 90 over 30 days
        ' hands Arredondar the value 3. When the day count is 0 it is 0.
        Dim sngVlrDecRem As Double

        ' This is reference text from BuscaRefItem, not a value, for code 0302080099. It is
        ' escaped and quoted into refindicador.
        Dim strItemIndicador As String

        ' These are appended in the order 0004, 0001, 0003, 0002, so by position they fill
        ' ret_irpj, ret_pis, ret_csll and ret_cofins respectively.
        Dim sngVlr9090000001 As Double
        Dim sngVlr9090000002 As Double
        Dim sngVlr9090000003 As Double
        Dim sngVlr9090000004 As Double

        ' These are reset to 0 on every row before the INSERT. As a result, comp_energia,
        ' comp_transmissao, comp_distribuicao and comp_encargos_setoriais are 0 in every row this
        ' routine writes.
        Dim sngQtdRetTUSDComp As Double
        Dim sngQtdRetTUSDCompP As Double
        Dim sngQtdRetTESub As Double
        Dim sngQtdRetTESubP As Double

        ' This is reference text for code 90410000. It goes into ocorrencia, the last column
        ' shared by every company.
        Dim strRef9041 As String

        ' This is the message taken from configuration. It is used after the optional header and
        ' NSU line whenever the row has no social-tariff notice.
        Dim strMsgSocial As String
        ''''''''''''''''''''''
        Dim strFatId As String
        ' This is rebuilt for every row from scratch, so a header or notice from one invoice never
        ' carries over to the next.
        Dim strMessage As String
        Dim rsO As ADODB.Recordset
        Dim rsI As ADODB.Recordset
        ' The machine name tags every temp_fatura row this routine deletes, inserts, updates and
        ' reads, so workstations sharing the database see only their own staging rows. The UPDATEs
        ' and the final SELECT compare TRIMmed values, while the DELETE compares the column as
        ' stored.
        Dim nomeMaquina As String = Environment.MachineName
        ' The report object is created here but loaded from the template file only after the
        ' staged rows are read back. If loading fails, the routine shows a message and returns
        ' without displaying anything.
        Dim rptFatura As ReportDocument = New ReportDocument
        ' This recordset receives the joined invoice query and is closed after the INSERT only if
        ' it is still open.
        Dim rs As New ADODB.Recordset

        Dim strFormula As String
        ' This starts as the template file name from configuration and may be rewritten with the
        ' barcode suffix before loading.
        Dim strModelo As String

        ''
        ''''
        ''
        Dim strAcesso As String
        Dim strAcessoFat As String
        Dim strAcessoCons As String
        ' This accumulates one parenthesised value tuple per row, each ending in a comma. It
        ' starts empty, so the single INSERT contains only this call's rows.
        Dim strAux As String = ""

        ''
        '' Verificar se existe mensagem.
        '' Se exitir colocar
        '' Se não houver colocar a padrão do banco

        strMsgSocial = LeConfig("FATURA_MENSAGEM")
        ' A blank setting or the literal "-1" counts as absent. In that case nothing follows the
        ' header and NSU lines unless the row has the social-tariff notice.
        If Len(Trim(strMsgSocial)) = 0 Or strMsgSocial = "-1" Then
            strMsgSocial = ""
        End If

        If aintSegVia > 0 Then


        End If


        '' De televendas
        strFatId = adblNumNf
        If aintSegVia > 0 Then
            strMesAnoAux = astrMesAno
        Else
            strMesAnoAux = astrMesAno
        End If

        '' Bandeira Tarifária
        If adblNumNf > 0 Then lngDIAS = BuscaBandeira(CDate("01" & "/" & strMesAnoAux))


        '' Exclui a memória temporária
        strAcesso = ""
        ' The delete runs before the query so that rows from an earlier print on this machine
        ' never mix into this one. Rows written by this call stay in the table until the next call
        ' from the same machine.
        strAcesso = strAcesso & "DELETE FROM " & strBD_FatWin & ".`temp_fatura` "
        strAcesso = strAcesso & "      WHERE `temp_fatura`.`nomemaquina` = """ & Trim(nomeMaquina) & """ "

        Call classMySQL.Executar(strAcesso)

        ' Monta comando select
        strAcesso = ""
        ' Each column gets an alias prefixed by its source (faturas_, classe_, unidb_,
        ' consumidor_), and the loop reads fields only by these aliases. Renaming a column means
        ' changing both the alias here and the Fields(...) read below.
        strAcesso = strAcesso & "SELECT " & vbNewLine
        '' Campos de nota fiscal
        strAcesso = strAcesso & "       `faturas`.`numnf`           AS `faturas_numnf`        , " & vbNewLine ' Double
        strAcesso = strAcesso & "       `faturas`.`cfop`            AS `faturas_cfop`         , " & vbNewLine ' Integer
        strAcesso = strAcesso & "       `faturas`.`zona`            AS `faturas_zona`         , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`livro`           AS `faturas_livro`        , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`conta`           AS `faturas_conta`        , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`agrupa_rota`     AS `faturas_rota`         , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`unid_id`         AS `faturas_unid_id`      , " & vbNewLine ' Long
        strAcesso = strAcesso & "       `faturas`.`cons_id`         AS `faturas_cons_id`      , " & vbNewLine ' Long
        strAcesso = strAcesso & "       `faturas`.`valortot`        AS `faturas_valortot`     , " & vbNewLine ' Double
        strAcesso = strAcesso & "       `faturas`.`valorliq`        AS `faturas_valorliq`     , " & vbNewLine ' Double
        strAcesso = strAcesso & "       `faturas`.`codclas`         AS `faturas_codclas`      , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`datavenc`        AS `faturas_datavenc`     , " & vbNewLine ' Date
        strAcesso = strAcesso & "       `faturas`.`banident`        AS `faturas_banident`     , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`banco_fatur`     AS `faturas_banco_fatur`  , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`mesano`          AS `faturas_mesano`       , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`mesano_ref`      AS `faturas_mesano_ref`   , " & vbNewLine ' Long
        strAcesso = strAcesso & "       `faturas`.`anomes_fat`      AS `faturas_mesano_fat`   , " & vbNewLine ' Long
        strAcesso = strAcesso & "       `faturas`.`dataapr`         AS `faturas_dataapr`      , " & vbNewLine ' Date
        strAcesso = strAcesso & "       `faturas`.`dataem`          AS `faturas_dataem`       , " & vbNewLine ' Date
        strAcesso = strAcesso & "       `faturas`.`dataproxleit`    AS `faturas_dataproxleit` , " & vbNewLine ' Date
        strAcesso = strAcesso & "       `faturas`.`dataleit`        AS `faturas_dataleit`     , " & vbNewLine ' Date
        strAcesso = strAcesso & "       `faturas`.`dataleitant`     AS `faturas_dataleitant`  , " & vbNewLine ' Date
        strAcesso = strAcesso & "       `faturas`.`fase`            AS `faturas_fase`         , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`ta`              AS `faturas_ta`           , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`tensao`          AS `faturas_tensao`       , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`codhash`         AS `faturas_codhash`      , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`itensserv`       AS `faturas_itensserv`    , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`nsu`             AS `faturas_nsu`          , " & vbNewLine ' Long
        '' 2 Campos do cod barra
        strAcesso = strAcesso & "       `faturas`.`codbarra`        AS `faturas_codbarra`     , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`dvcodbarra`      AS `faturas_dvcodbarra`   , " & vbNewLine ' String
        '' 2 campos do medidor
        strAcesso = strAcesso & "       `faturas`.`num_med`         AS `faturas_num_med`      , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`const_med`       AS `faturas_const_med`    , " & vbNewLine ' Double
        '' Campos para os itens de imposto
        strAcesso = strAcesso & "       `faturas`.`itensimp`        AS `faturas_itensimp`     , " & vbNewLine ' String
        strAcesso = strAcesso & "       `faturas`.`dias`            AS `faturas_dias`         , " & vbNewLine ' String
        '' Da classe
        '' 2 campos da classe de consumo da unidade consumidora
        strAcesso = strAcesso & "       `classe`.`codigo`           AS `classe_codigo`        , " & vbNewLine ' String
        strAcesso = strAcesso & "       `classe`.`descricao`        AS `classe_descricao`     , " & vbNewLine ' String
        ''======================================================================================================
        '' Da unidade consumidora
        strAcesso = strAcesso & "       `uc_faturamento`.`cpf_cnpj`          AS `unidb_cpf_cnpj`       , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`insc`              AS `unidb_insc`           , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`rg`                AS `unidb_rg`             , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`agenc`             AS `unidb_agenc`          , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`cc`                AS `unidb_cc`             , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`nome`              AS `unidb_nome`           , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`cidade`            AS `unidb_cidade`         , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`distrito`          AS `unidb_distrito`       , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`bairro`            AS `unidb_bairro`         , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`end`               AS `unidb_end`            , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`numero`            AS `unidb_numero`         , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`complement`        AS `unidb_complement`     , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`cep`               AS `unidb_cep`            , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`uf`                AS `unidb_uf`             , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`quadra`            AS `unidb_quadra`         , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`lote`              AS `unidb_lote`           , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`entrega`           AS `unidb_entrega`        , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`cid_entrega`       AS `unidb_cid_entrega`    , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`dis_entrega`       AS `unidb_dis_entrega`    , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`bai_entrega`       AS `unidb_bai_entrega`    , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`end_entrega`       AS `unidb_end_entrega`    , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`num_entrega`       AS `unidb_num_entrega`    , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`compl_entrega`     AS `unidb_compl_entrega`  , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`cep_entrega`       AS `unidb_cep_entrega`    , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`uf_entrega`        AS `unidb_uf_entrega`     , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`qua_entrega`       AS `unidb_qua_entrega`    , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`lot_entrega`       AS `unidb_lot_entrega`    , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`ultleit`           AS `unidb_ultleit`        , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`leit`              AS `unidb_leit`           , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`grupo`             AS `unidb_grupo`          , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`regiao`            AS `unidb_regiao`         , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`unid_id`           AS `unidb_unid_id`        , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`cons_id`           AS `unidb_cons_id`        , " & vbNewLine
        strAcesso = strAcesso & "       `uc_faturamento`.`conjuge_fatura`    AS `unidb_conjuge_fatura` , " & vbNewLine

        ''======================================================================================================
        '' Do consumidor
        strAcesso = strAcesso & "       `consum`.`consreg`          AS `consumidor_consreg`   , " & vbNewLine
        strAcesso = strAcesso & "       `consum`.`nome`             AS `consumidor_nome`      , " & vbNewLine
        strAcesso = strAcesso & "       `consum`.`nome_conjuge`     AS `consumidor_nome_conjuge`, " & vbNewLine
        strAcesso = strAcesso & "       `consum`.`cep`              AS `consumidor_cep`       , " & vbNewLine
        strAcesso = strAcesso & "       `consum`.`uf`               AS `consumidor_uf`        , " & vbNewLine
        strAcesso = strAcesso & "       `consum`.`cgc`              AS `consumidor_cgc`       , " & vbNewLine
        strAcesso = strAcesso & "       `consum`.`insc`             AS `consumidor_insc`      , " & vbNewLine
        strAcesso = strAcesso & "       `consum`.`rg`               AS `consumidor_rg`          " & vbNewLine

        ' The LEFT JOINs keep invoice rows that have no matching unit, consumer or class; those
        ' columns come back NULL, and the loop substitutes defaults. The unit is matched by
        ' uc_faturamento.id to nf.unid_id, the consumer by consreg to cons_id, and the class by
        ' codigo to codclas.
        strAcesso = strAcesso & "   FROM " & strBD_FatWin & ".nf AS `faturas` " & vbNewLine
        strAcesso = strAcesso & "   LEFT JOIN " & strBD_FatWin & ".`uc_faturamento` ON(`uc_faturamento`.`id` =  `faturas`.`unid_id`) " & vbNewLine
        strAcesso = strAcesso & "   LEFT JOIN " & strBD_FatWin & ".`consum` ON(`consum`.`consreg` =  `faturas`.`cons_id`) " & vbNewLine
        strAcesso = strAcesso & "   LEFT JOIN " & strBD_FatWin & ".`classe` ON(`classe`.`codigo` =  `faturas`.`codclas`) " & vbNewLine
        ' With an invoice number, the query is limited to that number within the reference month.
        ' The key is built from MM/yyyy with the year first, so "05/2020" gives 202005. Without a
        ' number, pCriterio is appended verbatim after WHERE 1 = 1, so it must be empty or begin
        ' with a conjunction such as AND.
        If adblNumNf > 0 Then
            strAcesso = strAcesso & "  WHERE `faturas`.`mesano_ref` = """ & CLng(Right(astrMesAno, 4) & Left(astrMesAno, 2)) & """ " & vbNewLine
            strAcesso = strAcesso & "    AND `faturas`.`numnf` = " & adblNumNf & vbNewLine
        Else
            strAcesso = strAcesso & "  WHERE 1 = 1 " & pCriterio
        End If

        ' State greater than 0 means the recordset opened. With zero rows, nothing is inserted,
        ' and the later steps find no rows for this machine, so no viewer is shown.
        Call classMySQL.Consultar(strAcesso, rs)
        With rs
            If .State > 0 Then
                If .RecordCount > 0 Then
                    ' One INSERT carries a VALUES tuple for every row. The values are positional:
                    ' 115 shared columns, plus 6 more when intIdEmpresa is 204. The column order
                    ' here and the append order in the loop must change together, or values shift
                    ' into the wrong columns.
                    strAcesso = "INSERT INTO " & vbNewLine
                    strAcesso = strAcesso & strBD_FatWin & ".`temp_fatura` ( " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`segvia`                  , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`nomemaquina`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`numnf`                   , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`cfop`                    , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`zona`                    , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`livro`                   , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`conta`                   , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`cons_id`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`unid_id`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`rota`                    , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`valortot`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`valorliq`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`codclas`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`datavenc`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`banident`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`banco_fatur`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`mesano`                  , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`mesanoref`               , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`anomes_fat`               , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dataapr`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dataemissao`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dataproxleit`            , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dataleit`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dataleitant`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`fase`                    , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`ta`                      , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`tensao`                  , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`codhash`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`codbarra`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dvcodbarra`              , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`descclasse`              , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`num_med`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`const_med`               , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`cpf_cnpj`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`rg_ie`                   , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`cgc`                     , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`insc`                    , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`agenc`                   , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`cc`                      , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`nomecons`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`refcons`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`cidade`                  , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`distrito`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`bairro`                  , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`rua`                     , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`numero`                  , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`complement`              , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`cep`                     , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`uf`                      , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`quadra`                  , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`lote`                    , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`entrega`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`cid_entrega`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dis_entrega`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`bai_entrega`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`end_entrega`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`num_entrega`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`compl_entrega`           , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`cep_entrega`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`uf_entrega`              , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`qua_entrega`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`lot_entrega`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`grupo`                   , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`leit`                    , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`leituraant`              , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`consfaturado`            , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`conslido`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`consresiduo`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`valorconsumo`            , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`diasconsumo`             , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`vlrdiario`               , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`mediaconsumodiario`      , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`maiorconsumo`            , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`mesmaiorconsumo`         , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`menorconsumo`            , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`mesmenorconsumo`         , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`mediaconsumo3meses`      , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`baseicms`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`aliqicms`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`vlricms`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`baseicms1`               , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`aliqicms1`               , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`vlricms1`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`basepis`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`aliqpis`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`vlrpis`                  , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`basecofins`              , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`aliqcofins`              , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`vlrcofins`               , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`vlrconsutrib`            , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`baseicmstotal`           , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`vlricmstotal`            , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dec_meta`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`fec_meta`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dic_meta`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`fic_meta`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dmic`                    , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dec_rea`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`fec_rea`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dic_rea`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`fic_rea`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`dmic_rea`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`refindicador`            , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`ret_irpj`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`ret_pis`                 , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`ret_csll`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`ret_cofins`              , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`comp_energia`            , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`comp_transmissao`        , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`comp_distribuicao`       , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`comp_encargos_setoriais` , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`mensagem`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`itensImp`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`bandeira`                , " & vbNewLine
                    strAcesso = strAcesso & "`temp_fatura`.`ocorrencia`               " & vbNewLine

                    ' The leading comma continues the list after ocorrencia. The literals for
                    ' these six columns are appended per row under the same intIdEmpresa test
                    ' further down.
                    If intIdEmpresa = 204 Then
                        strAcesso = strAcesso & ",`temp_fatura`.`reaviso_vecto`                    ," & vbNewLine
                        strAcesso = strAcesso & "`temp_fatura`.`reaviso_numnf`                    ," & vbNewLine
                        strAcesso = strAcesso & "`temp_fatura`.`reaviso_valor`                    ," & vbNewLine
                        strAcesso = strAcesso & "`temp_fatura`.`reaviso_mesano`                   ," & vbNewLine
                        strAcesso = strAcesso & "`temp_fatura`.`reaviso_identificador`            ," & vbNewLine
                        strAcesso = strAcesso & "`temp_fatura`.`reaviso_mensagem`"
                    End If
                    strAcesso = strAcesso & " ) VALUES " & vbNewLine

                    ' Each pass reads one joined invoice row, derives its values, and appends its
                    ' tuple to strAux. MoveNext at the end of the loop advances the recordset
                    ' until EOF.
                    While Not .EOF
                        '' Documento
                        ''Grupo dos dados principais sem repetição
                        dblNumNf = IIf(String.IsNullOrEmpty(.Fields("faturas_numnf").Value.ToString()), 0, .Fields("faturas_numnf").Value.ToString())
                        dblCfop = IIf(String.IsNullOrEmpty(.Fields("faturas_cfop").Value.ToString()), 0, .Fields("faturas_cfop").Value.ToString())
                        strZona = IIf(String.IsNullOrEmpty(.Fields("faturas_zona").Value.ToString()), "0", .Fields("faturas_zona").Value.ToString())
                        strLivro = IIf(String.IsNullOrEmpty(.Fields("faturas_livro").Value.ToString()), "0", .Fields("faturas_livro").Value.ToString())
                        strConta = IIf(String.IsNullOrEmpty(.Fields("faturas_conta").Value.ToString()), "0", .Fields("faturas_conta").Value.ToString())
                        strRota = IIf(String.IsNullOrEmpty(.Fields("faturas_rota").Value.ToString()), "0", .Fields("faturas_rota").Value.ToString())
                        lngUnidId = IIf(String.IsNullOrEmpty(.Fields("faturas_unid_id").Value.ToString()), "0", .Fields("faturas_unid_id").Value.ToString())
                        lngConsId = IIf(String.IsNullOrEmpty(.Fields("faturas_cons_id").Value.ToString()), "0", .Fields("faturas_cons_id").Value.ToString())

                        ' This call runs with the invoice's consumer, unit, zona, livro and conta
                        ' before any of the row's amounts are read. It also comes before
                        ' MaiorMenorMediaConsumos and the pending-balance UPDATEs that run after
                        ' the loop.
                        Call RefazConsumos(lngConsId, lngUnidId, strZona, strLivro, strConta)

                        sngValorTot = IIf(String.IsNullOrEmpty(.Fields("faturas_valortot").Value.ToString()), 0, .Fields("faturas_valortot").Value.ToString())
                        sngValorLiq = IIf(String.IsNullOrEmpty(.Fields("faturas_valorliq").Value.ToString()), 0, .Fields("faturas_valorliq").Value.ToString())
                        strCodClas = IIf(String.IsNullOrEmpty(.Fields("faturas_codclas").Value.ToString()), "0", .Fields("faturas_codclas").Value.ToString())
                        dtaDataVenc = IIf(String.IsNullOrEmpty(.Fields("faturas_datavenc").Value.ToString()), "1900-01-01", .Fields("faturas_datavenc").Value.ToString())
                        strBanIdent = IIf(String.IsNullOrEmpty(.Fields("faturas_banident").Value.ToString()), "", .Fields("faturas_banident").Value.ToString())
                        strBanco_fatur = IIf(String.IsNullOrEmpty(.Fields("faturas_banco_fatur").Value.ToString()), "", .Fields("faturas_banco_fatur").Value.ToString())
                        strMesAno = IIf(String.IsNullOrEmpty(.Fields("faturas_mesano").Value.ToString()), "", .Fields("faturas_mesano").Value.ToString())
                        lngMesAnoRef = IIf(String.IsNullOrEmpty(.Fields("faturas_mesano_ref").Value.ToString()), 0, .Fields("faturas_mesano_ref").Value.ToString())
                        lngMesAnoFat = IIf(String.IsNullOrEmpty(.Fields("faturas_mesano_fat").Value.ToString()), 0, .Fields("faturas_mesano_fat").Value.ToString())
                        dtaDataApr = IIf(String.IsNullOrEmpty(.Fields("faturas_dataapr").Value.ToString()), "1900-01-01", .Fields("faturas_dataapr").Value.ToString())
                        dtaDataEmis = IIf(String.IsNullOrEmpty(.Fields("faturas_dataem").Value.ToString()), "1900-01-01", .Fields("faturas_dataem").Value.ToString())
                        dtaDataProxLeit = IIf(String.IsNullOrEmpty(.Fields("faturas_dataproxleit").Value.ToString()), "1900-01-01", .Fields("faturas_dataproxleit").Value.ToString())
                        dtaDataLeit = IIf(String.IsNullOrEmpty(.Fields("faturas_dataleit").Value.ToString()), "1900-01-01", .Fields("faturas_dataleit").Value.ToString())
                        dtaDataLeitAnt = IIf(String.IsNullOrEmpty(.Fields("faturas_dataleitant").Value.ToString()), "1900-01-01", .Fields("faturas_dataleitant").Value.ToString())
                        ' The Trim is applied after the fallback is chosen, so a value made only
                        ' of spaces is kept as an empty string rather than replaced by the
                        ' default.
                        strFase = Trim(IIf(String.IsNullOrEmpty(.Fields("faturas_fase").Value.ToString()), "M", .Fields("faturas_fase").Value.ToString()))
                        strTa = Trim(IIf(String.IsNullOrEmpty(.Fields("faturas_ta").Value.ToString()), "01B100", .Fields("faturas_ta").Value.ToString()))
                        strTensao = Trim(IIf(String.IsNullOrEmpty(.Fields("faturas_tensao").Value.ToString()), "220", .Fields("faturas_tensao").Value.ToString()))
                        strCodHash = Trim(IIf(String.IsNullOrEmpty(.Fields("faturas_codhash").Value.ToString()), "", .Fields("faturas_codhash").Value.ToString()))
                        strItensServ = Trim(IIf(String.IsNullOrEmpty(.Fields("faturas_itensserv").Value.ToString()), "", .Fields("faturas_itensserv").Value.ToString()))
                        strItensImp = Trim(IIf(String.IsNullOrEmpty(.Fields("faturas_itensimp").Value.ToString()), "", .Fields("faturas_itensimp").Value.ToString()))
                        ' A NULL NSU becomes 0, which suppresses the NSU line in the message.
                        lngNSU = IIf(String.IsNullOrEmpty(.Fields("faturas_nsu").Value.ToString()), "0", .Fields("faturas_nsu").Value.ToString())

                        '' Última Mensagem
                        strInfoPix = ""
                        ''
                        If Left(strCodClas, 1) = "9" Then
                            '' Tarifa Social
                            If Len(Trim(astrMesAno)) = 0 Then
                                astrMesAno = strMesAnoAux
                            End If
                            ' The notice is added only when the class code starts with 9 and the
                            ' month/year is one of six listed values. An empty month/year is first
                            ' replaced by strMesAnoAux. The notice ends with the abbreviation held
                            ' in gstrEmpresa_Sigla.
                            If astrMesAno = "09/2010" Or astrMesAno = "10/2010" Or astrMesAno = "11/2010" Or astrMesAno = "12/2010" Or astrMesAno = "01/2011" Or astrMesAno = "02/2011" Then
                                strInfoPix = strInfoPix & "TARIFA SOCIAL DE ENERGIA ELETRICA PARA TODAS AS" & vbNewLine
                                strInfoPix = strInfoPix & "FAMILIAS QUE ESTEJAM INSCRITAS NO CADASTRO UNICO" & vbNewLine
                                strInfoPix = strInfoPix & "DE PROGRAMAS SOCIAIS, E SEUS MORADORES QUE" & vbNewLine
                                strInfoPix = strInfoPix & "RECEBAM BENEFICIOS DE PRESTACAO DA ASSISTENCIA" & vbNewLine
                                strInfoPix = strInfoPix & "SOCIAL CONFORME LEI Nº 12.212 DE 2010." & vbNewLine
                                strInfoPix = strInfoPix & "QUALQUER DUVIDA, FAVOR DIRIGIR-SE A " & gstrEmpresa_Sigla & "."
                            End If

                        End If

                        ' For example, second copy (1) with NSU 123 and no notice gives "SEGUNDA
                        ' VIA", then "NSU: 0000000123", then the configured message, on separate
                        ' lines. Value 2 uses the non-fiscal demonstrative header instead; any
                        ' other value has no header.
                        If aintSegVia = 1 Then
                            strMessage = "SEGUNDA VIA" & vbNewLine
                            strMessage = strMessage & IIf(lngNSU > 0, "NSU: " & Format(lngNSU, "0000000000") & vbNewLine, "")
                            strMessage = strMessage & IIf(Trim(strInfoPix) <> "", strInfoPix, strMsgSocial)
                        ElseIf aintSegVia = 2 Then
                            strMessage = "DEMONSTRATIVO DA FATURA, SEM VALOR FISCAL" & vbNewLine
                            strMessage = strMessage & IIf(lngNSU > 0, "NSU: " & Format(lngNSU, "0000000000") & vbNewLine, "")
                            strMessage = strMessage & IIf(Trim(strInfoPix) <> "", strInfoPix, strMsgSocial)
                        Else
                            strMessage = IIf(lngNSU > 0, "NSU: " & Format(lngNSU, "0000000000") & vbNewLine, "")
                            strMessage = strMessage & IIf(Trim(strInfoPix) <> "", strInfoPix, strMsgSocial)
                        End If

                        '' Codigo de barras
                        strCodBarra = Trim(IIf(String.IsNullOrEmpty(.Fields("faturas_codbarra").Value.ToString()), "", .Fields("faturas_codbarra").Value.ToString()))
                        strDVCodBarra = Trim(IIf(String.IsNullOrEmpty(.Fields("faturas_dvcodbarra").Value.ToString()), "", .Fields("faturas_dvcodbarra").Value.ToString()))
                        ' A barcode is built only when none is stored. MontaCodBarras receives the
                        ' invoice number, the row's own mesano, the net value and
                        ' zona/livro/conta, so the same inputs always reach it for the same
                        ' invoice.
                        If Len(strCodBarra) = 0 Then
                            Call MontaCodBarras(dblNumNf, _
                                                strMesAno, _
                                                sngValorLiq, _
                                                strZona, _
                                                strLivro, _
                                                strConta, _
                                                strCodBarra, _
                                                strDVCodBarra)
                        Else
                        End If

                        '' Cliente
                        strRegiao = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_regiao").Value.ToString()), "U", .Fields("unidb_regiao").Value.ToString()))
                        ' A missing class row yields an empty description, because
                        ' DBNull.ToString() is empty. The rural suffix is still appended when the
                        ' class code and region qualify.
                        strDescClasse = Trim(.Fields("classe_descricao").Value.ToString()) & IIf(Left(strCodClas, 1) = "9", IIf(strRegiao = "R", " (RURAL)", ""), "") ' Classe de consumo
                        strNum_Med = Trim(IIf(String.IsNullOrEmpty(.Fields("faturas_num_med").Value.ToString()), "", .Fields("faturas_num_med").Value.ToString()))
                        ' A NULL const_med becomes 0 and is written as a bare number with a dot
                        ' decimal.
                        sngConst_Med = IIf(String.IsNullOrEmpty(.Fields("faturas_const_med").Value.ToString()), "0", .Fields("faturas_const_med").Value.ToString())
                        strCPF_CNPJ = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cpf_cnpj").Value.ToString()), "", .Fields("unidb_cpf_cnpj").Value.ToString()))
                        strINSC = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_insc").Value.ToString()), "", .Fields("unidb_insc").Value.ToString()))
                        strRG = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_rg").Value.ToString()), "", .Fields("unidb_rg").Value.ToString()))
                        strAGE = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_agenc").Value.ToString()), "", .Fields("unidb_agenc").Value.ToString()))
                        strCC = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cc").Value.ToString()), "", .Fields("unidb_cc").Value.ToString()))
                        strNomeCons = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_nome").Value.ToString()), "", .Fields("unidb_nome").Value.ToString()))
                        strCidade = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cidade").Value.ToString()), "", .Fields("unidb_cidade").Value.ToString()))
                        strDistrito = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_distrito").Value.ToString()), "", .Fields("unidb_distrito").Value.ToString()))
                        strBairro = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_bairro").Value.ToString()), "", .Fields("unidb_bairro").Value.ToString()))
                        strRua = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_end").Value.ToString()), "", .Fields("unidb_end").Value.ToString()))
                        strNumero = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_numero").Value.ToString()), "", .Fields("unidb_numero").Value.ToString()))
                        strComplement = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_complement").Value.ToString()), "", .Fields("unidb_complement").Value.ToString()))
                        strCep = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cep").Value.ToString()), "", .Fields("unidb_cep").Value.ToString()))
                        strUF = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_uf").Value.ToString()), "", .Fields("unidb_uf").Value.ToString()))
                        strLote = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_lote").Value.ToString()), "", .Fields("unidb_lote").Value.ToString()))
                        strQuadra = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_quadra").Value.ToString()), "", .Fields("unidb_quadra").Value.ToString()))
                        ' This Long is written unquoted; a NULL value becomes 0.
                        lngEntrega = IIf(String.IsNullOrEmpty(.Fields("unidb_entrega").Value.ToString()), "0", .Fields("unidb_entrega").Value.ToString()) ' Longo
                        strCidEnt = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cid_entrega").Value.ToString()), "", .Fields("unidb_cid_entrega").Value.ToString()))
                        strDisEnt = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_dis_entrega").Value.ToString()), "", .Fields("unidb_dis_entrega").Value.ToString()))
                        strBaiEnt = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_bai_entrega").Value.ToString()), "", .Fields("unidb_bai_entrega").Value.ToString()))
                        strEndEnt = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_end_entrega").Value.ToString()), "", .Fields("unidb_end_entrega").Value.ToString()))
                        strNumEnt = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_num_entrega").Value.ToString()), "", .Fields("unidb_num_entrega").Value.ToString()))
                        strComple = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_compl_entrega").Value.ToString()), "", .Fields("unidb_compl_entrega").Value.ToString()))
                        strCepEnt = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_cep_entrega").Value.ToString()), "", .Fields("unidb_cep_entrega").Value.ToString()))
                        strUFEnt = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_uf_entrega").Value.ToString()), "", .Fields("unidb_uf_entrega").Value.ToString()))
                        strLoteEnt = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_lot_entrega").Value.ToString()), "", .Fields("unidb_lot_entrega").Value.ToString()))
                        strQuaEnt = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_qua_entrega").Value.ToString()), "", .Fields("unidb_qua_entrega").Value.ToString()))
                        strGrupo = Trim(IIf(String.IsNullOrEmpty(.Fields("unidb_grupo").Value.ToString()), "", .Fields("unidb_grupo").Value.ToString()))
                        lngUnidIdUc = IIf(String.IsNullOrEmpty(.Fields("unidb_unid_id").Value.ToString()), "0", .Fields("unidb_unid_id").Value.ToString())
                        lngConsIdUc = IIf(String.IsNullOrEmpty(.Fields("unidb_cons_id").Value.ToString()), "0", .Fields("unidb_cons_id").Value.ToString())
                        ' CLng turns the flag text into a number, so any non-numeric value raises
                        ' a conversion error on this row.
                        iConjuge_fatura = CLng(IIf(String.IsNullOrEmpty(.Fields("unidb_conjuge_fatura").Value.ToString()), "0", .Fields("unidb_conjuge_fatura").Value.ToString()))

                        strNomeEnt = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_nome").Value.ToString()), "", .Fields("consumidor_nome").Value.ToString()))
                        strNomeEntConjuge = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_nome_conjuge").Value.ToString()), "", .Fields("consumidor_nome_conjuge").Value.ToString()))
                        strCepEntCon = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_cep").Value.ToString()), "", .Fields("consumidor_cep").Value.ToString()))
                        strUFEntCon = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_uf").Value.ToString()), "", .Fields("consumidor_uf").Value.ToString()))
                        strCnpjEntCon = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_cgc").Value.ToString()), "", .Fields("consumidor_cgc").Value.ToString()))
                        strInsEntCon = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_insc").Value.ToString()), "", .Fields("consumidor_insc").Value.ToString()))
                        strRgEntCon = Trim(IIf(String.IsNullOrEmpty(.Fields("consumidor_rg").Value.ToString()), "", .Fields("consumidor_rg").Value.ToString()))

                        '' Sobre oferta Uso / Demanda
                        sngVlrSobreOfertaUso = BuscaVlrItem(strItensServ, "0302990039") ' Sobre oferta Uso

                        ' The codes here are passed as text and matched by BuscaVlrItem against
                        ' the itensserv text of this row only.
                        sngVlrTUSD = BuscaVlrItem(strItensServ, "0302990040") ' TUSD
                        sngVlrTE = BuscaVlrItem(strItensServ, "030201009") ' TE
                        sngVlrTIFaturada = BuscaVlrItem(strItensServ, "030201008") ' TI

                        '' Tarifadas
                        sngQtdConsKWhTarifado = BuscaVlrItem(strItensServ, "0302020998")
                        ' Code 030202009 is read here for the average and read again as part of
                        ' the four-code sum assigned to sngVlr0302020026.
                        SngQtdMediaKWhTarifado = BuscaVlrItem(strItensServ, "030202009")

                        ' DateDiff with "d" counts calendar days from the previous reading to the
                        ' current one, so readings 30 days apart give 30. The result is negative
                        ' if the previous date is later than the current one.
                        lngQtdDiasAberto = DateDiff("d", dtaDataLeitAnt, dtaDataLeit) ' menos as duas leituras

                        ' This guard keeps the divisions from running on a zero day count. For
                        ' example, 450 over 30 days hands Arredondar 15 with 2 as the second
                        ' argument; with 0 days both figures are set to 0.
                        If lngQtdDiasAberto <> 0 Then
                            sngQtdMediaDiaKWhTarifados = Arredondar(SngQtdMediaKWhTarifado / lngQtdDiasAberto, 2)
                            sngVlrDecRem = Arredondar(sngVlrTE / lngQtdDiasAberto, 0)
                        Else
                            sngQtdMediaDiaKWhTarifados = 0
                            sngVlrDecRem = 0
                        End If

                        ' The TI value computed above is passed in, so this call must stay after
                        ' the BuscaVlrItem reads it depends on.
                        Call MaiorMenorMediaConsumos(lngUnidId, lngConsId, sngVlrTIFaturada, sngMaiorConsumo, sngMenorConsumo, csgMediaConsumo, strMaiorMesConsumo, strMenorMesConsumo)


                        ' Each retained tax is its own item code in itensserv and is read
                        ' independently of the others.
                        sngVlrCofinsRetido = BuscaVlrItem(strItensServ, "0302030001") ' Cofins Retido
                        sngVlrPISRetido = BuscaVlrItem(strItensServ, "0302030002") ' PIS Retido
                        sngVlrIRPJRetido = BuscaVlrItem(strItensServ, "0302030009") ' IRPJ
                        sngVlrCSLLRetido = BuscaVlrItem(strItensServ, "0302030003") ' CSLL

                        '' Mensalidade Aparelho de Medição
                        sngVlr0302020031 = BuscaVlrItem(strItensServ, "0302030013")
                        '' Contrib Ilum Pub
                        sngVlr0302020032 = BuscaVlrItem(strItensServ, "0302030010")

                        '' Código: 0302020026 e Descrição: Parcelamento
                        sngVlr0302020027 = BuscaVlrItem(strItensServ, "0302020033")

                        '' Código: 0302020032 e Descrição: REA Pis / Cofins, Pis e Cofins
                        sngVlr0302020034 = BuscaVlrItem(strItensServ, "0302990303")

                        '' Código: 0302020031 e Descrição: Outros Acréscimos, Summonte, Mora Cred, Correção Monetária
                        sngVlr0302020035 = BuscaVlrItem(strItensServ, "0302020029")

                        '' Código: 0302020035 e Descrição: REA ICMS
                        sngVlr0302020036 = BuscaVlrItem(strItensServ, "0302020034")

                        '' Código: 0302990304 e Descrição: Difernça Pis / Cofins
                        sngVlr0302020037 = BuscaVlrItem(strItensServ, "0302990304")

                        '' Código: 0302020030 e Descrição: Difernça Icms
                        sngVlr0302020038 = BuscaVlrItem(strItensServ, "0302020030")

                        '' Meta ICMS
                        sngVlr0302020026 = BuscaVlrItem(strItensServ, "030202009") + _
                                           BuscaVlrItem(strItensServ, "0302030009") + _
                                           BuscaVlrItem(strItensServ, "0302020029") + _
                                           BuscaVlrItem(strItensServ, "0302020030")

                        '' Meta PIS/COFINS
                        sngVlr0302020028 = BuscaVlrItem(strItensServ, "0302030015")

                        '' Meta PIS/COFINS Dif 20090409
                        sngVlr0302020029 = BuscaVlrItem(strItensServ, "0302030014")


                        '' Bloco Valores antes da Tarifação
                        '' Código: 0302080101 Descrição: Subsídio Tarifário de Distribuição TUSD
                        sngVlr0302080101 = BuscaVlrItem(strItensServ, "0302080101")
                        '' Código: 0302080001 Descrição: Desconto Subsídio Tarifário de Distribuição TUSD
                        sngVlr0302080001 = BuscaVlrItem(strItensServ, "0302080001")

                        '' Código: 0302080102 Descrição: Subsídio Tarifário de Distribuição TE
                        sngVlr0302080102 = BuscaVlrItem(strItensServ, "0302080102")
                        '' Código: 0302080002 Descrição: Desconto Subsídio Tarifário de Distribuição TE
                        sngVlr0302080002 = BuscaVlrItem(strItensServ, "0302080002")

                        '' Código: 0302080103 Descrição: Subsídio Tarifário de Fornecimento TUSD
                        sngVlr0302080103 = BuscaVlrItem(strItensServ, "0302080103")
                        '' Código: 0302080003 Descrição: Desconto CCC Subsídio Tarifário de Fornecimento TUSD
                        sngVlr0302080003 = BuscaVlrItem(strItensServ, "0302080003")

                        '' Código: 0302080104 Descrição: Subsídio Tarifário de Fornecimento TE
                        sngVlr0302080104 = BuscaVlrItem(strItensServ, "0302080104")
                        '' Código: 0302080004 Descrição: Desconto CCC Subsídio Tarifário de Fornecimento TE
                        sngVlr0302080004 = BuscaVlrItem(strItensServ, "0302080004")

                        '' Código: 0302080105 Descrição: Desconto Subsidio Tarifario
                        sngVlr0302080105 = BuscaVlrItem(strItensServ, "0302080105")
                        '' Código: 0302080005 Descrição: Desconto CCC Subsídio Tarifário de Fornecimento TE
                        sngVlr0302080005 = BuscaVlrItem(strItensServ, "0302080005")

                        '' Código: 0302080099 Descrição: Ref ao item Desconto CCC Subsídio Tarifário de Fornecimento TE
                        strItemIndicador = BuscaRefItem(strItensServ, "0302080099")

                        '' Bloco antes da Tarifação
                        '' Código: 9090000004 Descrição: Parc Valor TUSD Real
                        sngVlr9090000004 = BuscaVlrItem(strItensServ, "9090000004")
                        '' Código: 9090000001 Descrição: Parc Valor TE Real
                        sngVlr9090000001 = BuscaVlrItem(strItensServ, "9090000001")
                        '' Código: 9090000003 Descrição: Parc Valor TUSD Devido
                        sngVlr9090000003 = BuscaVlrItem(strItensServ, "9090000003")
                        '' Código: 9090000002 Descrição: Parc Valor TE Devido
                        sngVlr9090000002 = BuscaVlrItem(strItensServ, "9090000002")

                        '' Bloco Compensação
                        sngQtdRetTUSDComp = 0
                        ' All four are zeroed on every row, so the compensation columns never
                        ' carry values from a previous row.
                        sngQtdRetTUSDCompP = 0
                        sngQtdRetTESub = 0
                        sngQtdRetTESubP = 0

                        ' Mensagem de autenticidade
                        ' Codigo: 90410000 Autenticidade
                        strRef9041 = BuscaRefItem(strItensServ, "90410000")

                        ''
                        '' Comando SQL para alimentar as tabelas
                        ''
                        strAux = strAux & vbNewLine & "("
                        ' The copy type and machine name open every tuple. segvia is an unquoted
                        ' number, so 0, 1 and 2 are stored as given.
                        strAux = strAux & aintSegVia & ", "
                        strAux = strAux & """" & nomeMaquina & """, "
                        ' Numbers are concatenated through implicit String conversion, which
                        ' follows the current culture. Replacing "," with "." turns a comma
                        ' decimal such as 1234,56 into 1234.56 for MySQL.
                        strAux = strAux & Replace(dblNumNf, ",", ".") & ", "
                        strAux = strAux & Replace(dblCfop, ",", ".") & ", "
                        ' Text values are escaped and wrapped in double quotes, which MySQL reads
                        ' as string literals in its default SQL mode.
                        strAux = strAux & """" & EscapaLiteralSql(strZona) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strLivro) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strConta) & """, "
                        ' The consumer and unit ids are written inside quotes even though they are
                        ' numeric. MySQL converts the quoted text when storing them.
                        strAux = strAux & """" & lngConsId & """, "
                        strAux = strAux & """" & lngUnidId & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strRota) & """, "
                        strAux = strAux & Replace(sngValorTot, ",", ".") & ", "
                        strAux = strAux & Replace(sngValorLiq, ",", ".") & ", "
                        strAux = strAux & """" & EscapaLiteralSql(strCodClas) & """, "
                        ' Dates are written as yyyy-MM-dd text, whatever the machine's culture, so
                        ' MySQL parses them the same way everywhere.
                        strAux = strAux & """" & Format(dtaDataVenc, "yyyy-MM-dd") & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strBanIdent) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strBanco_fatur) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strMesAno) & """, "
                        ' The two year-month keys are written bare, without quotes.
                        strAux = strAux & lngMesAnoRef & ", "
                        strAux = strAux & lngMesAnoFat & ", "
                        strAux = strAux & """" & Format(dtaDataApr, "yyyy-MM-dd") & """, "
                        strAux = strAux & """" & Format(dtaDataEmis, "yyyy-MM-dd") & """, "
                        strAux = strAux & """" & Format(dtaDataProxLeit, "yyyy-MM-dd") & """, "
                        strAux = strAux & """" & Format(dtaDataLeit, "yyyy-MM-dd") & """, "
                        strAux = strAux & """" & Format(dtaDataLeitAnt, "yyyy-MM-dd") & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strFase) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strTa) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strTensao) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strCodHash) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strCodBarra) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strDVCodBarra) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strDescClasse) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strNum_Med) & """, "
                        strAux = strAux & Replace(sngConst_Med, ",", ".") & ", "
                        strAux = strAux & """" & EscapaLiteralSql(strCPF_CNPJ) & """, "
                        ' For rg_ie, the unit's INSC is used when it is non-empty; otherwise its
                        ' RG is used.
                        strAux = strAux & """" & EscapaLiteralSql(IIf(Len(strINSC) > 0, strINSC, strRG)) & """, "
                        ' cgc receives the consumer's cgc. The next column, insc, receives the
                        ' consumer's INSC, or the consumer's RG when INSC is empty.
                        strAux = strAux & """" & EscapaLiteralSql(strCnpjEntCon) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(IIf(Len(strInsEntCon) > 0, strInsEntCon, strRgEntCon)) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strAGE) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strCC) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strNomeCons) & """, "
                        ' refcons gets the consumer's name only when the unit's cons_id differs
                        ' from the invoice's; otherwise the unit's name is repeated.
                        strAux = strAux & """" & EscapaLiteralSql(IIf(lngConsIdUc <> lngConsId, strNomeEnt, strNomeCons)) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strCidade) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strDistrito) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strBairro) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strRua) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strNumero) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strComplement) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strCep) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strUF) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strQuadra) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strLote) & """, "
                        ' The delivery flag is the only unquoted value among the address fields.
                        strAux = strAux & lngEntrega & ", "
                        strAux = strAux & """" & EscapaLiteralSql(strCidEnt) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strDisEnt) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strBaiEnt) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strEndEnt) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strNumEnt) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strComple) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strCepEnt) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strUFEnt) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strQuaEnt) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strLoteEnt) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strGrupo) & """, "
                        ' From here on the values are positional and do not follow the column
                        ' names. This first value fills leit, and the following ones continue
                        ' through leituraant, consfaturado and onward.
                        strAux = strAux & Replace(sngVlrSobreOfertaUso, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlrTUSD, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlrTE, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlrTIFaturada, ",", ".") & ", "
                        strAux = strAux & Replace(sngQtdConsKWhTarifado, ",", ".") & ", "
                        strAux = strAux & Replace(SngQtdMediaKWhTarifado, ",", ".") & ", "
                        ' The day count fills diasconsumo, and the two per-day figures after it
                        ' fill vlrdiario and mediaconsumodiario.
                        strAux = strAux & lngQtdDiasAberto & ", "
                        strAux = strAux & Replace(sngQtdMediaDiaKWhTarifados, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlrDecRem, ",", ".") & ", "
                        strAux = strAux & Replace(sngMaiorConsumo, ",", ".") & ", "
                        strAux = strAux & """" & EscapaLiteralSql(strMaiorMesConsumo) & """, "
                        strAux = strAux & Replace(sngMenorConsumo, ",", ".") & ", "
                        strAux = strAux & """" & EscapaLiteralSql(strMenorMesConsumo) & """, "
                        strAux = strAux & Replace(csgMediaConsumo, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlrCofinsRetido, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlrPISRetido, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlrIRPJRetido, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlrCSLLRetido, ",", ".") & ", "

                        '' Campos
                        strAux = strAux & Replace(sngVlr0302020031, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302020032, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302020027, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302020034, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302020035, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302020036, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302020037, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302020038, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302020026, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302020028, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302020029, ",", ".") & ", "

                        ''
                        strAux = strAux & Replace(sngVlr0302080101, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302080102, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302080103, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302080104, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302080105, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302080001, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302080002, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302080003, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302080004, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr0302080005, ",", ".") & ", "


                        ''
                        strAux = strAux & """" & EscapaLiteralSql(strItemIndicador) & """, "
                        strAux = strAux & Replace(sngVlr9090000004, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr9090000001, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr9090000003, ",", ".") & ", "
                        strAux = strAux & Replace(sngVlr9090000002, ",", ".") & ", "

                        ' These are always 0 here and fill the four comp_* columns.
                        strAux = strAux & Replace(sngQtdRetTUSDComp, ",", ".") & ", "
                        strAux = strAux & Replace(sngQtdRetTUSDCompP, ",", ".") & ", "
                        strAux = strAux & Replace(sngQtdRetTESub, ",", ".") & ", "
                        strAux = strAux & Replace(sngQtdRetTESubP, ",", ".") & ", "

                        ' The message can contain line breaks. EscapaLiteralSql leaves them alone,
                        ' so they are stored inside the quoted literal as they are.
                        strAux = strAux & """" & EscapaLiteralSql(strMessage) & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strItensImp) & """, "
                        ' The tariff-flag result is quoted like text for the bandeira column. It
                        ' is the same value for every row in this call.
                        strAux = strAux & """" & lngDIAS & """, "
                        strAux = strAux & """" & EscapaLiteralSql(strRef9041) & """ "

                        ' For intIdEmpresa 204, the six reaviso columns get fixed placeholder
                        ' literals in single quotes, unlike the double-quoted values above.
                        If intIdEmpresa = 204 Then
                            strAux = strAux & ",'1991-01-01',"
                            strAux = strAux & "0,"
                            strAux = strAux & "0,"
                            strAux = strAux & "'99/9999',"
                            strAux = strAux & "'',"
                            strAux = strAux & "''"

                        End If

                        ' Each tuple ends with a comma. The final comma is removed by Left(...,
                        ' Len - 1) when the statement is executed.
                        strAux = strAux & "),"

                        ''
                        '' Fim alimentação

                        .MoveNext()
                    End While
                    '' Altera a memória
                    Call classMySQL.Executar(strAcesso & Left(strAux, Len(strAux) - 1))

                End If
                ' The recordset is closed only if it is open, so a query that failed to open skips
                ' the close.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End If
        End With



        ''
        '' Altera a coluna da temp fatura
        Dim iCont As Long
        ' The counter runs from 0 to 11, one UPDATE for each numbered history slot in consumos
        ' (valor0..valor11, datapag0..datapag11, mesano0..mesano11).
        iCont = 0
        Do
            ' Each pass adds slot N's value to valorpend and 1 to totalpend when that slot is
            ' unpaid (NULL or zero date), has a month, and differs from the invoice's month. For
            ' example, unpaid slots 3 and 7 give valor3+valor7 and a count of 2, on top of the
            ' column defaults left by the INSERT.
            strAcesso = "UPDATE " & strBD_FatWin & ".temp_fatura, " & _
                                    strBD_FatWin & ".`consumos` " & _
                                    "SET temp_fatura.valorpend = temp_fatura.valorpend + consumos.valor" & iCont & ", " & _
                                    "temp_fatura.totalpend = temp_fatura.totalpend + 1 " & _
                         "WHERE (consumos.datapag" & iCont & " IS NULL or consumos.datapag" & iCont & " = '0000-00-00') " & _
                         "  AND consumos.mesano" & iCont & " IS NOT NULL " & _
                         "  AND temp_fatura.zona = consumos.zona " & _
                         "  AND temp_fatura.livro = consumos.livro " & _
                         "  AND temp_fatura.conta = consumos.conta " & _
                         "  AND TRIM(temp_fatura.nomemaquina) = '" & Trim(nomeMaquina) & "' " & _
                         "  AND temp_fatura.mesano <> consumos.mesano" & iCont & "; "

            ' The UPDATEs run even when no rows were inserted. In that case they match nothing for
            ' this machine.
            Call classMySQL.Executar(strAcesso)
            iCont = iCont + 1
        Loop While iCont <= 11


        strFormula = "trim({temp_fatura.nomemaquina}) = """ & Trim(nomeMaquina) & """"


        ' The template file name comes from configuration and is loaded from the rel folder under
        ' the application directory.
        strModelo = LeConfig("FATURA_MODELO_GRUPOB") ' Modelo geral


        ' With aintBarras equal to 1, "fatura.rpt" becomes "fatura_barras.rpt". Every occurrence
        ' of ".rpt" in the name is replaced.
        If aintBarras = 1 Then
            strModelo = Replace(strModelo, ".rpt", "_barras.rpt")
        End If

        ' rsO receives this machine's staged rows and feeds the main report; rsI receives the
        ' consumption history for the subreport.
        rsO = New ADODB.Recordset
        rsI = New ADODB.Recordset

        '' Carrega a memória
        strAcessoFat = "SELECT * "
        strAcessoFat = strAcessoFat & "FROM " & strBD_FatWin & ".`temp_fatura` "
        strAcessoFat = strAcessoFat & "WHERE TRIM(`temp_fatura`.`nomemaquina`) = '" & Trim(nomeMaquina) & "' "
        ' Consultar's Boolean result gates everything after it. If it fails or finds no rows, no
        ' report is loaded and no form is shown.
        If classMySQL.Consultar(strAcessoFat, rsO) Then
            If rsO.RecordCount > 0 Then
                Dim strZonaFat As String
                Dim strLivroFat As String
                Dim strContaFat As String
                Dim strUnidadeId As String
                '' Carrega o primeiro registro

                '' Carrega o relatorio mestre
                strZonaFat = ValidarCampo(rsO.Fields("zona"), "")
                ' Only the first staged row's zona, livro, conta and unid_id are read. When
                ' pCriterio selected several invoices, the subreport therefore shows the history
                ' of that one unit.
                strLivroFat = ValidarCampo(rsO.Fields("livro"), "")
                strContaFat = ValidarCampo(rsO.Fields("conta"), "")
                strUnidadeId = ValidarCampo(rsO.Fields("unid_id"), "")

                Try
                    ' Loading happens only after the staging rows exist. A missing file ends the
                    ' routine with a critical message box, and the staged rows remain until the
                    ' next call.
                    rptFatura.Load(My.Application.Info.DirectoryPath & "\rel\" & strModelo)
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `" & strModelo & "!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                ' The main report is bound to the full set of this machine's rows, so several
                ' invoices come out as several records in one document.
                rptFatura.SetDataSource(rsO)


                ' The history subreport is attached whenever aintBarras is 0 or more, which covers
                ' the default of 0 and the barcode variant.
                If aintBarras >= 0 Then

                    '' Histórico de consumos

                    strAcessoCons = "SELECT * "
                    strAcessoCons = strAcessoCons & "FROM " & strBD_FatWin & ".`consumos` "
                    strAcessoCons = strAcessoCons & "WHERE `zona` = '" & EscapaLiteralSql(strZonaFat) & "' "
                    strAcessoCons = strAcessoCons & "AND `livro` = '" & EscapaLiteralSql(strLivroFat) & "' "
                    strAcessoCons = strAcessoCons & "AND `conta` = '" & EscapaLiteralSql(strContaFat) & "' "
                    ' zona, livro and conta are escaped and single-quoted, while unid_id is
                    ' inserted as a bare number.
                    strAcessoCons = strAcessoCons & "AND `unid_id` = " & strUnidadeId & " "

                    If classMySQL.Consultar(strAcessoCons, rsI) Then

                        If rsI.RecordCount > 0 Then
                            ' The template must contain a subreport named "consumoPritavex". Both
                            ' the subreport source and the spouse parameters are set only when
                            ' history rows exist.
                            rptFatura.Subreports("consumoPritavex").SetDataSource(rsI)

                            ' The spouse name is sent only when the flag is nonzero; otherwise an
                            ' empty string is passed with the flag.
                            If iConjuge_fatura = 0 Then
                                strNomeEntConjuge = ""
                            End If
                            rptFatura.SetParameterValue("pConjuge", strNomeEntConjuge)
                            rptFatura.SetParameterValue("pConjuge_fatura", iConjuge_fatura)

                        End If

                    End If

                End If

                '' Carrega o form
                Dim frmTeste As New Apoio.UI.frmRelatorio
                ' The title shows the requested number padded to five digits, so 42 gives
                ' "Impressão Fatura 00042". On the criterion path it shows 00000.
                frmTeste.Text = "Impressão Fatura " & Format(adblNumNf, "00000")
                frmTeste.cryRpt = rptFatura
                ' The viewer is shown modeless and owned by pFormOrigem, so this routine returns
                ' while the report is still open.
                frmTeste.Show(pFormOrigem)
            End If

        End If
    End Sub

    ''' <summary>
    ''' This escapes text for the quoted literals built above. A backslash is doubled first so that
    ''' the backslashes added afterwards are not doubled again, and each single or double quote gets
    ''' a backslash in front: O'Neil becomes O\'Neil.
    ''' </summary>
    Private Function EscapaLiteralSql(ByVal pValor As String) As String
        ' Nothing becomes an empty string, so a missing value is written as an empty quoted
        ' literal rather than failing on the Replace calls.
        If pValor Is Nothing Then Return ""
        Return pValor.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""")
    End Function
#End Region
End Module
