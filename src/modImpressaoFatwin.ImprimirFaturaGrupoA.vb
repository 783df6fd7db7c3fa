Imports CrystalDecisions.CrystalReports.Engine
Imports Apoio.UI
Imports Modulos.classPrincipal
Imports Modulos.classMySQL

Partial Module modImpressaoFatwin

    ''' <summary>
    ''' Builds this machine's rows in temp_fatura_a from the nf table, joined to uc_faturamento,
    ''' consum and classe. It then counts each account's other open invoices and rebuilds their
    ''' history through CriaHistFaturaNF. Next it picks a Crystal layout by intIdEmpresa and grupo,
    ''' reads the invoice items from temp_item_fatura, and shows everything in a frmRelatorio owned
    ''' by pFormOrigem. A non-empty pCriterio replaces the month and numnf filter in each query that
    ''' has one. grupo is declared ByRef but is only read here. No report is shown unless all three
    ''' recordsets return rows.
    ''' </summary>
    Public Sub ImprimirFaturaGrupoA(ByVal segvia As String, ByVal numnf As String, ByVal mesano As String, ByRef grupo As String, ByVal pFormOrigem As Form, Optional ByVal pCriterio As String = "")
        ' rsImpFat is used twice. It first lists the invoices that drive the history loop, then it
        ' is closed and reopened as the main report's data source.
        Dim rsImpFat As New ADODB.Recordset
        Dim rsImpHist As New ADODB.Recordset
        Dim rsImpItem As New ADODB.Recordset
        Dim sql As String
        Dim sqlHist As String
        Dim sqlItem As String
        Dim strRPT As String
        ' Holds the CALCULA_RESSARCIMENTO_DECFEC setting. Only the exact value "S" makes the
        ' SELECT read the four *_meta columns and dmicM from the invoice items.
        Dim ImpCDDecFec As String
        Dim msg As String

        Dim refcrc As String
        Dim ref As String
        Dim objRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument


        'CONFIGURAÇÕES - FEVEREIRO-2015
        strRPT = ""

        'Faturas emitidas
        Dim frmHist As frmRelatorio

        ' The value is trimmed, so " S " still counts as "S". Any other value, including an empty
        ' one, makes those columns the literal 0.
        ImpCDDecFec = Trim(LeConfig("CALCULA_RESSARCIMENTO_DECFEC"))

        msg = Trim(LeConfig("FATURA_MENSAGEM"))
        ' A configured value of "-1" counts as no message. msg only reaches the report when segvia
        ' is neither 1 nor 2.
        If msg = "" Or msg = "-1" Then msg = ""

        ' refcrc names the source table for the FROM clause. It is also passed to
        ' VerificaCriaTempItemFatura and to every CriaHistFaturaNF call.
        refcrc = "nf"
        ' Turns mesano into a year-then-month number, assuming the month is the first two
        ' characters and the year the last four. For example "03/2015" gives "2015" & "03" =
        ' 201503. ref is only set when mesano is not empty, and it is only compared with
        ' mesano_ref when gstrEmpresa_Modelo2 is "S".
        If mesano <> "" Then ref = CLng(Microsoft.VisualBasic.Right(mesano, 4) & Microsoft.VisualBasic.Left(mesano, 2))

        If mesano <> "" Then
            ' Runs before anything is read from temp_item_fatura. The item query near the end
            ' filters that table by the same dot-free numnf and mesano. This call is skipped when
            ' mesano is empty.
            VerificaCriaTempItemFatura(numnf.Replace(".", ""), mesano, refcrc)
        End If

        sql = ""

        ' Removes only this machine's rows, so other machines sharing temp_fatura_a keep theirs.
        ' Every later query on this table filters by the same trimmed nomeMaquina.
        sql = "DELETE FROM " & strBD_FatWin & ".temp_fatura_a"
        sql = sql & " WHERE TRIM(temp_fatura_a.nomemaquina) = '" & Trim(nomeMaquina) & "' "

        Call Executar(sql, True, True, 0)

        sql = ""
        ' The INSERT maps by position, not by name. Each column here must sit at the same position
        ' as its expression in the SELECT below, so a new column has to be added to both lists at
        ' matching places.
        sql = sql & "INSERT INTO " & strBD_FatWin & ".temp_fatura_a(" & vbNewLine

        'Agrupamento
        sql = sql & " SegVia , nomemaquina , numnf , cfop , zona , livro , conta , rota , agenc , cc , " & vbNewLine
        sql = sql & " valortot , valorliq , codclas , desclasse , datavenc , banco_fatur , mesano , anomes_fat, nomecons , refcons , cgc , insc , rg, " & vbNewLine
        sql = sql & " end , complement , bairro , cidade , numero, distrito, quadra, lote, cep , uf , " & vbNewLine
        sql = sql & " end_entrega , bai_entrega , cid_entrega , cep_entrega , dis_entrega, num_entrega, uf_entrega , " & vbNewLine
        sql = sql & " dataapr , dataemissao , dataproxleit , dataleit , dataleitant , " & vbNewLine
        sql = sql & " fase , ta , tensao , grupo , const_demanda , const_cons_fp , const_cons_p , const_kvarh_p , const_kvarh_fp , medkw , " & vbNewLine
        sql = sql & " medkvark , eletr , demcontrp , demcontrfp , const_kvarh , const_kw , const_kwh , const_demanda_fp , kw_cont , " & vbNewLine
        sql = sql & " carga , perda , codhash , leit_kvarh_atual , leit_kvarh_ant , leit_kw_atual , leit_kw_ant , leit_kwh_atual , leit_kwh_ant , fer_p , fer_fp , " & vbNewLine
        sql = sql & " consmedidop , consmedidofp , consfaturadop , consfaturadofp  , demmedidap , demmedidafp , demfaturp , demfaturfp , " & vbNewLine
        sql = sql & " base_icms , aliq_icms , vlr_icms , aliqpis , basepis , vlrpis , aliqcofins , basecofins , vlrcofins , " & vbNewLine
        sql = sql & " dec_meta , dec_rea , fec_meta , fec_rea , dic_meta , dic_rea , fic_meta , fic_rea , dmic , dmicM, refindicador, " & vbNewLine
        sql = sql & " kw_med , kwh_med , kwh_fat , kvarh_fpot, kw_fat , kw_ultra , kvarh_med , leit_kwh_p , " & vbNewLine
        sql = sql & " leit_kwh_fp , leit_kw_p , leit_kw_fp , leit_kvarh_p , leit_kvarh_fp , leit_kvar_p , leit_kvar_fp , leitant_kwh_p , leitant_kwh_fp , " & vbNewLine
        sql = sql & " leitant_kw_p , leitant_kw_fp , leitant_kvarh_p , leitant_kvarh_fp, leitant_kwh_res , leit_kwh_res , consreservado , ultrap , ultrafp , ta_demp , " & vbNewLine
        sql = sql & " ta_demfp , ta_ultrap , ta_ultrafp , ta_consp , ta_consfp , ret_pis , ret_cofins , ret_csll , ret_irpjc , ret_irpjd , ret_cslld , ret_cofinsd , ret_pisd , " & vbNewLine
        sql = sql & " comp_energia , comp_transmissao , comp_distribuicao , comp_encargos_setoriais , conjunto, mensagem ,   "
        sql = sql & " codbarra , dvcodbarra ) " & vbNewLine

        sql = sql & "   (SELECT " & vbNewLine
        ' segvia is put into the SQL without quotes, so it must be numeric text. The machine name
        ' tags every inserted row.
        sql = sql & " " & segvia & ", '" & Trim(nomeMaquina) & "', " & vbNewLine
        sql = sql & " faturas.numnf , " & vbNewLine
        sql = sql & " faturas.cfop , " & vbNewLine
        sql = sql & " faturas.zona , " & vbNewLine
        sql = sql & " faturas.livro , " & vbNewLine
        sql = sql & " faturas.conta , " & vbNewLine
        sql = sql & " faturas.rota , " & vbNewLine
        sql = sql & " unida.agenc , " & vbNewLine
        sql = sql & " unida.cc , " & vbNewLine
        sql = sql & " faturas.valortot , " & vbNewLine
        sql = sql & " faturas.valorliq , " & vbNewLine
        sql = sql & " faturas.codclas , " & vbNewLine
        ' The class description falls back to 'indefinida' when the LEFT JOIN to classe finds no
        ' row.
        sql = sql & " IFNULL(classe.descricao,'indefinida') , " & vbNewLine
        sql = sql & " faturas.datavenc , " & vbNewLine
        sql = sql & " faturas.banident , " & vbNewLine
        sql = sql & " faturas.mesano , " & vbNewLine
        sql = sql & " faturas.anomes_fat , " & vbNewLine
        ' Both names fall back to a fixed text when the consumer or the unit row is missing. The
        ' unit name goes into refcons.
        sql = sql & " IFNULL(consum.nome,'nome não encontrado') , " & vbNewLine
        sql = sql & " IFNULL(unida.nome,'nome não encontrado') , " & vbNewLine
        ' The document number is chosen in order: the invoice's own cpf_cnpj, then the unit's,
        ' then the consumer's cgc.
        sql = sql & " IFNULL(IFNULL(faturas.cpf_cnpj,unida.cpf_cnpj),consum.cgc) , " & vbNewLine
        sql = sql & " IFNULL(unida.insc,consum.insc) , " & vbNewLine
        sql = sql & " IFNULL(unida.rg,consum.rg) , " & vbNewLine
        ' Each billing address field prefers the unit's value and falls back to the consumer's,
        ' one field at a time.
        sql = sql & " IFNULL(unida.end,consum.end) , " & vbNewLine
        sql = sql & " IFNULL(unida.complement,consum.complement) , " & vbNewLine
        sql = sql & " IFNULL(unida.bairro,consum.bairro) , " & vbNewLine
        sql = sql & " IFNULL(unida.cidade,consum.cidade) , " & vbNewLine
        sql = sql & " IFNULL(unida.numero,consum.numero) , " & vbNewLine
        sql = sql & " IFNULL(unida.distrito,consum.distrito) , " & vbNewLine
        sql = sql & " IFNULL(unida.quadra,consum.quadra) , " & vbNewLine
        sql = sql & " IFNULL(unida.lote,consum.lote) , " & vbNewLine
        sql = sql & " IFNULL(unida.cep,consum.cep) , " & vbNewLine
        sql = sql & " IFNULL(unida.uf,consum.uf) ,  " & vbNewLine
        ' Each delivery field falls back to the unit's own billing field when the delivery value
        ' is NULL, for example end_entrega becomes unida.end.
        sql = sql & " IFNULL(unida.end_entrega,unida.end) , " & vbNewLine
        sql = sql & " IFNULL(unida.bai_entrega,unida.bairro) , " & vbNewLine
        sql = sql & " IFNULL(unida.cid_entrega,unida.cidade) , " & vbNewLine
        sql = sql & " IFNULL(unida.cep_entrega,unida.cep) , " & vbNewLine
        sql = sql & " IFNULL(unida.dis_entrega,unida.distrito) , " & vbNewLine
        sql = sql & " IFNULL(unida.num_entrega,unida.numero) , " & vbNewLine
        sql = sql & " IFNULL(unida.uf_entrega,unida.uf) , " & vbNewLine
        sql = sql & " faturas.dataapr , " & vbNewLine
        sql = sql & " faturas.dataem , " & vbNewLine
        sql = sql & " faturas.dataproxleit , " & vbNewLine
        sql = sql & " faturas.dataleit , " & vbNewLine
        sql = sql & " faturas.dataleitant , " & vbNewLine
        ' fase, ta and tensao prefer the value stored on the invoice over the unit's current
        ' value.
        sql = sql & " IFNULL(faturas.fase,unida.fase) , " & vbNewLine
        sql = sql & " IFNULL(faturas.ta,unida.ta) , " & vbNewLine
        sql = sql & " IFNULL(faturas.tensao,unida.tensao) , " & vbNewLine
        ' The grupo column is characters 3 and 4 of the invoice's ta. For example, if ta = "01A4"
        ' then grupo = "A4".
        sql = sql & " MID(faturas.ta,3,2) , " & vbNewLine
        sql = sql & " unida.const_demanda , " & vbNewLine
        sql = sql & " unida.const_cons_fp,  " & vbNewLine
        sql = sql & " unida.const_cons_p , " & vbNewLine
        sql = sql & " unida.const_kvarh_p , " & vbNewLine
        sql = sql & " unida.const_kvarh_fp , " & vbNewLine
        sql = sql & " unida.medkw , " & vbNewLine
        sql = sql & " unida.medkvark , " & vbNewLine
        sql = sql & " unida.eletr , " & vbNewLine
        sql = sql & " unida.dem_contr_ponta , " & vbNewLine
        sql = sql & " unida.dem_contr_fp , " & vbNewLine
        sql = sql & " unida.const_kvarh , " & vbNewLine
        sql = sql & " unida.const_demanda , " & vbNewLine
        sql = sql & " unida.const_consumo , " & vbNewLine
        sql = sql & " unida.const_demanda_fp , " & vbNewLine
        sql = sql & " unida.demanda_contr , " & vbNewLine
        sql = sql & " unida.carga , " & vbNewLine
        sql = sql & " unida.final , " & vbNewLine
        sql = sql & " faturas.codhash , " & vbNewLine

        ' From here each column is read from faturas.itensserv through the database function
        ' buscavaloritem with a fixed item code. The alias after each call is only a label; the
        ' INSERT column list above decides where the value lands.
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040016') leit_kvarh_atual,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040015') leit_kvarh_ant,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040012') leit_kw_atual,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040011') leit_kw_ant,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040008') leit_kwh_atual,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040007') leit_kwh_ant,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010013') fer_p,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010014') fer_fp,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010010') consmedidop,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010011') consmedidofp,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010009') consfaturadop,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010011') consfaturadofp,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010019') demmedidap,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010023') demmedidafp,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010021') demfaturp,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010025') demfaturfp,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302030001') base_icms,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302030002') aliq_icms,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302030009') vlr_icms,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'40pis00001') aliqpis,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302020033') basepis,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302020029') vlrpis,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'40cof00001') aliqcofins,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302020033') basecofins,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302020030') vlrcofins,  " & vbNewLine
        ' When the setting is not "S", the meta columns get 0 but the matching realized columns
        ' (dec_rea, fec_rea, and so on) are still read from the items.
        If ImpCDDecFec = "S" Then
            sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080101') dec_meta,   " & vbNewLine
        Else
            sql = sql & "     0 dec_meta,   " & vbNewLine
        End If
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080001') dec_rea,  " & vbNewLine
        If ImpCDDecFec = "S" Then
            sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080102') fec_meta,   " & vbNewLine
        Else
            sql = sql & "     0 fec_meta,   " & vbNewLine
        End If
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080002') fec_rea,  " & vbNewLine
        If ImpCDDecFec = "S" Then
            sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080103') dic_meta,   " & vbNewLine
        Else
            sql = sql & "     0 dic_meta,   " & vbNewLine
        End If
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080003') dic_rea,  " & vbNewLine
        If ImpCDDecFec = "S" Then
            sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080104') fic_meta,   " & vbNewLine
        Else
            sql = sql & "     0 fic_meta,   " & vbNewLine
        End If
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080004') fic_rea,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080005') dmic,   " & vbNewLine
        If ImpCDDecFec = "S" Then
            sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080105') dmicM,   " & vbNewLine
        Else
            sql = sql & "     0 dmicM,   " & vbNewLine
        End If
        ' refindicador uses buscarefitem, not buscavaloritem, on the same itensserv text.
        sql = sql & "     " & strBD_FatWin & ".buscarefitem(faturas.itensserv,'0302080099') refindicador, " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010015') kw_med,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010008') kwh_med,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010009') kwh_fat,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302030099') kvarh_fpot,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010017') kw_fat,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010018') kw_ultra,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010012') kvarh_med,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040008') leit_kwh_p,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040010') leit_kwh_fp,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040012') leit_kw_p,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040014') leit_kw_fp ,   " & vbNewLine
        ' For one company sigla, the kvarh reading columns come from codes in the 030201 range
        ' instead of the 030204 range. Both branches still add exactly one expression each, so the
        ' column count stays the same.
        If gstrEmpresa_Sigla = "PELTANIX" Then
            sql = sql & "   " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010013') leit_kvarh_p,   " & vbNewLine
        Else
            sql = sql & "   " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040016') leit_kvarh_p,    " & vbNewLine
        End If
        If gstrEmpresa_Sigla = "PELTANIX" Then
            sql = sql & "   " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010014') leit_kvarh_p,   " & vbNewLine
        Else
            sql = sql & "   " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040018') leit_kvarh_fp,    " & vbNewLine
        End If
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010027') leit_kvar_p,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010028') leit_kvar_fp,   " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040007') leitant_kwh_p,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040009') leitant_kwh_fp,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040011') leitant_kw_p,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040013') leitant_kw_fp,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040015') leitant_kvarh_p,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040017') leitant_kvarh_fp,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040019') leitant_kwh_res,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040020') leit_kwh_res,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302990044') ConsReservado,    " & vbNewLine

        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010022') ultrap,    " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010026') ultrafp,    " & vbNewLine

        ' The item code is built from the tariff: '01' + MID(ta,3,2) + a suffix. For example,
        ' subgroup "A4" with suffix '012101' gives '01A4012101'.
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), '012101')) ta_demp,  " & vbNewLine
        ' For subgroup A4, LPAD(0,6,0) gives the suffix '000000', so ta_demfp looks up
        ' '01A4000000'. Other subgroups use '012102', so "A3" gives '01A3012102'.
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), IF(MID(faturas.ta, 3, 2) <> 'A4', '012102', LPAD(0, 6, 0)))) ta_demfp,  " & vbNewLine
        ' For A4, LPAD(12102,6,0) gives '012102', the code that non-A4 subgroups use for ta_demfp.
        ' Non-A4 subgroups use '012103'.
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), IF(MID(faturas.ta, 3, 2) <> 'A4', '012103', LPAD(12102, 6, 0)))) ta_ultrap,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), IF(MID(faturas.ta, 3, 2) <> 'A4', '012104', LPAD(0, 6, 0)))) ta_ultrap,  " & vbNewLine
        ' The suffix depends on the month of dataleitant. May to November gives '011101'. Other
        ' months give '011105' for non-A4 and '011101' (LPAD(11101,6,0)) for A4. For example, a
        ' January reading under "A3" looks up '01A3011105'.
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), IF(MONTH(faturas.dataleitant) >= 5 AND MONTH(faturas.dataleitant) <= 11, '011101', IF(MID(faturas.ta, 3, 2) <> 'A4', '011105', LPAD(11101, 6, 0))))) ta_consp,  " & vbNewLine
        ' The off-peak consumption suffix is '011102' for readings from May to November and
        ' '011106' in other months, whatever the subgroup.
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), IF(MONTH(faturas.dataleitant) >= 5 AND MONTH(faturas.dataleitant) <= 11, '011102', LPAD(11106, 6, 0)))) ta_consfp,  " & vbNewLine
        ' The retention columns come from the 9090000001 to 9090000008 item codes, in the order of
        ' the INSERT list.
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000001') ret_pis,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000002') ret_cofins,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000003') ret_pis,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000004') ret_irpjc,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000005') ret_irpjd,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000006') ret_pisd,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000007') ret_cofinsd,  " & vbNewLine
        sql = sql & "     " & strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000008') ret_pisd,  " & vbNewLine
        ' The four comp_* columns are always inserted as 0.
        sql = sql & "     0 comp_energia, " & vbNewLine
        sql = sql & "     0 comp_transmissao, " & vbNewLine
        sql = sql & "     0 comp_distribuicao, " & vbNewLine
        sql = sql & "     0 comp_encargos_setoriais, " & vbNewLine
        ' The conjunto name comes from a correlated lookup on unida.circuito. It yields NULL when
        ' no conjunto matches or when the unit join found nothing.
        sql = sql & " (SELECT conjunto.nome FROM " & strBD_FatWin & ".conjunto WHERE conjunto.id_conjunto = unida.circuito) as conjunto, " & vbNewLine
        sql = sql & " CONCAT( "
        ' If nsu is positive, the message starts with "NSU: " plus nsu left-padded with zeros to
        ' 10 digits, then a line break placed inside the SQL literal. For example, nsu 12345 gives
        ' "NSU: 0000012345".
        sql = sql & " IF(`faturas`.`nsu` > 0, CONCAT('NSU: ', RIGHT(CONCAT(LPAD(0, 10, 0), `faturas`.`nsu`),10), '" & vbNewLine & "'),''), "

        ' VB compares the text segvia with numbers: "1" gives "SEGUNDA VIA", "2" gives
        ' "DEMONSTRATIVO DA FATURA", and any other value uses the configured msg.
        sql = sql & "'" & IIf(segvia = 1, "SEGUNDA VIA", IIf(segvia = 2, "DEMONSTRATIVO DA FATURA", msg)) & "'"
        sql = sql & ") " & vbNewLine
        sql = sql & ", faturas.codbarra, faturas.dvcodbarra " & vbNewLine
        ' refcrc is "nf", so the source is nf under the alias faturas. Every expression above
        ' refers to that alias.
        sql = sql & "   FROM " & strBD_FatWin & "." & refcrc & " AS `faturas` " & vbNewLine
        ' Both joins are LEFT joins, so an invoice that fails the group A test is still inserted,
        ' just with NULL unit fields. Modelo2 tests faturas.grupo; otherwise the test is the third
        ' character of ta.
        If gstrEmpresa_Modelo2 = "S" Then
            sql = sql & "   LEFT JOIN " & strBD_FatWin & ".`uc_faturamento` `unida` ON(`unida`.`unid_id` =  `faturas`.`unid_id` AND `faturas`.`grupo` = 'A') " & vbNewLine & vbNewLine
        Else
            sql = sql & "   LEFT JOIN " & strBD_FatWin & ".`uc_faturamento` `unida` ON( `unida`.`unid_id` =  `faturas`.`unid_id` AND MID(`faturas`.`ta`,3,1) = 'A') " & vbNewLine & vbNewLine
        End If
        sql = sql & "   LEFT JOIN " & strBD_FatWin & ".`consum` ON(`consum`.`consreg` =  `faturas`.`cons_id`) " & vbNewLine & vbNewLine
        sql = sql & "   LEFT JOIN " & strBD_FatWin & ".`classe` ON(`classe`.`codigo` =  `faturas`.`codclas`) " & vbNewLine & vbNewLine
        ' With no criterio, the month filter is mesano_ref = ref under Modelo2 and mesano
        ' otherwise, always together with the dot-free numnf. A criterio is appended after WHERE 1
        ' = 1, so it must start with AND and be valid against the faturas alias.
        If pCriterio.Trim = "" Then
            If gstrEmpresa_Modelo2 = "S" Then
                sql = sql & " WHERE faturas.mesano_ref = " & ref & " " & vbNewLine
            Else
                sql = sql & " WHERE faturas.mesano = '" & mesano & "' " & vbNewLine
            End If
            sql = sql & "AND faturas.`numnf` = '" & numnf.Replace(".", "") & "' " & vbNewLine
        Else
            sql = sql & " WHERE 1 = 1 " & pCriterio
        End If

        ' Closes the parenthesis opened before SELECT.
        sql = sql & ");"
        Call Executar(sql, True, True, 0)

        ''Verificando quantidade de faturas abertas
        sql = ""

        ' fat_pendentes counts this account's other open group A invoices: flgst empty and no
        ' payment date. For example, open invoices for months 01, 02 and the current 03 give 2,
        ' because the current month is excluded. With a criterio, nothing is excluded, so the
        ' current invoice is counted too.
        sql = sql & "UPDATE " & strBD_FatWin & ".temp_fatura_a "
        sql = sql & "   SET temp_fatura_a.fat_pendentes = (SELECT COUNT(*) "
        sql = sql & "                            FROM " & strBD_FatWin & ".nf "
        sql = sql & "                           WHERE nf.zona  = temp_fatura_a.zona "
        sql = sql & "                             AND nf.livro = temp_fatura_a.livro "
        sql = sql & "                             AND nf.conta = temp_fatura_a.conta "
        If gstrEmpresa_Modelo2 = "S" Then
            sql = sql & "                             AND nf.grupo = 'A'"
        Else
            sql = sql & "                             AND MID(nf.ta, 3, 1) = 'A'"
        End If
        sql = sql & "                             AND nf.flgst = ''"
        sql = sql & "                             AND (nf.datapag = '0000-00-00' OR nf.datapag IS NULL)"
        If pCriterio.Trim = "" Then
            If gstrEmpresa_Modelo2 = "S" Then
                sql = sql & "                             AND nf.mesano_ref <> " & ref & ")  "
            Else
                sql = sql & "                             AND nf.mesano <> '" & mesano & "')  "
            End If
        Else
            sql = sql & ")  "
        End If
        sql = sql & "   WHERE temp_fatura_a.nomemaquina = '" & Trim(nomeMaquina) & "';"
        Call Executar(sql, True, True, 0)

        'Usa DELETE em vez de DELETEBD, que apagava os registros da semana inteira
        sql = "DELETE FROM " & strBD_FatWin & ".temp_hist_fatura_a"
        ' The correlated subquery limits the delete to history rows whose numnf appears among this
        ' machine's temp_fatura_a rows. History for other invoices stays in place.
        sql = sql & " WHERE temp_hist_fatura_a.numnf = (SELECT temp_fatura_a.numnf "
        sql = sql & "                                     FROM " & strBD_FatWin & ".temp_fatura_a "
        sql = sql & "                                    WHERE temp_fatura_a.numnf = temp_hist_fatura_a.numnf "
        sql = sql & "                                      AND TRIM(temp_fatura_a.nomemaquina) = """ & Trim(nomeMaquina) & """); "
        Call Executar(sql, True, True, 0)

        'Histórico fatura normal
        sql = ""

        ' Reads back the rows just inserted, so history is rebuilt for each invoice this run put
        ' in the table.
        sql = sql & "SELECT numnf, zona, livro, conta, grupo, codclas "
        sql = sql & "  FROM " & strBD_FatWin & ".temp_fatura_a"

        ' WHERE 1 = 1 keeps the nomemaquina AND below valid when no month filter applies.
        If pCriterio.Trim = "" Then
            sql = sql & " WHERE temp_fatura_a.mesano = '" & mesano & "' "
        Else
            sql = sql & " WHERE 1 = 1 "
        End If
        sql = sql & "   AND TRIM(temp_fatura_a.nomemaquina) = """ & Trim(nomeMaquina) & """ "

        If Consultar(sql, rsImpFat, True, True) Then
            With rsImpFat
                Do While Not .EOF
                    sql = ""

                    ' The stored procedure is called once per invoice, with zona, livro and conta
                    ' trimmed (NULL becomes ''). mesano is passed even when a criterio was used.
                    ' When intIdEmpresa is 204, the machine name is added as an extra argument.
                    sql = sql & "CALL " & strBD_FatWin & ".CriaHistFaturaNF("
                    ' A NULL numnf becomes 0. A numeric text loses leading zeros through CDbl, so
                    ' "000123" becomes 123.
                    sql = sql & CDbl(IIf(IsDBNull(.Fields.Item("numnf").Value), 0, .Fields.Item("numnf").Value)) & ", "
                    sql = sql & "'" & mesano & "', "
                    sql = sql & "'" & Trim(IIf(IsDBNull(.Fields.Item("zona").Value), "", .Fields.Item("zona").Value)) & "', "
                    sql = sql & "'" & Trim(IIf(IsDBNull(.Fields.Item("livro").Value), "", .Fields.Item("livro").Value)) & "', "
                    sql = sql & "'" & Trim(IIf(IsDBNull(.Fields.Item("conta").Value), "", .Fields.Item("conta").Value)) & "', "
                    If intIdEmpresa = 204 Then
                        sql = sql & "'" & refcrc & "', '" & My.Computer.Name & "');"
                    Else
                        sql = sql & "'" & refcrc & "');"
                    End If
                    Call Executar(sql, True, True, 0)
                    .MoveNext()
                Loop

                ' Closing lets rsImpFat be reopened below for the main report.
                .Close()
            End With
        End If

        'Relatório de fatura tipo convencional
        sql = "SELECT * FROM " & strBD_FatWin & ".temp_fatura_a WHERE trim(temp_fatura_a.nomemaquina) = """ & Trim(nomeMaquina) & """"
        ' Reloads every column of this machine's rows, now including fat_pendentes, as the main
        ' report's data.
        If Consultar(sql, rsImpFat, True, True) Then
            If rsImpFat.RecordCount > 0 Then
                'Relatórios após a mudança de layout
                Select Case intIdEmpresa
                    Case 201
                        'NORSAVEL
                        If grupo = "A4" Then
                            strRPT = "\rel\FaturaNORSAVELGrupoAConvencional.rpt"
                        Else
                            strRPT = "\rel\FaturaNORSAVELGrupoAHoro.rpt"
                        End If
                    Case 204
                        'Selritra
                        If grupo = "A4" Then
                            strRPT = "\rel\FaturaSelritraGrupoAConvencionalVelha.rpt"
                        Else
                            strRPT = "\rel\FaturaSelritraGrupoAHoroVelha.rpt"
                        End If
                    Case 302
                        'EVDETRA
                        If grupo = "A4" Then
                            strRPT = "\rel\FaturaSelritraGrupoAConvencionalVelha.rpt"
                        Else
                            strRPT = "\rel\FaturaSelritraGrupoAHoroVelha.rpt"
                        End If
                    Case 311
                        ' CYRETRA
                        If grupo = "A4" Then
                            strRPT = "\rel\FaturaSelritraGrupoAConvencionalVelha.rpt"
                        Else
                            strRPT = "\rel\FaturaSelritraGrupoAHoroVelha.rpt"
                        End If
                End Select

                ' This query has no nomemaquina filter, so the history subreport receives every
                ' row in temp_hist_fatura_a.
                sqlHist = "SELECT * FROM " & strBD_FatWin & ".temp_hist_fatura_a "
                If Consultar(sqlHist, rsImpHist, True, True) Then
                    ' If the history query returns no rows, no report is opened, even when invoice
                    ' rows exist.
                    If rsImpHist.RecordCount > 0 Then
                        'Histórico fatura normal
                        If grupo = "AV" Then
                            sqlItem = "SELECT * FROM " & strBD_FatWin & ".temp_item_fatura "
                            If pCriterio.Trim = "" Then
                                ' numnf is compared without quotes, as a number, after its dots
                                ' are removed. mesano is compared as text.
                                sqlItem = sqlItem & "WHERE numnf = " & numnf.Replace(".", "") & " AND mesano = '" & mesano & "' "
                            Else
                                ' The same criterio used for the invoice SELECT is reused here
                                ' against temp_item_fatura. It must therefore be valid in both
                                ' queries.
                                sqlItem = sqlItem & "WHERE 1 = 1 " & pCriterio
                            End If

                            sqlItem &= "AND (coditem IN ('0302020008', '0302020015', '0301000003', '0302020029', '0302020030', '0302030009', '0302990006', '0301000003', "
                            sqlItem &= "'0302020019', '0302020021', '0302020023', '0302990105', '0302020026', '0302020028','0302020029', '0302020030', '0302020017', "
                            sqlItem &= "'0302020018', '0302020020', '0302020022', '0302020010', '0302120010', '0302020011', '0302120011', '0302020013', '0302020014', '0302070005', '0302030009', "
                            sqlItem &= "'0302990006', '0302990017') "
                            ' The parentheses group the IN list with the prefix LIKEs, so the
                            ' exclusions that follow apply to all of them. For example,
                            ' '9070000002' matches LIKE '9070%' but is removed by the final AND.
                            sqlItem &= "OR coditem LIKE '9030%' OR coditem LIKE '9040%' OR coditem LIKE '9070%' OR coditem LIKE '9080%' OR coditem LIKE '030205%') "
                            sqlItem &= "AND coditem <> '9070000001' AND coditem <> '9070000002' AND coditem <> '9070000003'"
                        Else
                            sqlItem = "SELECT * FROM " & strBD_FatWin & ".temp_item_fatura "
                            If pCriterio.Trim = "" Then
                                sqlItem = sqlItem & "WHERE numnf = " & numnf.Replace(".", "") & " AND mesano = '" & mesano & "' "
                            Else
                                sqlItem = sqlItem & "WHERE 1 = 1 " & pCriterio
                            End If
                            sqlItem &= "AND (coditem IN ('0302020008', '0302020015', '0302020018','0302020012', '0302020031', '0301000003', '0302020029', "
                            sqlItem &= "'0302020030', '0302030009', '0302990006', '0302020019', '0302020021', '0302020023', '0302020017', '0302020026',  "
                            sqlItem &= "'0302020018', '0302020020', '0302020022', '0302020010', '0302120010', '0302020011', '0302120011', '0302020013', '0302020014',  "
                            sqlItem &= "'0302070005', '0302990017') "
                            sqlItem &= "OR coditem LIKE '9030%' OR coditem LIKE '9040%' OR coditem LIKE '9070%' OR coditem LIKE '9080%' OR coditem LIKE '030205%') "
                            sqlItem &= "AND coditem <> '9070000001' AND coditem <> '9070000002' AND coditem <> '9070000003'"
                        End If

                        If Consultar(sqlItem, rsImpItem, True, True) Then
                            If rsImpItem.RecordCount > 0 Then
                                Try
                                    ' strRPT starts with a backslash, so it is appended straight
                                    ' to the application directory.
                                    objRpt.Load(My.Application.Info.DirectoryPath & strRPT)
                                Catch ex As Exception
                                    ' All three recordsets are closed before leaving, because the
                                    ' clean-up at the end of the method is never reached on this
                                    ' path.
                                    MsgBox("Não foi possível localizar o arquivo '" & strRPT & "' !", MsgBoxStyle.Critical)
                                    rsImpItem.Close()
                                    rsImpHist.Close()
                                    rsImpFat.Close()
                                    Exit Sub
                                End Try

                                ' The main report reads rsImpFat. The .rpt file must contain
                                ' subreports named exactly repHistorico and repItem, or the next
                                ' two lines fail.
                                objRpt.SetDataSource(rsImpFat)

                                objRpt.Subreports.Item("repHistorico").SetDataSource(rsImpHist)
                                objRpt.Subreports.Item("repItem").SetDataSource(rsImpItem)

                                frmHist = New frmRelatorio
                                ' The title mask is a string of zeros as long as numnf as passed,
                                ' with its dots counted.
                                frmHist.Text = "Impressão Fatura " & Format(numnf.Replace(".", ""), StrDup(numnf.Length, "0"))
                                frmHist.cryRpt = objRpt
                                ' The form opens non-modally, owned by pFormOrigem. The recordsets
                                ' stay open because they are still bound to the report as its data
                                ' sources.
                                frmHist.Show(pFormOrigem)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' frmHist stays Nothing on every path that did not show the report. In that case any
        ' recordset still open is closed here. When the report is shown, they are left open for
        ' it.
        If frmHist Is Nothing Then
            If rsImpItem.State = ADODB.ObjectStateEnum.adStateOpen Then rsImpItem.Close()
            If rsImpHist.State = ADODB.ObjectStateEnum.adStateOpen Then rsImpHist.Close()
            If rsImpFat.State = ADODB.ObjectStateEnum.adStateOpen Then rsImpFat.Close()
        End If
    End Sub

End Module
