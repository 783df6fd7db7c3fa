Imports CrystalDecisions.CrystalReports.Engine
Imports Modulos
Imports Apoio.UI

Partial Module modImpressaoFatwin

    ''' <summary>
    ''' Prints group B invoices through a Crystal report. It clears this workstation's rows in
    ''' temp_fatura, fills them with one INSERT…SELECT, and calls a stored procedure per staged
    ''' invoice to build history rows. It then adds the largest, smallest and average consumption
    ''' and the pending debts, and shows the report. A segvia of 1 or more prints the single invoice
    ''' given by numnf and mesano. Otherwise only pCriterio limits the rows, so a batch can be
    ''' printed. aintBarras = 1 picks the barcode layout. A negative aintBarras skips the subreport
    ''' binding and parameters.
    ''' </summary>
    Public Sub ImprimirFaturaGrupoB(ByVal segvia As String, ByVal numnf As String, ByVal mesano As String, ByVal pFormOrigem As Form, Optional ByVal aintBarras As Integer = 0, Optional ByVal pCriterio As String = "")

        ' The same recordset is used twice. It first holds the staged keys for the history
        ' procedure, and after it is closed it holds the full temp_fatura rows that become the
        ' report's data source.
        Dim rs As New ADODB.Recordset

        ' This holds the whole temp_hist_fatura_b table, read without a filter, which is bound to
        ' the "repHistorico" subreport.
        Dim rs_Hist As New ADODB.Recordset

        Dim strSQLHist As String
        Dim strSQL As String = ""
        Dim strCabec As String
        Dim strWhere As String
        Dim strTabela As String

        Dim lngMes As Long
        Dim strFuncao As String
        Dim mesano_aux As String = mesano

        Dim strSQLAux As String

        ' The server's date and time are read once and used as "today" in every pending-debt
        ' comparison below, so the workstation clock plays no part in which bills count as
        ' overdue.
        Dim strDataHoraServidor As Date = classPrincipal.GetDataHoraMySQL

        Dim pCalculaRessarcimentoDecFec As String

        Dim rptFatura As New ReportDocument
        ' The machine name splits the shared temp_fatura table by workstation. Every DELETE,
        ' UPDATE and SELECT below filters on it, so two stations printing at once do not see or
        ' overwrite each other's staged invoices.
        Dim strNomeMaquina As String = System.Environment.MachineName

        Dim strOBS_Fatura As String
        Dim strLinha As String

        ' The DEC/FEC/DIC/FIC target columns are read only when this setting is exactly "S" after
        ' trimming. Any other value, including a lowercase "s", writes zeros for those columns.
        pCalculaRessarcimentoDecFec = Trim(LeConfig("CALCULA_RESSARCIMENTO_DECFEC"))

        strOBS_Fatura = LeConfig("FATURA_MENSAGEM")
        ' A blank setting, or the value "-1", means no extra invoice message, so nothing beyond
        ' the NSU line and caption goes into the mensagem column.
        If Len(Trim(strOBS_Fatura)) = 0 Or strOBS_Fatura = "-1" Then
            strOBS_Fatura = ""
        End If

        ' segvia is a String compared with numbers, so Visual Basic converts it. "1" gives the
        ' second-copy caption, "2" the non-fiscal statement caption, and anything else numeric
        ' gives an empty caption.
        If segvia = 1 Then
            strLinha = "SEGUNDA VIA"
        ElseIf segvia = 2 Then
            strLinha = "DEMONSTRATIVO DA FATURA, SEM VALOR FISCAL"
        Else
            strLinha = ""
        End If

        ' The invoice table name is kept in one variable because it is used both in the FROM
        ' clause and as an argument to the history procedure, and the two must agree.
        strTabela = "nf"
        strFuncao = "BuscaVlrItemFatura"

        If segvia >= 1 Then
        End If

        ' This workstation's earlier staged rows are removed first. Without this, invoices from a
        ' previous print would be inserted alongside the new ones and appear in the same report.
        strSQL = "DELETE FROM " & classPrincipal.strBD_FatWin & ".temp_fatura WHERE nomemaquina = '" & Trim(strNomeMaquina) & "'"
        classMySQL.Executar(strSQL, True, True, 0)

        strCabec = ""
        ' INSERT…SELECT matches columns by position, not by alias. The column list below must
        ' therefore have the same count and order as the SELECT list that follows, and any added
        ' or removed column must change both lists at the same spot.
        strCabec = strCabec & "INSERT INTO " & classPrincipal.strBD_FatWin & ".temp_fatura( segvia, nomemaquina, " & vbNewLine
        strCabec = strCabec & "numnf           , mesano          , anomes_fat, cfop            , codclas         , " & vbNewLine
        strCabec = strCabec & "zona            , livro           , conta           , rota            , pagto_governo , " & vbNewLine
        strCabec = strCabec & "cons_id            , unid_id           ,"
        strCabec = strCabec & "banco_fatur     , banident        , agenc           , cc              , " & vbNewLine
        strCabec = strCabec & "nomecons        , RefCons         , " & vbNewLine
        strCabec = strCabec & "rua             , complement      , cep             , Bairro          , cidade          , " & vbNewLine
        strCabec = strCabec & "uf              , cpf_cnpj        , insc            , rg_ie           , " & vbNewLine
        strCabec = strCabec & "datavenc        , dataemissao     , dataapr         , dataproxleit    , dataleit        , dataleitant     , saldo_arred     , " & vbNewLine
        strCabec = strCabec & "diasconsumo     , vlrdiario       , mediaconsumodiario, " & vbNewLine
        strCabec = strCabec & "num_med         , const_med       , fase            , ta              , " & vbNewLine
        strCabec = strCabec & "tensao          , codhash         , descclasse      , " & vbNewLine
        strCabec = strCabec & "end_entrega     , compl_entrega   , bai_entrega     , cid_entrega     , " & vbNewLine
        strCabec = strCabec & "cep_entrega     , uf_entrega      , num_entrega     , entrega         , valortot        , valorliq       , nome_conjuge    , " & vbNewLine
        strCabec = strCabec & "consfaturado    , conslido        , consresiduo, valorconsumo    , " & vbNewLine
        strCabec = strCabec & "leituraant      ,leit             ,leitura_kvarh_anterior, leitura_kvarh_atual, consumo_kvarh, fp, ocorrencia, " & vbNewLine
        strCabec = strCabec & "`micro_geracao`, `leit_reverso_anter`, `leit_reverso_atual`, `kwh_reverso_lid`, `kwh_reverso_fat`,`kwh_reverso_res`, " & vbNewLine
        strCabec = strCabec & "irrigacao_aquicultura,leit_irrigante_anterior,leit_irrigante_atual,kwh_irrigante_lido,kwh_irrigante_faturado, kwh_irrigante_res,"
        strCabec = strCabec & "consumoreservado , LeitReservadoAtu, LeitReservadoAnt, vlrconsumoreservado, " & vbNewLine
        strCabec = strCabec & "tarifa_branca,leitura_anter_ponta,leitura_atual_ponta,leitura_anter_inter,leitura_atual_inter,leitura_anter_forap,leitura_atual_forap,residuo_ponta,residuo_inter,residuo_forap,consumo_ponta,consumo_inter,consumo_forap,"
        strCabec = strCabec & "baseicms        , aliqicms        , vlricms         , baseicms1       , aliqicms1       , vlricms1        , " & vbNewLine
        strCabec = strCabec & "basepis         , aliqpis         , vlrpis          , basecofins      , aliqcofins      , vlrcofins       , " & vbNewLine
        strCabec = strCabec & "vlrconsutrib    , baseicmstotal   , vlricmstotal    , " & vbNewLine
        strCabec = strCabec & "dec_meta        , dec_rea         , fec_meta        , fec_rea         , dic_meta        , " & vbNewLine
        strCabec = strCabec & "dic_rea         , fic_meta        , fic_rea         , dmic            , dmicM, refindicador, " & vbNewLine
        strCabec = strCabec & "ret_irpj        , ret_pis         , ret_csll        , ret_cofins, "
        strCabec = strCabec & "comp_energia    , comp_transmissao , comp_distribuicao, comp_encargos_setoriais, comp_perdas, comp_tributos, comp_outros, "
        strCabec = strCabec & "conjunto, mensagem  "
        strCabec = strCabec & ", itensImp"
        strCabec = strCabec & ", codbarra, dvcodbarra,mensagem_bandeira,perdas) "

        ' Each staged row starts with the segvia value and the machine name. The machine name is
        ' quoted with double quotes, which MySQL reads as a string literal unless ANSI_QUOTES mode
        ' is on.
        strCabec = strCabec & " (SELECT " & segvia & ", """ & Trim(strNomeMaquina) & """, " & vbNewLine
        strCabec = strCabec & "f.numnf         , f.mesano        , f.anomes_fat, f.cfop          , f.codclas       , " & vbNewLine
        strCabec = strCabec & "f.zona          , f.livro         , f.conta         , u.rota          , u.pagto_governo , " & vbNewLine
        strCabec = strCabec & "f.cons_id            , f.unid_id           ,"
        strCabec = strCabec & "f.banco_fatur   , f.banident      , u.agenc         , u.cc            , " & vbNewLine
        ' The invoice's consumer name is printed when the invoice's cons_id differs from the
        ' unit's own cons_id. Otherwise the unit's name is used. The unit name always goes to
        ' RefCons.
        strCabec = strCabec & "IF(f.cons_id <> u.cons_id, c.nome, u.nome), u.nome          , " & vbNewLine
        ' The complement is built from up to four parts, and a part is left out when it is null or
        ' blank. For example, complement 'CASA', quadra '5', a null lote and numero '12' give
        ' 'CASA QD- 5 Nº- 12'.
        strCabec = strCabec & "u.end           , CONCAT(IF(u.complement IS NULL,'', u.complement), IF(u.quadra IS NULL OR TRIM(u.quadra) = '','',concat(' QD- ',u.quadra)), if(u.lote IS null OR TRIM(u.lote) = '','',concat(' LT- ',u.lote)), if(u.numero IS null OR TRIM(u.numero) = '','',concat(' Nº- ',u.numero)))    , u.cep           , "
        ' The city is printed as "distrito - cidade" unless the district is 'GERAL', in which case
        ' only the city name is used.
        strCabec = strCabec & " u.bairro," & _
            "     if(u.distrito = 'GERAL'," & _
            "u.cidade," & _
            "concat(u.distrito, ' - ' ,u.cidade))        , " & vbNewLine
        ' The RG field appends the issuing body and state when they are not null. For example, rg
        ' '123', orgao 'SSP' and a null rg_uf give '123 SSP'.
        strCabec = strCabec & "u.uf            , c.cgc      , u.insc          ," & _
            "concat(u.rg, if(u.rg_orgao IS null,'',concat(' ',u.rg_orgao)),if(u.rg_uf   IS null,'',concat(' ',u.rg_uf)))        , " & vbNewLine
        strCabec = strCabec & "f.datavenc      , f.dataem        , f.dataapr       , f.dataproxleit  , f.dataleit      , f.dataleitant   , u.arredonda_temp," & vbNewLine
        ' The number of billed days is the difference in days between the current and the previous
        ' reading dates.
        strCabec = strCabec & "datediff(f.dataleit,f.dataleitant) as diasconsumo, "
        ' vlrdiario is the sum of five item values divided by the billed days, with the divisor
        ' raised to 1 when the day count is below 1. This avoids dividing by zero or a negative
        ' number. For example, a sum of 150 over 30 days gives 5, and the same sum with both
        ' readings on the same day gives 150.
        strCabec = strCabec & "((" & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'030202009') + " & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990044') + " & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030014') + " & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020029') + " & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020030'))/ if(datediff(f.dataleit,f.dataleitant)<1,1,datediff(f.dataleit,f.dataleitant))) as vlrdiario, " & vbNewLine
        ' Adding 0 forces the item value to be numeric before the division. The divisor uses the
        ' same at-least-one-day rule as vlrdiario.
        strCabec = strCabec & "((" & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'030201009')+0) / if(datediff(f.dataleit,f.dataleitant)<1,1,datediff(f.dataleit,f.dataleitant))) as mediaconsumodiario, "
        strCabec = strCabec & "f.num_med       , f.const_med     , f.fase          , f.ta            , " & vbNewLine
        strCabec = strCabec & "u.tensao        , f.codhash       , l.descricao     , " & vbNewLine
        strCabec = strCabec & "u.end_entrega   , if(isnull(u.compl_entrega),'',u.compl_entrega) , u.bai_entrega   , u.cid_entrega   , " & vbNewLine
        strCabec = strCabec & "u.cep_entrega   , u.uf_entrega    , u.num_entrega   , u.entrega       , f.valortot      , f.valorliq,  "
        strCabec = strCabec & "IF(u.conjuge_fatura = 1, c.nome_conjuge, '') , "
        ' The billed consumption is the sum of four items. The same value is used later as the
        ' current month in the largest and smallest consumption comparisons.
        strCabec = strCabec & "(" & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'030201009')+" & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'030201019')+" & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'030201029')+" & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'030201039')) consfat,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'030201008') conslido,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020998') consresiduo,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'030202009') valorconsumo,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990040') leituraant,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990039') leit,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010046') leitura_kvarh_anterior,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010045') leitura_kvarh_atual,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010047') consumo_kvarh,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030099') fp,"
        ' The ocorrencia column uses buscarefitem rather than buscavaloritem, the same function
        ' used later for refindicador.
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscarefitem(f.itensserv,'90410000') as ocorrencia, "
        ' The two micro-generation fields are added together to fill the single micro_geracao
        ' column.
        strCabec = strCabec & "(f.micro_geracao+f.micro_geracao_distribuida),"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990050') leit_reverso_anter,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990049') leit_reverso_atual,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020996') kwh_reverso_lid,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020995') kwh_reverso_fat,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020997') kwh_reverso_res,"
        strCabec = strCabec & "f.irrigacao_aquicultura,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990052') leit_irrigante_anterior,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990051') leit_irrigante_atual,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990053') kwh_irrigante_lido,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990054') kwh_irrigante_faturado,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990055') kwh_irrigante_res,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010044') consumoreservado,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302040019') LeitReservadoAtu,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302040020') LeitReservadoAnt ,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990044') vlrconsumoreservado ,"
        strCabec = strCabec & "f.tarifa_branca,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990061') leitura_anter_ponta,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990062') leitura_atual_ponta,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990063') leitura_anter_inter,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990064') leitura_atual_inter,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990065') leitura_anter_forap,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990066') leitura_atual_forap,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990067') residuo_ponta,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990068') residuo_inter,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990069') residuo_forap,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010190') consumo_ponta,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010290') consumo_inter,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010390') consumo_forap,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030001') baseicms,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030002') aliqicms,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030009') icms,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030003') baseicms1,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030013') aliqicms1,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030010') vlricms1,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020033') basepis,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990303') aliqpis,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020029') pis," & vbNewLine

        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020034') basecofins,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990304') aliqcofins,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020030') cofins,"
        ' vlrconsutrib is the sum of the ICMS, PIS and COFINS items and the consumption value
        ' item.
        strCabec = strCabec & "(" & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030009') +" & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020029') +" & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020030') + " & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'030202009')) totnftrib, " & vbNewLine
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030015') baseicmstotal," & vbNewLine
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030014') vlricmstotal," & vbNewLine
        ' Each *_meta column has two branches that both write exactly one column, either the item
        ' value or a literal 0. This keeps the SELECT list the same length as the INSERT list
        ' whatever the setting is.
        If pCalculaRessarcimentoDecFec = "S" Then
            strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080101') dec_meta," & vbNewLine
        Else
            strCabec = strCabec & "0 dec_meta," & vbNewLine
        End If
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080001') dec_rea,"
        If pCalculaRessarcimentoDecFec = "S" Then
            strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080102') fec_meta,"
        Else
            strCabec = strCabec & "0 fec_meta,"
        End If

        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080002') fec_rea,"
        If pCalculaRessarcimentoDecFec = "S" Then
            strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080103') dic_meta," & vbNewLine
        Else
            strCabec = strCabec & "0 dic_meta," & vbNewLine
        End If

        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080003') dic_rea,"
        If pCalculaRessarcimentoDecFec = "S" Then
            strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080104') fic_meta,"
        Else
            strCabec = strCabec & "0 fic_meta,"
        End If

        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080004') fic_rea,"
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080005') dmic, "
        If pCalculaRessarcimentoDecFec = "S" Then
            strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080105') dmicM, "
        Else
            strCabec = strCabec & "0 dmicM, "
        End If
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscarefitem(f.itensserv,'0302080099') refindicador, " & vbNewLine

        ' These four values fill ret_irpj, ret_pis, ret_csll and ret_cofins by their position in
        ' the list. The aliases used here do not affect which column receives each value.
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'9090000004') ret_irpj,  "
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'9090000001') ret_pis,  "
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'9090000003') ret_pis,  "
        strCabec = strCabec & classPrincipal.strBD_FatWin & ".buscavaloritem(f.itensserv,'9090000002') ret_cofins,  "

        ' The seven composition columns are always written as zero by this method. Again, the
        ' position in the list decides the target column, not the alias.
        strCabec = strCabec & "0 comp_energia, " & vbNewLine
        strCabec = strCabec & "0 comp_transmissao, " & vbNewLine
        strCabec = strCabec & "0 comp_distribuicao, " & vbNewLine
        strCabec = strCabec & "0 comp_encargos_setoriais, " & vbNewLine
        strCabec = strCabec & "0 comp_encargos_perdas, " & vbNewLine
        strCabec = strCabec & "0 comp_tributos, " & vbNewLine
        strCabec = strCabec & "0 comp_outros, " & vbNewLine


        ' A correlated subquery gets the conjunto name from the unit's circuito. It yields NULL
        ' when no matching row exists, and it must return at most one row or the INSERT fails.
        strCabec = strCabec & "(SELECT nome FROM " & classPrincipal.strBD_FatWin & ".conjunto WHERE conjunto.id_conjunto = u.circuito) as conjunto, "

        ' mensagem joins up to three parts: an NSU line when nsu > 0, the caption, then a line
        ' break and the configured message. The NSU is left-padded to 10 digits, so 1234 becomes
        ' 'NSU: 0000001234' followed by a line break. The line break is placed literally inside
        ' the SQL string.
        strCabec = strCabec & " CONCAT("
        strCabec = strCabec & " IF(f.nsu>0, CONCAT('NSU: ', RIGHT(CONCAT('0000000000', f.nsu),10), '" & vbCrLf & "'),''), "
        ' strLinha comes only from the three fixed captions above, none of which contains an
        ' apostrophe, so it is embedded without escaping.
        strCabec = strCabec & "'" & strLinha & "' "
        If Trim(strOBS_Fatura) <> "" Then
            ' Apostrophes in the configured message are doubled so they cannot end the SQL string
            ' literal.
            strCabec = strCabec & ",CONCAT('" & vbCrLf & "','" & strOBS_Fatura.Replace("'", "''") & "')"
        End If
        strCabec = strCabec & ") nsu "

        strCabec = strCabec & ", f.itensimp "
        ' u.final is the last value and fills the perdas column by position.
        strCabec = strCabec & ", codbarra, dvcodbarra,f.mensagem_bandeira,u.final "
        ' The four tables use comma joins. The WHERE conditions below are the join keys, so an
        ' invoice with no matching unit, consumer or class row is not staged at all.
        strCabec = strCabec & " FROM " & _
            " " & classPrincipal.strBD_FatWin & "." & strTabela & " f, " & _
            " " & classPrincipal.strBD_FatWin & ".consum c, " & _
            " " & classPrincipal.strBD_FatWin & ".uc_faturamento u, " & _
            classPrincipal.strBD_FatWin & ".classe l "
        strCabec = strCabec & " WHERE f.zona = u.zona "
        strCabec = strCabec & "   AND f.livro = u.livro "
        strCabec = strCabec & "   AND f.conta = u.conta"
        strCabec = strCabec & "   AND l.codigo = f.codclas"
        strCabec = strCabec & "   AND c.consreg = f.cons_id "

        ' A segvia of 1 or more limits the rows to one invoice. mesano has its apostrophes
        ' doubled, and the dots are stripped from numnf before CLng, so "1.234" becomes 1234. With
        ' no such filter, only pCriterio limits the rows.
        If segvia >= 1 Then
            strWhere = " AND f.mesano = '" & mesano.Replace("'", "''") & "' "
            strWhere = strWhere & " AND f.numnf = " & CLng(numnf.Replace(".", ""))
        Else
            strWhere = ""
        End If

        ' The final ")" closes the SELECT opened at the "(SELECT" above. pCriterio is added to the
        ' WHERE clause as raw SQL, so it must be empty or a complete condition that starts with
        ' AND.
        strSQL = strCabec & strWhere & pCriterio & ")"
        classMySQL.Executar(strSQL, True, True, 0)

        strSQL = ""
        ' The staged keys are read back so the history procedure can be run once per invoice
        ' actually inserted, whatever pCriterio selected.
        strSQL = strSQL & "SELECT numnf, zona, livro, conta, ta, codclas, mesano "
        strSQL = strSQL & ",cons_id            , unid_id           "
        strSQL = strSQL & "FROM " & classPrincipal.strBD_FatWin & ".temp_fatura WHERE nomemaquina = '" & Trim(strNomeMaquina) & "';"
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    ' The history procedure gets the year and month as a number: the last four
                    ' characters of mesano followed by the first two. For example, "03/2024"
                    ' becomes "2024" & "03", which is 202403. This must run before the UPDATEs
                    ' below, because they read temp_hist_fatura_b.
                    strSQL = "CALL " & classPrincipal.strBD_FatWin & ".CriaHistFaturaNFgrupoBNovo('" & rs.Fields("numnf").Value & "','" & _
                        rs.Fields("zona").Value & "', '" & rs.Fields("livro").Value & "', '" & _
                        rs.Fields("conta").Value & "','" & strTabela & "'," & _
                        CLng(Right(rs.Fields("mesano").Value, 4) & Left(rs.Fields("mesano").Value, 2)) & ",'" & rs.Fields("cons_id").Value & "','" & rs.Fields("unid_id").Value & "');"
                    classMySQL.Executar(strSQL, True, True, 0)
                    rs.MoveNext()
                End While
            End If
        End If
        rs.Close()

        strSQLAux = ""
        ' maiorconsumo is the largest of the twelve history slots pconsp2 to pconsp13 and the
        ' current billed consumption. The history table is joined by zona, livro and conta, and
        ' only this workstation's rows are changed.
        strSQLAux = strSQLAux & "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura, " & classPrincipal.strBD_FatWin & ".temp_hist_fatura_b " & vbNewLine
        strSQLAux = strSQLAux & "   SET temp_fatura.maiorconsumo = GREATEST(temp_hist_fatura_b.pconsp2, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp3, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp4, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp5, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp6, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp7, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp8, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp9, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp10, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp11, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp12, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp13, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_fatura.consfaturado) " & vbNewLine
        strSQLAux = strSQLAux & " WHERE temp_hist_fatura_b.zona = temp_fatura.zona " & vbNewLine
        strSQLAux = strSQLAux & "   AND temp_hist_fatura_b.livro = temp_fatura.livro " & vbNewLine
        strSQLAux = strSQLAux & "   AND temp_hist_fatura_b.conta = temp_fatura.conta " & vbNewLine
        strSQLAux = strSQLAux & "   AND temp_fatura.nomemaquina = '" & Trim(strNomeMaquina) & "';"
        classMySQL.Executar(strSQLAux, True, True, 0)

        strSQLAux = ""
        strSQLAux = strSQLAux & "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura " & vbNewLine
        ' The month of the largest consumption is looked up from the value just stored. This
        ' statement must therefore run after the maiorconsumo update.
        strSQLAux = strSQLAux & "   SET temp_fatura.mesmaiorconsumo = " & classPrincipal.strBD_FatWin & ".getmesconsumo(temp_fatura.zona, " & vbNewLine
        strSQLAux = strSQLAux & "                                                   temp_fatura.livro, " & vbNewLine
        strSQLAux = strSQLAux & "                                                   temp_fatura.conta, " & vbNewLine
        strSQLAux = strSQLAux & "                                                   temp_fatura.maiorconsumo) " & vbNewLine
        strSQLAux = strSQLAux & " WHERE nomemaquina = '" & Trim(strNomeMaquina) & "';"
        classMySQL.Executar(strSQLAux, True, True, 0)

        strSQLAux = ""
        ' This mirrors the maiorconsumo update, using LEAST over the same twelve slots and the
        ' current consumption.
        strSQLAux = strSQLAux & "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura, " & classPrincipal.strBD_FatWin & ".temp_hist_fatura_b " & vbNewLine
        strSQLAux = strSQLAux & "   SET temp_fatura.menorconsumo = LEAST(temp_hist_fatura_b.pconsp2, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp3, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp4, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp5, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp6, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp7, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp8, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp9, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp10, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp11, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp12, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_hist_fatura_b.pconsp13, " & vbNewLine
        strSQLAux = strSQLAux & "                                           temp_fatura.consfaturado) " & vbNewLine
        strSQLAux = strSQLAux & " WHERE temp_hist_fatura_b.zona = temp_fatura.zona " & vbNewLine
        strSQLAux = strSQLAux & "   AND temp_hist_fatura_b.livro = temp_fatura.livro " & vbNewLine
        strSQLAux = strSQLAux & "   AND temp_hist_fatura_b.conta = temp_fatura.conta " & vbNewLine
        strSQLAux = strSQLAux & "   AND temp_fatura.nomemaquina = '" & Trim(strNomeMaquina) & "';"
        classMySQL.Executar(strSQLAux, True, True, 0)

        strSQLAux = ""
        strSQLAux = strSQLAux & "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura " & vbNewLine
        ' This depends on menorconsumo already being filled by the previous statement.
        strSQLAux = strSQLAux & "   SET temp_fatura.mesmenorconsumo = " & classPrincipal.strBD_FatWin & ".getmesconsumo(temp_fatura.zona, " & vbNewLine
        strSQLAux = strSQLAux & "                                                   temp_fatura.livro, " & vbNewLine
        strSQLAux = strSQLAux & "                                                   temp_fatura.conta, " & vbNewLine
        strSQLAux = strSQLAux & "                                                   temp_fatura.menorconsumo) " & vbNewLine
        strSQLAux = strSQLAux & " WHERE nomemaquina = '" & Trim(strNomeMaquina) & "';"
        classMySQL.Executar(strSQLAux, True, True, 0)

        ' fazer update para media de consumo dos últimos 3 meses
        strSQLAux = ""
        strSQLAux = strSQLAux & "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura, " & classPrincipal.strBD_FatWin & ".temp_hist_fatura_b " & vbNewLine
        ' The three-month average always divides by 3. For example, slots of 100, 120 and 110 give
        ' 110.
        strSQLAux = strSQLAux & "   SET temp_fatura.mediaconsumo3meses = (temp_hist_fatura_b.pconsp2 + temp_hist_fatura_b.pconsp3 + temp_hist_fatura_b.pconsp4)/3 " & vbNewLine
        strSQLAux = strSQLAux & "WHERE temp_hist_fatura_b.zona = temp_fatura.zona " & vbNewLine
        strSQLAux = strSQLAux & "  AND temp_hist_fatura_b.livro = temp_fatura.livro " & vbNewLine
        strSQLAux = strSQLAux & "  AND temp_hist_fatura_b.conta = temp_fatura.conta " & vbNewLine
        strSQLAux = strSQLAux & "  AND temp_fatura.nomemaquina = '" & Trim(strNomeMaquina) & "';"
        classMySQL.Executar(strSQLAux, True, True, 0)

        If gstrEmpresa_Sigla = "SELRITRA" AndAlso segvia >= 1 Then
            mesano_aux = mesano
        End If
        ' The four listed company codes take pending debts from the 13 value and date slots of the
        ' history table. All other companies read the 12 slots (0 to 11) of the consumos table.
        ' Each slot has its own column names, so each slot needs a separate UPDATE. Every match
        ' adds the slot value to valorpend and 1 to totalpend, on top of whatever the INSERT left
        ' there.
        If gstrEmpresa_Sigla = "SELRITRA" Or gstrEmpresa_Sigla = "MIDARIA" Or gstrEmpresa_Sigla = "BELVARIA" Or gstrEmpresa_Sigla = "PELTANIX" Then
            If segvia >= 1 Then

                ' For a single invoice, a slot counts when it is unpaid (the payment date is the
                ' zero date), has a month, and is due on or before today. It must also be either
                ' another month, or the same month as the printed invoice when that invoice's due
                ' date has already passed. For example, the same month with a due date of
                ' yesterday is counted, but one due tomorrow is not.
                For lngMes = 1 To 13
                    strSQLAux = ""
                    strSQLAux = strSQLAux & "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura, " & classPrincipal.strBD_FatWin & ".temp_hist_fatura_b SET " & vbNewLine
                    strSQLAux = strSQLAux & "       temp_fatura.valorpend = temp_fatura.valorpend + temp_hist_fatura_b.valor" & lngMes & ", " & vbNewLine
                    strSQLAux = strSQLAux & "       temp_fatura.totalpend = temp_fatura.totalpend + 1 " & vbNewLine
                    strSQLAux = strSQLAux & " WHERE temp_hist_fatura_b.datapag" & lngMes & " = '0000-00-00'" & vbNewLine
                    strSQLAux = strSQLAux & "   AND temp_hist_fatura_b.mesano" & lngMes & " IS NOT NULL " & vbNewLine
                    strSQLAux = strSQLAux & "   AND (temp_fatura.mesano <> temp_hist_fatura_b.mesano" & lngMes & " OR "
                    strSQLAux = strSQLAux & "        (temp_fatura.mesano = temp_hist_fatura_b.mesano" & lngMes & " AND "
                    strSQLAux = strSQLAux & "         temp_fatura.datavenc < '" & Format(strDataHoraServidor, "yyyy-MM-dd") & "')) " & vbNewLine
                    strSQLAux = strSQLAux & "   AND temp_hist_fatura_b.datavct" & lngMes & " <= '" & Format(strDataHoraServidor, "yyyy-MM-dd") & "' " & vbNewLine
                    strSQLAux = strSQLAux & "   AND temp_fatura.zona = temp_hist_fatura_b.zona " & vbNewLine
                    strSQLAux = strSQLAux & "   AND temp_fatura.livro = temp_hist_fatura_b.livro " & vbNewLine
                    strSQLAux = strSQLAux & "   AND temp_fatura.conta = temp_hist_fatura_b.conta " & vbNewLine
                    strSQLAux = strSQLAux & "   AND temp_fatura.nomemaquina = '" & Trim(strNomeMaquina) & "';" & vbCrLf
                    classMySQL.Executar(strSQLAux, True, True, 0)
                Next
            Else
                ' For batches, a slot counts when the payment date is null or the zero date, the
                ' due date is strictly before today, and the month is different from the invoice's
                ' month and not empty. The """" produces an empty string literal in the SQL.
                For lngMes = 1 To 13
                    strSQLAux = ""
                    strSQLAux = strSQLAux & "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura, " & classPrincipal.strBD_FatWin & ".temp_hist_fatura_b SET "
                    strSQLAux = strSQLAux & "       temp_fatura.valorpend = temp_fatura.valorpend + temp_hist_fatura_b.valor" & lngMes & ", "
                    strSQLAux = strSQLAux & "       temp_fatura.totalpend = temp_fatura.totalpend + 1 "
                    strSQLAux = strSQLAux & " WHERE (temp_hist_fatura_b.datapag" & lngMes & " IS NULL or temp_hist_fatura_b.datapag" & lngMes & " = '0000-00-00') "
                    strSQLAux = strSQLAux & "   AND temp_hist_fatura_b.mesano" & lngMes & " IS NOT NULL "
                    strSQLAux = strSQLAux & "   AND temp_hist_fatura_b.datavct" & lngMes & " < '" & Format(strDataHoraServidor, "yyyy-MM-dd") & "' " & vbNewLine
                    strSQLAux = strSQLAux & "   AND temp_fatura.mesano <> temp_hist_fatura_b.mesano" & lngMes & ""
                    strSQLAux = strSQLAux & "   AND temp_hist_fatura_b.mesano" & lngMes & " <> """" "
                    strSQLAux = strSQLAux & "   AND temp_fatura.zona = temp_hist_fatura_b.zona "
                    strSQLAux = strSQLAux & "   AND temp_fatura.livro = temp_hist_fatura_b.livro "
                    strSQLAux = strSQLAux & "   AND temp_fatura.conta = temp_hist_fatura_b.conta "
                    strSQLAux = strSQLAux & "   AND temp_fatura.nomemaquina = '" & Trim(strNomeMaquina) & "';"
                    classMySQL.Executar(strSQLAux, True, True, 0)
                Next
            End If
        Else
            If segvia >= 1 Then
                ' For a single invoice, a consumos slot counts only if an nf row exists for that
                ' month and account whose total equals the slot value. That nf row must also not
                ' be flagged 'C' and must have been due before today.
                For lngMes = 0 To 11
                    strSQLAux = ""
                    strSQLAux = strSQLAux & "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura, " & classPrincipal.strBD_FatWin & ".consumos, " & classPrincipal.strBD_FatWin & ".nf SET "
                    strSQLAux = strSQLAux & "       temp_fatura.valorpend = temp_fatura.valorpend + consumos.valor" & lngMes & ", "
                    strSQLAux = strSQLAux & "       temp_fatura.totalpend = temp_fatura.totalpend + 1 "
                    strSQLAux = strSQLAux & " WHERE (consumos.datapag" & lngMes & " IS NULL or consumos.datapag" & lngMes & " = '0000-00-00')"
                    strSQLAux = strSQLAux & "   AND consumos.mesano" & lngMes & " IS NOT NULL "
                    strSQLAux = strSQLAux & "   AND temp_fatura.zona = consumos.zona "
                    strSQLAux = strSQLAux & "   AND temp_fatura.livro = consumos.livro "
                    strSQLAux = strSQLAux & "   AND temp_fatura.conta = consumos.conta "
                    strSQLAux = strSQLAux & "   AND nf.mesano = consumos.mesano" & lngMes & ""
                    strSQLAux = strSQLAux & "   AND nf.zona = consumos.zona "
                    strSQLAux = strSQLAux & "   AND nf.livro = consumos.livro "
                    strSQLAux = strSQLAux & "   AND nf.conta = consumos.conta "
                    strSQLAux = strSQLAux & "   AND nf.valortot = consumos.valor" & lngMes & " "
                    strSQLAux = strSQLAux & "   AND IFNULL(nf.flgst,'') <> 'C' "
                    strSQLAux = strSQLAux & "   AND nf.datavenc < '" & Format(strDataHoraServidor, "yyyy-MM-dd") & "' "
                    strSQLAux = strSQLAux & "   AND temp_fatura.nomemaquina = '" & Trim(strNomeMaquina) & "';"
                    classMySQL.Executar(strSQLAux, True, True, 0)
                Next
            Else
                ' For batches, the nf checks are skipped. Any slot that has a month and no payment
                ' date, or the zero date, is counted regardless of its due date.
                For lngMes = 0 To 11
                    strSQLAux = "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura, " & classPrincipal.strBD_FatWin & ".consumos SET temp_fatura.valorpend = temp_fatura.valorpend + consumos.valor" & lngMes & ", temp_fatura.totalpend = temp_fatura.totalpend + 1 WHERE (consumos.datapag" & lngMes & " IS NULL or consumos.datapag" & lngMes & " = '0000-00-00')   AND consumos.mesano" & lngMes & " IS NOT NULL   AND temp_fatura.zona = consumos.zona   AND temp_fatura.livro = consumos.livro   AND temp_fatura.conta = consumos.conta AND temp_fatura.nomemaquina = '" & Trim(strNomeMaquina) & "';"
                    classMySQL.Executar(strSQLAux, True, True, 0)
                Next
            End If
        End If

        ' The setting is compared with the number 2 after implicit conversion. AjustaOrdem runs
        ' before the staged rows are read, so any change it makes to the data reaches the report.
        If LeConfig("GRUPOBFATURASPORFOLHA") = 2 Then
            AjustaOrdem()
        End If

        ' TRIM is applied to the stored machine name as well as the local one, so trailing spaces
        ' on either side still match.
        strSQL = "SELECT * FROM " & classPrincipal.strBD_FatWin & ".temp_fatura WHERE TRIM(temp_fatura.nomemaquina) = '" & Trim(strNomeMaquina) & "' "
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                strSQLHist = "SELECT * FROM " & classPrincipal.strBD_FatWin & ".temp_hist_fatura_b "
                If classMySQL.Consultar(strSQLHist, rs_Hist, True, True) Then
                    ' The report is built only when both the staged invoices and the history table
                    ' have rows. Otherwise the method returns without showing anything and without
                    ' a message.
                    If rs_Hist.RecordCount > 0 Then

                        Try
                            ' The layout file is chosen by company id: ids 201 and 311 have their
                            ' own files, and every other id uses the default file. An aintBarras
                            ' of 1 picks each layout's _Barras variant. Files are loaded from the
                            ' rel folder under the application directory.
                            Select Case classPrincipal.intIdEmpresa

                                Case 201 'NORSAVEL

                                    If aintBarras = 1 Then
                                        rptFatura.Load(My.Application.Info.DirectoryPath & "\rel\FaturaNORSAVELGrupoBvelha_Barras.rpt")
                                    Else
                                        rptFatura.Load(My.Application.Info.DirectoryPath & "\rel\FaturaNORSAVELGrupoBvelha.rpt")
                                    End If

                                Case 311 'PELTANIX

                                    If aintBarras = 1 Then
                                        rptFatura.Load(My.Application.Info.DirectoryPath & "\rel\FaturaPeltanixGrupoB_Barras.rpt")
                                    Else
                                        rptFatura.Load(My.Application.Info.DirectoryPath & "\rel\FaturaPeltanixGrupoB.rpt")
                                    End If

                                Case Else

                                    If aintBarras = 1 Then
                                        rptFatura.Load(My.Application.Info.DirectoryPath & "\rel\FaturaSelritraGrupoBvelha_Barras.rpt")
                                    Else
                                        rptFatura.Load(My.Application.Info.DirectoryPath & "\rel\FaturaSelritraGrupoBvelha.rpt")
                                    End If

                            End Select
                        Catch ex As Exception
                            ' Any load failure, not only a missing file, shows this message and
                            ' ends the method before a report is shown.
                            MsgBox("Não foi possível localizar o arquivo rpt!", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try


                        ' The main report is bound to the open recordset, so rs must stay open
                        ' until the viewer has finished using it.
                        rptFatura.SetDataSource(rs)

                        ' aintBarras defaults to 0, so the subreport and parameters are normally
                        ' bound. Only a negative value skips them.
                        If aintBarras >= 0 Then

                            Dim pConjuge As String = ""
                            Dim pConjugeFatura As Integer = 0
                            ' Spouse data is looked up only for a single invoice. The invoice's
                            ' cons_id gives the spouse name, and the invoice's unit gives the
                            ' conjuge_fatura flag. A flag of 0 clears the name. In batches the
                            ' parameters stay "" and 0, and each row's nome_conjuge column, filled
                            ' in the INSERT, carries the spouse name instead.
                            If segvia >= 1 Then
                                Dim pConsId As Long = CLng(classPrincipal.GetValorCampoTabela("cons_id", classPrincipal.strBD_FatWin & ".nf", "mesano = '" & mesano.Replace("'", "''") & "' " & _
                                                                                  " AND numnf = " & CLng(numnf.Replace(".", "")) & " ", 0, True, ""))
                                pConjuge = CStr(classPrincipal.GetValorCampoTabela("conjuge", "consumidor", "consreg_fatwin=" & pConsId, "", True, ""))
                                Dim idunidade As Long = CLng(classPrincipal.GetValorCampoTabela("unid_id", classPrincipal.strBD_FatWin & ".nf", "mesano = '" & mesano.Replace("'", "''") & "' " & _
                                                                    " AND numnf = " & CLng(numnf.Replace(".", "")) & " ", 0, True, ""))
                                pConjugeFatura = CInt(classPrincipal.GetValorCampoTabela("conjuge_fatura", "uc", "unid_id_fatwin =" & idunidade, "", True, ""))

                                If pConjugeFatura = 0 Then pConjuge = ""
                            End If

                            ' The subreport receives the whole history recordset. The report
                            ' definition itself decides how those rows relate to each invoice.
                            rptFatura.Subreports.Item("repHistorico").SetDataSource(rs_Hist)
                            rptFatura.SetParameterValue("pConjuge", pConjuge)
                            rptFatura.SetParameterValue("pConjuge_fatura", pConjugeFatura)

                        End If

                        Dim frmrel As New frmRelatorio
                        ' The window title formats numnf with its dots removed, using a mask of
                        ' zeros as long as the original numnf string, dots included.
                        frmrel.Text = "Impressão Fatura " & Format(numnf.Replace(".", ""), StrDup(numnf.Length, "0"))
                        frmrel.cryRpt = rptFatura
                        ' Show is not modal and is owned by pFormOrigem. The method returns while
                        ' the viewer is still open, and the viewer keeps the report document and
                        ' its bound recordsets.
                        frmrel.Show(pFormOrigem)

                    End If
                End If
            End If
        End If

    End Sub


End Module
