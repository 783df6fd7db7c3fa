Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports Apoio.UI
Imports CRPEngine = CrystalDecisions.CrystalReports.Engine

Partial Module modImpressaoFatD

    ''' <summary>
    ''' Prints group B energy invoices by staging them in per-workstation temporary tables and
    ''' passing the result to a Crystal Reports viewer form. It deletes this machine's rows from
    ''' temp_fatura and refills them with one INSERT…SELECT that pulls readings, taxes and quality
    ''' indicators out of each invoice's item list. It then calls CriaHistFaturaNFgrupoBNovo for
    ''' every staged row, and afterwards runs UPDATEs that derive the highest, lowest and average
    ''' consumption and add up overdue amounts. The history procedure must run before any UPDATE
    ''' that reads temp_hist_fatura_b, and the maximum and minimum must be stored before the month
    ''' lookups that use them. segvia picks the header text and decides whether one invoice (by
    ''' mesano and numnf) or the pCriterio filter selects the rows.
    ''' </summary>
    Public Sub ImprimirFaturaGrupoB(ByVal segvia As String, _
                                     ByVal numnf As String, _
                                     ByVal mesano As String, _
                                     ByVal pFormOrigem As Form, _
                                     Optional ByVal aintBarras As Integer = 0, _
                                     Optional ByVal pCriterio As String = "")
        ' rec is used twice: first to walk the staged rows for the history procedure, then, after
        ' being closed, as the report's main data source.
        Dim rec As New ADODB.Recordset
        ' Holds the history rows that feed the repHistorico subreport.
        Dim rec_auxiliar As New ADODB.Recordset
        Dim sSQL As String
        Dim sSQL_TEMP As String = ""
        Dim sSQL1 As String
        Dim sSQL2 As String
        Dim strWhere As String
        Dim strTabelaORG As String
        Dim strFuncao As String
        Dim lngCont As Long
        ' Feeds the bandeira label in the mensagem column, so its value is fixed when sSQL1 is
        ' built.
        Dim mesano_vigente As String = mesano
        Dim strUpdateMaior As String
        Dim strMensagem As String
        Dim strSegVia As String
        ' Taken once from the database server clock, not the workstation clock. Every overdue test
        ' below compares against this one cutoff, formatted as yyyy-MM-dd.
        Dim dtmVenctoPendente As Date = GetDataHoraMySQL()
        Dim strEmiteGraficoFat As String
        ' Ownership passes to frmRelatorio once the form is shown. Until then this routine closes
        ' and disposes the report on every exit path.
        Dim rptFatura As CRPEngine.ReportDocument = New CRPEngine.ReportDocument
        ' The machine name is the partition key in temp_fatura. Each workstation deletes, fills,
        ' updates and reads only its own rows, so several workstations can use the shared table at
        ' the same time.
        Dim nomeMaquina As String = Environment.MachineName
        Dim strCalculaRessarcimentoDECFEC As String
        ' Set only after the form takes the report. The final block reads it to decide whether to
        ' dispose.
        Dim blnRelatorioExibido As Boolean = False

        ' Compared later with "S" after trimming; any other value, including lowercase, turns the
        ' DEC/FEC/DIC/FIC target columns into literal zeros.
        strCalculaRessarcimentoDECFEC = Trim(LeConfig("CALCULA_RESSARCIMENTO_DECFEC"))

        'mensagem das faturas
        strMensagem = LeConfig("FATURA_MENSAGEM")
        If Len(Trim(strMensagem)) = 0 Or strMensagem = "-1" Then strMensagem = ""


        ' segvia is compared as a number, so it must hold numeric text: 1 gives the second-copy
        ' header, 2 the non-fiscal statement header, and 0 or any other number gives no header.
        If segvia = 1 Then
            strSegVia = "SEGUNDA VIA"
        ElseIf segvia = 2 Then
            strSegVia = "DEMONSTRATIVO DA FATURA, SEM VALOR FISCAL"
        Else
            strSegVia = ""
        End If

        ' The source invoice table name is used in the FROM clause and is also passed to the
        ' history procedure, so both read the same table.
        strTabelaORG = "nf"
        strFuncao = "BuscaVlrItemFatura"


        If segvia >= 1 Then

        End If

        sSQL_TEMP = "DELETE FROM " & strBD_FatWin & ".temp_fatura WHERE nomemaquina = '" & Trim(nomeMaquina) & "'"
        Executar(sSQL_TEMP, True, True, 0)

        sSQL1 = ""
        sSQL1 = sSQL1 & "INSERT INTO " & strBD_FatWin & ".temp_fatura( segvia, nomemaquina, " & vbCrLf
        sSQL1 = sSQL1 & "numnf           , mesano          , anomes_fat, cfop            , codclas         , " & vbCrLf
        sSQL1 = sSQL1 & "zona            , livro           , conta           , rota            , pagto_governo , " & vbCrLf
        sSQL1 = sSQL1 & "cons_id            , unid_id           ,"
        sSQL1 = sSQL1 & "banco_fatur     , banident        , agenc           , cc              , " & vbCrLf
        sSQL1 = sSQL1 & "nomecons        , RefCons         , " & vbCrLf
        sSQL1 = sSQL1 & "rua             , complement      , cep             , Bairro          , cidade          , " & vbCrLf
        sSQL1 = sSQL1 & "uf              , cpf_cnpj        , insc            , rg_ie           , " & vbCrLf
        sSQL1 = sSQL1 & "datavenc        , dataemissao     , dataapr         , dataproxleit    , dataleit        , dataleitant     , saldo_arred     , " & vbCrLf
        sSQL1 = sSQL1 & "diasconsumo     , vlrdiario       , mediaconsumodiario, " & vbCrLf
        sSQL1 = sSQL1 & "num_med         , const_med       , fase            , ta              , " & vbCrLf
        sSQL1 = sSQL1 & "tensao          , codhash         , descclasse      , " & vbCrLf
        sSQL1 = sSQL1 & "end_entrega     , compl_entrega   , bai_entrega     , cid_entrega     , " & vbCrLf
        sSQL1 = sSQL1 & "cep_entrega     , uf_entrega      , num_entrega     , entrega         , valortot        , valorliq       , nome_conjuge    , " & vbCrLf
        sSQL1 = sSQL1 & "consfaturado    , conslido        , consresiduo, valorconsumo    , " & vbCrLf
        sSQL1 = sSQL1 & "leituraant      ,leit             ,leitura_kvarh_anterior, leitura_kvarh_atual, consumo_kvarh, fp, ocorrencia, " & vbCrLf
        sSQL1 = sSQL1 & "`micro_geracao`, `leit_reverso_anter`, `leit_reverso_atual`, `kwh_reverso_lid`, `kwh_reverso_fat`,`kwh_reverso_res`, " & vbCrLf
        sSQL1 = sSQL1 & "irrigacao_aquicultura,leit_irrigante_anterior,leit_irrigante_atual,kwh_irrigante_lido,kwh_irrigante_faturado, kwh_irrigante_res,"
        sSQL1 = sSQL1 & "consumoreservado , LeitReservadoAtu, LeitReservadoAnt, vlrconsumoreservado, " & vbCrLf
        sSQL1 = sSQL1 & "tarifa_branca,leitura_anter_ponta,leitura_atual_ponta,leitura_anter_inter,leitura_atual_inter,leitura_anter_forap,leitura_atual_forap,residuo_ponta,residuo_inter,residuo_forap,consumo_ponta,consumo_inter,consumo_forap,"
        sSQL1 = sSQL1 & "baseicms        , aliqicms        , vlricms         , baseicms1       , aliqicms1       , vlricms1        , " & vbCrLf
        sSQL1 = sSQL1 & "basepis         , aliqpis         , vlrpis          , basecofins      , aliqcofins      , vlrcofins       , " & vbCrLf
        sSQL1 = sSQL1 & "vlrconsutrib    , baseicmstotal   , vlricmstotal    , " & vbCrLf
        sSQL1 = sSQL1 & "dec_meta        , dec_rea         , fec_meta        , fec_rea         , dic_meta        , " & vbCrLf
        sSQL1 = sSQL1 & "dic_rea         , fic_meta        , fic_rea         , dmic            , dmicM, refindicador, " & vbCrLf
        sSQL1 = sSQL1 & "ret_irpj        , ret_pis         , ret_csll        , ret_cofins, "
        sSQL1 = sSQL1 & "comp_energia    , comp_transmissao , comp_distribuicao, comp_encargos_setoriais, comp_perdas, comp_tributos, comp_outros, "
        sSQL1 = sSQL1 & "conjunto, mensagem  "
        sSQL1 = sSQL1 & ", itensImp"
        sSQL1 = sSQL1 & ", codbarra, dvcodbarra,bandeira,mensagem_bandeira,perdas) "
        ' The first two values are segvia and the machine name, which tag every inserted row.
        sSQL1 = sSQL1 & " (SELECT " & segvia & ", """ & Trim(nomeMaquina) & """, " & vbCrLf
        sSQL1 = sSQL1 & "f.numnf         , f.mesano        , f.anomes_fat, f.cfop          , f.codclas       , " & vbCrLf
        sSQL1 = sSQL1 & "f.zona          , f.livro         , f.conta         , u.rota          , u.pagto_governo , " & vbCrLf
        sSQL1 = sSQL1 & "" & "f.cons_id            , f.unid_id           ,"
        sSQL1 = sSQL1 & "f.banco_fatur   , f.banident      , u.agenc         , u.cc            , " & vbCrLf
        ' Billed name: when the invoice's consumer differs from the unit's consumer, the
        ' consumer's name is printed, otherwise the unit's name. RefCons always gets the unit's
        ' name.
        sSQL1 = sSQL1 & "IF(f.cons_id <> u.cons_id, c.nome, u.nome), u.nome          , " & vbCrLf
        ' Builds the complement from up to four parts, adding each quadra, lote and numero piece
        ' only when it is non-blank. For example complement CASA, quadra 5, blank lote and numero
        ' 12 gives "CASA QD- 5 Nº- 12".
        sSQL1 = sSQL1 & "u.end           , CONCAT(IF(u.complement IS NULL,'', u.complement), IF(u.quadra IS NULL OR TRIM(u.quadra) = '','',concat(' QD- ',u.quadra)), if(u.lote IS null OR TRIM(u.lote) = '','',concat(' LT- ',u.lote)), if(u.numero IS null OR TRIM(u.numero) = '','',concat(' Nº- ',u.numero)))    , u.cep           , "
        ' When the district is not GERAL it is put before the city: district CENTRO and city X
        ' give "CENTRO - X".
        sSQL1 = sSQL1 & " u.bairro,     if(u.distrito = 'GERAL',u.cidade,concat(u.distrito, ' - ' ,u.cidade))        , " & vbCrLf
        sSQL1 = sSQL1 & "u.uf            , c.cgc      , u.insc          ,concat(u.rg, if(u.rg_orgao IS null,'',concat(' ',u.rg_orgao)),if(u.rg_uf   IS null,'',concat(' ',u.rg_uf)))        , " & vbCrLf
        sSQL1 = sSQL1 & "f.datavenc      , f.dataem        , f.dataapr       , f.dataproxleit  , f.dataleit      , f.dataleitant   , u.arredonda_temp,"
        sSQL1 = sSQL1 & vbCrLf
        ' Consumption days are the days between the previous and current reading dates. This raw
        ' value may be zero or negative; only the two divisions below are floored.
        sSQL1 = sSQL1 & "datediff(f.dataleit,f.dataleitant) as diasconsumo, "
        ' Daily value is the sum of five item values divided by the reading days, with the divisor
        ' floored at 1. A sum of 90 over 30 days gives 3; readings on the same date divide by 1
        ' instead of zero.
        sSQL1 = sSQL1 & "((" & strBD_FatWin & ".buscavaloritem(f.itensserv,'030202009') + " & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990044') + " & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030014') + " & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020029') + " & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020030'))/ if(datediff(f.dataleit,f.dataleitant)<1,1,datediff(f.dataleit,f.dataleitant))) as vlrdiario, " & vbCrLf
        ' Average daily consumption uses item 030201009 alone, with the same floor of one day on
        ' the divisor.
        sSQL1 = sSQL1 & "((" & strBD_FatWin & ".buscavaloritem(f.itensserv,'030201009')+0) / if(datediff(f.dataleit,f.dataleitant)<1,1,datediff(f.dataleit,f.dataleitant))) as mediaconsumodiario, "
        sSQL1 = sSQL1 & "f.num_med       , f.const_med     , f.fase          , f.ta            , " & vbCrLf
        sSQL1 = sSQL1 & "u.tensao        , f.codhash       , l.descricao     , " & vbCrLf
        sSQL1 = sSQL1 & "u.end_entrega   , if(isnull(u.compl_entrega),'',u.compl_entrega) , u.bai_entrega   , u.cid_entrega   , " & vbCrLf
        sSQL1 = sSQL1 & "u.cep_entrega   , u.uf_entrega    , u.num_entrega   , u.entrega       , f.valortot      , f.valorliq,  "
        sSQL1 = sSQL1 & "IF(u.conjuge_fatura = 1, c.nome_conjuge, '') , "
        ' Billed consumption is the sum of four item codes. The later maximum and minimum UPDATEs
        ' compare this value with the history.
        sSQL1 = sSQL1 & "(" & strBD_FatWin & ".buscavaloritem(f.itensserv,'030201009')+" & strBD_FatWin & ".buscavaloritem(f.itensserv,'030201019')+" & strBD_FatWin & ".buscavaloritem(f.itensserv,'030201029')+" & strBD_FatWin & ".buscavaloritem(f.itensserv,'030201039')) consfat,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'030201008') conslido,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020998') consresiduo,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'030202009') valorconsumo,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990040') leituraant,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990039') leit,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010046') leitura_kvarh_anterior,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010045') leitura_kvarh_atual,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010047') consumo_kvarh,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030099') fp,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscarefitem(f.itensserv,'90410000') as ocorrencia, "
        ' micro_geracao is stored as the sum of the invoice's two micro-generation fields.
        sSQL1 = sSQL1 & "(f.micro_geracao+f.micro_geracao_distribuida),"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990050') leit_reverso_anter,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990049') leit_reverso_atual,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020996') kwh_reverso_lid,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020995') kwh_reverso_fat,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020997') kwh_reverso_res,"
        sSQL1 = sSQL1 & "f.irrigacao_aquicultura,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990052') leit_irrigante_anterior,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990051') leit_irrigante_atual,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990053') kwh_irrigante_lido,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990054') kwh_irrigante_faturado,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990055') kwh_irrigante_res,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010044') consumoreservado,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302040019') LeitReservadoAtu,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302040020') LeitReservadoAnt ,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990044') vlrconsumoreservado ,"
        sSQL1 = sSQL1 & "f.tarifa_branca,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990061') leitura_anter_ponta,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990062') leitura_atual_ponta,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990063') leitura_anter_inter,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990064') leitura_atual_inter,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990065') leitura_anter_forap,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990066') leitura_atual_forap,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990067') residuo_ponta,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990068') residuo_inter,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990069') residuo_forap,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010190') consumo_ponta,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010290') consumo_inter,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302010390') consumo_forap,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030001') baseicms,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030002') aliqicms,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030009') icms,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030003') baseicms1,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030013') aliqicms1,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030010') vlricms1,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020033') basepis,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990303') aliqpis,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020029') pis,"
        sSQL1 = sSQL1 & vbCrLf
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020034') basecofins,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302990304') aliqcofins,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020030') cofins,"
        ' vlrconsutrib adds the ICMS, PIS and COFINS item values to the consumption value item.
        sSQL1 = sSQL1 & "(" & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030009') +" & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020029') +" & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302020030') + " & strBD_FatWin & ".buscavaloritem(f.itensserv,'030202009')) totnftrib, " & vbCrLf
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030015') baseicmstotal," & vbCrLf
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302030014') vlricmstotal," & vbCrLf
        ' The target (meta) values for DEC, FEC, DIC, FIC and DMIC come from items only when the
        ' configuration flag is S; otherwise 0 is inserted. The measured (rea) values are always
        ' read from items.
        If strCalculaRessarcimentoDECFEC = "S" Then
            sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080101') dec_meta," & vbCrLf
        Else
            sSQL1 = sSQL1 & "0 dec_meta," & vbCrLf
        End If
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080001') dec_rea,"
        If strCalculaRessarcimentoDECFEC = "S" Then
            sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080102') fec_meta,"
        Else
            sSQL1 = sSQL1 & "0 fec_meta,"
        End If
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080002') fec_rea,"
        If strCalculaRessarcimentoDECFEC = "S" Then
            sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080103') dic_meta," & vbCrLf
        Else
            sSQL1 = sSQL1 & "0 dic_meta," & vbCrLf
        End If
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080003') dic_rea,"
        If strCalculaRessarcimentoDECFEC = "S" Then
            sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080104') fic_meta,"
        Else
            sSQL1 = sSQL1 & "0 fic_meta,"
        End If
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080004') fic_rea,"
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080005') dmic, "
        If strCalculaRessarcimentoDECFEC = "S" Then
            sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'0302080105') dmicM, "
        Else
            sSQL1 = sSQL1 & "0 dmicM, "
        End If
        sSQL1 = sSQL1 & strBD_FatWin & ".buscarefitem(f.itensserv,'0302080099') refindicador, " & vbCrLf
        ' Because the INSERT is positional, the value read from item 9090000003 under the alias
        ' ret_pis is stored in the ret_csll column.
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'9090000004') ret_irpj,  "
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'9090000001') ret_pis,  "
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'9090000003') ret_pis,  "
        sSQL1 = sSQL1 & strBD_FatWin & ".buscavaloritem(f.itensserv,'9090000002') ret_cofins,  "
        ' The seven composition columns are always inserted as zero. The alias
        ' comp_encargos_perdas lands in comp_perdas by position.
        sSQL1 = sSQL1 & "0 comp_energia, " & vbCrLf
        sSQL1 = sSQL1 & "0 comp_transmissao, " & vbCrLf
        sSQL1 = sSQL1 & "0 comp_distribuicao, " & vbCrLf
        sSQL1 = sSQL1 & "0 comp_encargos_setoriais, " & vbCrLf
        sSQL1 = sSQL1 & "0 comp_encargos_perdas, " & vbCrLf
        sSQL1 = sSQL1 & "0 comp_tributos, " & vbCrLf
        sSQL1 = sSQL1 & "0 comp_outros, " & vbCrLf
        ' Conjunto name is looked up by the unit's circuit; with no match the column is NULL.
        sSQL1 = sSQL1 & "(SELECT nome FROM " & strBD_FatWin & ".conjunto WHERE conjunto.id_conjunto = u.circuito) as conjunto, "
        ' The mensagem column is one CONCAT: an optional NSU line, the bandeira label, the segvia
        ' header, and the configured message on a new line when one exists.
        sSQL1 = sSQL1 & " CONCAT("
        ' NSU is left-padded to 10 digits and shown only when positive: an nsu of 1234 becomes
        ' "NSU: 0000001234" followed by a line break.
        sSQL1 = sSQL1 & " IF(f.nsu>0, CONCAT('NSU: ', RIGHT(CONCAT('0000000000', f.nsu),10), '" & vbCrLf & "'),''), "
        ' Backslashes and single quotes in mesano are doubled so the value stays inside its SQL
        ' string literal. idtipo_bandeira 1 prints Vermelha, 2 prints Amarela, and any other
        ' value, NULL included, prints Verde.
        sSQL1 = sSQL1 & " CONCAT(' - Bandeira( " & Replace(Replace(mesano_vigente, "\", "\\"), "'", "''") & " ) ', IF(`f`.`idtipo_bandeira` = 1,'Vermelha',IF(`f`.`idtipo_bandeira` = 2,'Amarela','Verde'))), " & vbCrLf & " "
        ' strSegVia is one of the three fixed literals chosen above, so it is inserted without the
        ' quote doubling used for the other texts.
        sSQL1 = sSQL1 & "'" & strSegVia & "' "
        If Trim(strMensagem) <> "" Then
            ' The configured message gets the same backslash and quote doubling as mesano before
            ' it is embedded.
            sSQL1 = sSQL1 & ",CONCAT('" & vbCrLf & "','" & Replace(Replace(strMensagem, "\", "\\"), "'", "''") & "')"
        End If
        ' The alias nsu has no effect on where the value goes; by position it is stored in
        ' mensagem.
        sSQL1 = sSQL1 & ") nsu "
        sSQL1 = sSQL1 & ", f.itensimp "
        ' By position, idtipo_bandeira goes into bandeira and u.final into perdas.
        sSQL1 = sSQL1 & ", codbarra, dvcodbarra,f.idtipo_bandeira,f.mensagem_bandeira,u.final "
        ' Comma joins act as inner joins. An invoice with no matching unit (zona, livro, conta),
        ' class or consumer is left out of temp_fatura and so never printed.
        sSQL1 = sSQL1 & " FROM  " & strBD_FatWin & "." & strTabelaORG & " f,  " & strBD_FatWin & ".consum c,  " & strBD_FatWin & ".uc_faturamento u, " & strBD_FatWin & ".classe l "
        sSQL1 = sSQL1 & " WHERE f.zona = u.zona "
        sSQL1 = sSQL1 & "   AND f.livro = u.livro "
        sSQL1 = sSQL1 & "   AND f.conta = u.conta"
        sSQL1 = sSQL1 & "   AND l.codigo = f.codclas"
        sSQL1 = sSQL1 & "   AND c.consreg = f.cons_id "

        ' For copies (segvia 1 or 2) the rows are limited to one invoice. Dots are stripped from
        ' numnf before Val, so "1.234" filters on numnf = 1234.
        If segvia >= 1 Then
            strWhere = " AND f.mesano = '" & Replace(Replace(mesano, "\", "\\"), "'", "''") & "' "
            strWhere = strWhere & " AND f.numnf = " & Val(numnf.Replace(".", ""))
        Else
            ' For a first issue no invoice filter is added here; pCriterio alone restricts the
            ' rows and must begin with AND to join the WHERE clause.
            strWhere = ""
        End If

        sSQL_TEMP = sSQL1 & strWhere & pCriterio & ")"
        Call Executar(sSQL_TEMP, True, True, 0)

        ' Reads back the staged keys for this machine so the history procedure can run once per
        ' invoice.
        sSQL_TEMP = ""
        sSQL_TEMP = sSQL_TEMP & "SELECT numnf, zona, livro, conta, ta, codclas, mesano "
        sSQL_TEMP = sSQL_TEMP & "," & "cons_id            , unid_id           "
        sSQL_TEMP = sSQL_TEMP & "FROM " & strBD_FatWin & ".temp_fatura WHERE nomemaquina = '" & Trim(nomeMaquina) & "';"

        If Consultar(sSQL_TEMP, rec, True, True) Then
            If rec.RecordCount > 0 Then
                Do While Not rec.EOF
                    ' mesano is turned into a yyyymm number by taking its last four characters
                    ' (year) and then its first two (month), so the first two characters must be
                    ' the month and the last four the year, or CLng fails. The procedure gets the
                    ' invoice keys, the source table name, and the consumer and unit ids.
                    sSQL_TEMP = "CALL " & strBD_FatWin & ".CriaHistFaturaNFgrupoBNovo('" & rec.Fields("numnf").Value & "','" & rec.Fields("zona").Value & "', '" & rec.Fields("livro").Value & "', '" & rec.Fields("conta").Value & "','" & strTabelaORG & "'," & CLng(Right(rec.Fields("mesano").Value, 4) & Left(rec.Fields("mesano").Value, 2)) & ",'" & rec.Fields("cons_id").Value & "','" & rec.Fields("unid_id").Value & "');"
                    Call Executar(sSQL_TEMP, True, True, 0)
                    rec.MoveNext()
                Loop
            End If
        End If

        rec.Close()

        ' The highest consumption is the greatest of the twelve history slots pconsp2 to pconsp13
        ' and the current billed consumption. In MySQL, a NULL in any argument makes GREATEST
        ' return NULL.
        strUpdateMaior = ""
        strUpdateMaior = strUpdateMaior & "UPDATE " & strBD_FatWin & ".temp_fatura, " & strBD_FatWin & ".temp_hist_fatura_b " & vbCrLf
        strUpdateMaior = strUpdateMaior & "   SET temp_fatura.maiorconsumo = GREATEST(temp_hist_fatura_b.pconsp2, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp3, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp4, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp5, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp6, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp7, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp8, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp9, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp10, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp11, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp12, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp13, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_fatura.consfaturado) " & vbCrLf
        strUpdateMaior = strUpdateMaior & " WHERE temp_hist_fatura_b.zona = temp_fatura.zona " & vbCrLf
        strUpdateMaior = strUpdateMaior & "   AND temp_hist_fatura_b.livro = temp_fatura.livro " & vbCrLf
        strUpdateMaior = strUpdateMaior & "   AND temp_hist_fatura_b.conta = temp_fatura.conta " & vbCrLf
        strUpdateMaior = strUpdateMaior & "   AND temp_fatura.nomemaquina = '" & Trim(nomeMaquina) & "';"
        Executar(strUpdateMaior, True, True, 0)

        strUpdateMaior = ""
        strUpdateMaior = strUpdateMaior & "UPDATE " & strBD_FatWin & ".temp_fatura " & vbCrLf
        ' getmesconsumo receives the account keys and the maximum just stored, so this statement
        ' must run after the previous UPDATE.
        strUpdateMaior = strUpdateMaior & "   SET temp_fatura.mesmaiorconsumo = " & strBD_FatWin & ".getmesconsumo(temp_fatura.zona, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                                   temp_fatura.livro, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                                   temp_fatura.conta, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                                   temp_fatura.maiorconsumo) " & vbCrLf
        strUpdateMaior = strUpdateMaior & " WHERE nomemaquina = '" & Trim(nomeMaquina) & "';"
        Executar(strUpdateMaior, True, True, 0)

        strUpdateMaior = ""
        strUpdateMaior = strUpdateMaior & "UPDATE " & strBD_FatWin & ".temp_fatura, " & strBD_FatWin & ".temp_hist_fatura_b " & vbCrLf
        ' Lowest consumption uses the same thirteen values as the maximum, with LEAST; a NULL
        ' argument makes the result NULL in the same way.
        strUpdateMaior = strUpdateMaior & "   SET temp_fatura.menorconsumo = LEAST(temp_hist_fatura_b.pconsp2, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp3, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp4, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp5, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp6, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp7, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp8, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp9, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp10, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp11, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp12, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_hist_fatura_b.pconsp13, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                           temp_fatura.consfaturado) " & vbCrLf
        strUpdateMaior = strUpdateMaior & " WHERE temp_hist_fatura_b.zona = temp_fatura.zona " & vbCrLf
        strUpdateMaior = strUpdateMaior & "   AND temp_hist_fatura_b.livro = temp_fatura.livro " & vbCrLf
        strUpdateMaior = strUpdateMaior & "   AND temp_hist_fatura_b.conta = temp_fatura.conta " & vbCrLf
        strUpdateMaior = strUpdateMaior & "   AND temp_fatura.nomemaquina = '" & Trim(nomeMaquina) & "';"

        Executar(strUpdateMaior, True, True, 0)

        strUpdateMaior = ""
        strUpdateMaior = strUpdateMaior & "UPDATE " & strBD_FatWin & ".temp_fatura " & vbCrLf
        ' Depends on menorconsumo set by the previous statement, as the maximum month lookup does.
        strUpdateMaior = strUpdateMaior & "   SET temp_fatura.mesmenorconsumo = " & strBD_FatWin & ".getmesconsumo(temp_fatura.zona, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                                   temp_fatura.livro, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                                   temp_fatura.conta, " & vbCrLf
        strUpdateMaior = strUpdateMaior & "                                                   temp_fatura.menorconsumo) " & vbCrLf
        strUpdateMaior = strUpdateMaior & " WHERE nomemaquina = '" & Trim(nomeMaquina) & "';"
        Executar(strUpdateMaior, True, True, 0)


        strUpdateMaior = ""
        strUpdateMaior = strUpdateMaior & "UPDATE " & strBD_FatWin & ".temp_fatura, " & strBD_FatWin & ".temp_hist_fatura_b " & vbCrLf
        ' Three-month average of pconsp2 to pconsp4: readings of 100, 110 and 120 give 110.
        strUpdateMaior = strUpdateMaior & "   SET temp_fatura.mediaconsumo3meses = (temp_hist_fatura_b.pconsp2 + temp_hist_fatura_b.pconsp3 + temp_hist_fatura_b.pconsp4)/3 " & vbCrLf
        strUpdateMaior = strUpdateMaior & "WHERE temp_hist_fatura_b.zona = temp_fatura.zona " & vbCrLf
        strUpdateMaior = strUpdateMaior & "  AND temp_hist_fatura_b.livro = temp_fatura.livro " & vbCrLf
        strUpdateMaior = strUpdateMaior & "  AND temp_hist_fatura_b.conta = temp_fatura.conta " & vbCrLf
        strUpdateMaior = strUpdateMaior & "  AND temp_fatura.nomemaquina = '" & Trim(nomeMaquina) & "';"
        Executar(strUpdateMaior, True, True, 0)

        If gstrEmpresa_Sigla = "SELRITRA" Then
            If segvia >= 1 Then mesano_vigente = mesano
        End If

        ' These four company codes sum overdue amounts from temp_hist_fatura_b slots 1 to 13.
        ' Every other company reads consumos slots 0 to 11 checked against nf.
        If gstrEmpresa_Sigla = "SELRITRA" Or gstrEmpresa_Sigla = "MIDARIA" Or gstrEmpresa_Sigla = "BELVARIA" Or gstrEmpresa_Sigla = "PELTANIX" Then
            If segvia >= 1 Then
                ' Builds and runs one UPDATE per slot. A row that passes in three slots gets three
                ' slot values added to valorpend and 3 added to totalpend.
                For lngCont = 1 To 13
                    strUpdateMaior = ""
                    strUpdateMaior = strUpdateMaior & "UPDATE " & strBD_FatWin & ".temp_fatura, " & strBD_FatWin & ".temp_hist_fatura_b SET " & vbCrLf
                    strUpdateMaior = strUpdateMaior & "       temp_fatura.valorpend = temp_fatura.valorpend + temp_hist_fatura_b.valor" & lngCont & ", " & vbCrLf
                    strUpdateMaior = strUpdateMaior & "       temp_fatura.totalpend = temp_fatura.totalpend + 1 " & vbCrLf
                    ' For copies, a slot counts only when its payment date is the zero date (a
                    ' NULL datapag does not pass), its month is filled in, and its due date is on
                    ' or before the server date. The slot for the printed month itself counts only
                    ' when the printed invoice's own due date has already passed.
                    strUpdateMaior = strUpdateMaior & " WHERE temp_hist_fatura_b.datapag" & lngCont & " = '0000-00-00'" & vbCrLf
                    strUpdateMaior = strUpdateMaior & "   AND temp_hist_fatura_b.mesano" & lngCont & " IS NOT NULL " & vbCrLf
                    strUpdateMaior = strUpdateMaior & "   AND (temp_fatura.mesano <> temp_hist_fatura_b.mesano" & lngCont & " OR "
                    strUpdateMaior = strUpdateMaior & "        (temp_fatura.mesano = temp_hist_fatura_b.mesano" & lngCont & " AND "
                    strUpdateMaior = strUpdateMaior & "         temp_fatura.datavenc < '" & Format(dtmVenctoPendente, "yyyy-MM-dd") & "')) " & vbCrLf
                    strUpdateMaior = strUpdateMaior & "   AND temp_hist_fatura_b.datavct" & lngCont & " <= '" & Format(dtmVenctoPendente, "yyyy-MM-dd") & "' " & vbCrLf
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.zona = temp_hist_fatura_b.zona " & vbCrLf
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.livro = temp_hist_fatura_b.livro " & vbCrLf
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.conta = temp_hist_fatura_b.conta " & vbCrLf
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.nomemaquina = '" & Trim(nomeMaquina) & "';" & vbCrLf

                    Executar(strUpdateMaior, True, True, 0)
                Next
            Else
                ' For a first issue a slot counts when its payment date is NULL or zero, its due
                ' date is strictly before the server date, and its month is non-empty and
                ' different from the printed month.
                For lngCont = 1 To 13
                    strUpdateMaior = ""
                    strUpdateMaior = strUpdateMaior & "UPDATE " & strBD_FatWin & ".temp_fatura, " & strBD_FatWin & ".temp_hist_fatura_b SET "
                    strUpdateMaior = strUpdateMaior & "       temp_fatura.valorpend = temp_fatura.valorpend + temp_hist_fatura_b.valor" & lngCont & ", "
                    strUpdateMaior = strUpdateMaior & "       temp_fatura.totalpend = temp_fatura.totalpend + 1 "
                    strUpdateMaior = strUpdateMaior & " WHERE (temp_hist_fatura_b.datapag" & lngCont & " IS NULL or temp_hist_fatura_b.datapag" & lngCont & " = '0000-00-00') "
                    strUpdateMaior = strUpdateMaior & "   AND temp_hist_fatura_b.mesano" & lngCont & " IS NOT NULL "
                    strUpdateMaior = strUpdateMaior & "   AND temp_hist_fatura_b.datavct" & lngCont & " < '" & Format(dtmVenctoPendente, "yyyy-MM-dd") & "' " & vbCrLf
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.mesano <> temp_hist_fatura_b.mesano" & lngCont
                    strUpdateMaior = strUpdateMaior & "   AND temp_hist_fatura_b.mesano" & lngCont & " <> """" "
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.zona = temp_hist_fatura_b.zona "
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.livro = temp_hist_fatura_b.livro "
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.conta = temp_hist_fatura_b.conta "
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.nomemaquina = '" & Trim(nomeMaquina) & "';"
                    Executar(strUpdateMaior, True, True, 0)
                Next
            End If
        Else

            If segvia >= 1 Then
                ' Other companies, copies: each consumos slot counts only when it is unpaid and
                ' matches an nf row for the same account and month with the same total, not
                ' flagged C, and due before the server date.
                For lngCont = 0 To 11
                    strUpdateMaior = ""
                    strUpdateMaior = strUpdateMaior & "UPDATE " & strBD_FatWin & ".temp_fatura, " & strBD_FatWin & ".consumos, " & strBD_FatWin & ".nf SET "
                    strUpdateMaior = strUpdateMaior & "       temp_fatura.valorpend = temp_fatura.valorpend + consumos.valor" & lngCont & ", "
                    strUpdateMaior = strUpdateMaior & "       temp_fatura.totalpend = temp_fatura.totalpend + 1 "
                    strUpdateMaior = strUpdateMaior & " WHERE (consumos.datapag" & lngCont & " IS NULL or consumos.datapag" & lngCont & " = '0000-00-00')"
                    strUpdateMaior = strUpdateMaior & "   AND consumos.mesano" & lngCont & " IS NOT NULL "
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.zona = consumos.zona "
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.livro = consumos.livro "
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.conta = consumos.conta "
                    strUpdateMaior = strUpdateMaior & "   AND nf.mesano = consumos.mesano" & lngCont
                    strUpdateMaior = strUpdateMaior & "   AND nf.zona = consumos.zona "
                    strUpdateMaior = strUpdateMaior & "   AND nf.livro = consumos.livro "
                    strUpdateMaior = strUpdateMaior & "   AND nf.conta = consumos.conta "
                    strUpdateMaior = strUpdateMaior & "   AND nf.valortot = consumos.valor" & lngCont & " "
                    strUpdateMaior = strUpdateMaior & "   AND IFNULL(nf.flgst,'') <> 'C' "
                    strUpdateMaior = strUpdateMaior & "   AND nf.datavenc < '" & Format(dtmVenctoPendente, "yyyy-MM-dd") & "' "
                    strUpdateMaior = strUpdateMaior & "   AND temp_fatura.nomemaquina = '" & Trim(nomeMaquina) & "';"

                    Executar(strUpdateMaior, True, True, 0)
                Next
            Else
                ' Other companies, first issue: any unpaid slot that has a month counts, with no
                ' due date or nf check.
                For lngCont = 0 To 11
                    strUpdateMaior = "UPDATE " & strBD_FatWin & ".temp_fatura, " & strBD_FatWin & ".consumos SET temp_fatura.valorpend = temp_fatura.valorpend + consumos.valor" & lngCont & ", temp_fatura.totalpend = temp_fatura.totalpend + 1 WHERE (consumos.datapag" & lngCont & " IS NULL or consumos.datapag" & lngCont & " = '0000-00-00')   AND consumos.mesano" & lngCont & " IS NOT NULL   AND temp_fatura.zona = consumos.zona   AND temp_fatura.livro = consumos.livro   AND temp_fatura.conta = consumos.conta AND temp_fatura.nomemaquina = '" & Trim(nomeMaquina) & "';"
                    Executar(strUpdateMaior, True, True, 0)
                Next
            End If
        End If

        ' Runs after every temp_fatura UPDATE and before the rows are read for the report, only
        ' when the GRUPOBFATURASPORFOLHA setting is 2.
        If LeConfig("GRUPOBFATURASPORFOLHA") = 2 Then Call AjustaOrdem()


        '***************************************************************
        '*  EXIBE RELATORIO
        '***************************************************************
        sSQL_TEMP = "SELECT * FROM " & strBD_FatWin & ".temp_fatura WHERE TRIM(temp_fatura.nomemaquina) = '" & Trim(nomeMaquina) & "' "
        ' A report is shown only when this machine has staged rows and temp_hist_fatura_b returns
        ' rows; otherwise nothing opens and the report object is disposed at the end. The history
        ' query has no machine filter.
        If Consultar(sSQL_TEMP, rec, True, True) Then
            If rec.RecordCount > 0 Then
                sSQL = "SELECT * FROM " & strBD_FatWin & ".temp_hist_fatura_b "
                If Consultar(sSQL, rec_auxiliar, True, True) Then
                    If rec_auxiliar.RecordCount > 0 Then

                        Try
                            ' intIdEmpresa picks the layout: 201 and 311 have their own files and
                            ' every other id uses the default. aintBarras = 1 selects the _Barras
                            ' variant of each.
                            Select Case intIdEmpresa
                                Case 201
                                    If aintBarras = 1 Then
                                        rptFatura.Load(My.Application.Info.DirectoryPath & "\rel\FaturaNORSAVELGrupoBvelha_Barras.rpt")
                                    Else
                                        rptFatura.Load(My.Application.Info.DirectoryPath & "\rel\FaturaNORSAVELGrupoBvelha.rpt")
                                    End If
                                Case 311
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
                            ' A failed load shows this message, releases the report and leaves the
                            ' routine. The staged temp rows stay until the next run deletes them.
                            MsgBox("Não foi possível localizar o arquivo rpt!", MsgBoxStyle.Critical)
                            rptFatura.Close()
                            rptFatura.Dispose()
                            Exit Sub
                        End Try

                        rptFatura.SetDataSource(rec)
                        ' With the default 0 or with 1 this block always runs; only a negative
                        ' aintBarras skips the subreport source and the spouse parameters.
                        If aintBarras >= 0 Then

                            Dim lngConsRegFat As Long = GetValorCampoTabela("cons_id", strBD_FatWin & ".nf", "mesano = '" & Replace(Replace(mesano, "\", "\\"), "'", "''") & "' " & " AND numnf = " & Val(numnf.Replace(".", "")) & " ", 0, True, "")
                            Dim strConjugeFat As String = GetValorCampoTabela("conjuge", "consumidor", "consreg_fatwin=" & lngConsRegFat, "", True, "")

                            Dim lngUnidIdFat As Long = GetValorCampoTabela("unid_id", strBD_FatWin & ".nf", "mesano = '" & Replace(Replace(mesano, "\", "\\"), "'", "''") & "' " & " AND numnf = " & Val(numnf.Replace(".", "")) & " ", 0, True, "")
                            ' The unit's conjuge_fatura flag decides whether the spouse name is
                            ' printed. A 0 blanks it, and both values are passed as report
                            ' parameters.
                            Dim intConjugeFat As Integer = GetValorCampoTabela("conjuge_fatura", "uc", "unid_id_fatwin =" & lngUnidIdFat, "", True, "")
                            If intConjugeFat = 0 Then
                                strConjugeFat = ""
                            End If
                            ' The history subreport, named repHistorico, takes its rows from
                            ' rec_auxiliar, while the main report uses rec.
                            rptFatura.Subreports("repHistorico").SetDataSource(rec_auxiliar)
                            rptFatura.SetParameterValue("pConjuge", strConjugeFat)
                            rptFatura.SetParameterValue("pConjuge_fatura", intConjugeFat)

                        End If


                        Dim frmFat As New frmRelatorio
                        ' The title shows numnf without dots, formatted with a mask of as many
                        ' zeros as numnf's original length including dots.
                        frmFat.Text = "Impressão Fatura " & Format(numnf.Replace(".", ""), StrDup(numnf.Length, "0"))
                        frmFat.cryRpt = rptFatura
                        ' Shown modeless with pFormOrigem as owner, so the routine returns while
                        ' the viewer stays open and keeps using rptFatura.
                        frmFat.Show(pFormOrigem)
                        blnRelatorioExibido = True

                    End If
                End If

            End If

        End If

        ' Disposes the report only when no form took it. Disposing after the handover would leave
        ' the open viewer without its report.
        If Not blnRelatorioExibido Then
            rptFatura.Close()
            rptFatura.Dispose()
        End If

    End Sub

End Module
