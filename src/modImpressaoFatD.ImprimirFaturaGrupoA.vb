Option Strict Off
Option Explicit On

Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Printing
Imports Modulos

Partial Module modImpressaoFatD

    ''' <summary>
    ''' Builds and shows the printable group A electricity invoice (fatura) for one invoice number
    ''' and reference month, or for every invoice matched by an extra SQL criterion. It first clears
    ''' and refills this workstation's rows in temp_fatura_a with one INSERT … SELECT that joins the
    ''' invoice, consumer unit, consumer and class tables and pulls the meter, tax and indicator
    ''' values out of the invoice's item list. It then counts each account's other unpaid group A
    ''' invoices and rebuilds temp_hist_fatura_a through the CriaHistFaturaNF procedure, one call
    ''' per temp invoice row. Finally it picks a Crystal Reports layout by company id and grupo and
    ''' fills the main report from temp_fatura_a, the "repHistorico" subreport from
    ''' temp_hist_fatura_a and the "repItem" subreport from a filtered temp_item_fatura. It opens
    ''' the report in an frmRelatorio owned by pFormOrigem. Every temp-table step is scoped by
    ''' nomeMaquina, so the order delete, insert, update, history, print must be kept.
    ''' </summary>
    Public Sub ImprimirFaturaGrupoA(ByVal segvia As String, ByVal numnf As String, ByVal mesano As String, ByRef grupo As String, ByVal pFormOrigem As Form, Optional ByVal pCriterio As String = "")

        Dim rptNomeRelatorio As String = ""
        Dim mensagem As String
        Dim tabela As String
        Dim strSql As String
        Dim rs As New ADODB.Recordset
        Dim rsHistorico As New ADODB.Recordset
        Dim strSqlHistorico As String
        Dim rsItem As New ADODB.Recordset
        Dim strSqlItem As String
        ' A single ReportDocument is loaded once and handed to the viewer form, which keeps it as
        ' frme.cryRpt after this method returns.
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim calcula_ressarcimento As String
        Dim mesano_grupo As String

        ' Only the exact value "S" (after Trim) turns on the *_meta indicator columns further
        ' down; any other value writes 0 into them.
        calcula_ressarcimento = Trim(LeConfig("CALCULA_RESSARCIMENTO_DECFEC"))

        'mensagem da 1 via
        mensagem = Trim(LeConfig("FATURA_MENSAGEM"))
        ' A missing setting is treated like an empty one, so the message part of the mensagem
        ' column then holds only the NSU prefix, if any.
        If mensagem = "" Or mensagem = "-1" Then
            mensagem = ""
        End If

        '----seleciona a tabela
        tabela = "nf"
        ' Converts "MMYYYY" to the numeric YYYYMM form that mesano_ref uses, e.g. "032024" gives
        ' Right "2024" & Left "03" = 202403, stored as "202403" in the String variable. It is only
        ' set when mesano is given, and is used only in the Modelo2 filters.
        If mesano <> "" Then mesano_grupo = CLng(Right(mesano, 4) & Left(mesano, 2))

        '---se mes ano <> "" entao verificar se existe item_fatura da fatura e criar e inserir o resumo_consumo
        If mesano <> "" Then VerificaCriaTempItemFatura(numnf.Replace(".", ""), mesano, tabela)

        strSql = ""
        ' Only this workstation's rows are removed, so other machines printing at the same time
        ' keep their own temp_fatura_a rows; the TRIM on both sides tolerates padded names.
        strSql = "DELETE FROM " & classPrincipal.strBD_FatWin & ".temp_fatura_a"
        strSql = strSql & " WHERE TRIM(temp_fatura_a.nomemaquina) = '" & Trim(nomeMaquina) & "' "
        classMySQL.Executar(strSql, True, True, 0)

        ' The INSERT fills columns by position, not by the SELECT aliases, so any column added
        ' here needs a matching expression at the same position in the SELECT list below.
        strSql = ""
        strSql = strSql & "INSERT INTO " & classPrincipal.strBD_FatWin & ".temp_fatura_a("
        strSql = strSql & vbCrLf
        strSql = strSql & " SegVia , nomemaquina , numnf , cfop , zona , livro , conta , rota , agenc , cc , "
        strSql = strSql & vbCrLf
        strSql = strSql & " valortot , valorliq , codclas , desclasse , datavenc , banco_fatur , mesano , anomes_fat, nomecons , refcons , cgc , insc , rg, "
        strSql = strSql & vbCrLf
        strSql = strSql & " end , complement , bairro , cidade , numero, distrito, quadra, lote, cep , uf , "
        strSql = strSql & vbCrLf
        strSql = strSql & " end_entrega , bai_entrega , cid_entrega , cep_entrega , dis_entrega, num_entrega, uf_entrega , "
        strSql = strSql & vbCrLf
        strSql = strSql & " dataapr , dataemissao , dataproxleit , dataleit , dataleitant , "
        strSql = strSql & vbCrLf
        strSql = strSql & " fase , ta , tensao , grupo , const_demanda , const_cons_fp , const_cons_p , const_kvarh_p , const_kvarh_fp , medkw , "
        strSql = strSql & vbCrLf
        strSql = strSql & " medkvark , eletr , demcontrp , demcontrfp , const_kvarh , const_kw , const_kwh , const_demanda_fp , kw_cont , "
        strSql = strSql & vbCrLf
        strSql = strSql & " carga , perda , codhash , leit_kvarh_atual , leit_kvarh_ant , leit_kw_atual , leit_kw_ant , leit_kwh_atual , leit_kwh_ant , fer_p , fer_fp , "
        strSql = strSql & vbCrLf
        strSql = strSql & " consmedidop , consmedidofp , consfaturadop , consfaturadofp  , demmedidap , demmedidafp , demfaturp , demfaturfp , "
        strSql = strSql & vbCrLf
        strSql = strSql & " base_icms , aliq_icms , vlr_icms , aliqpis , basepis , vlrpis , aliqcofins , basecofins , vlrcofins , "
        strSql = strSql & vbCrLf
        strSql = strSql & " dec_meta , dec_rea , fec_meta , fec_rea , dic_meta , dic_rea , fic_meta , fic_rea , dmic , dmicM, refindicador, "
        strSql = strSql & vbCrLf
        strSql = strSql & " kw_med , kwh_med , kwh_fat , kvarh_fpot, kw_fat , kw_ultra , kvarh_med , leit_kwh_p , "
        strSql = strSql & vbCrLf
        strSql = strSql & " leit_kwh_fp , leit_kw_p , leit_kw_fp , leit_kvarh_p , leit_kvarh_fp , leit_kvar_p , leit_kvar_fp , leitant_kwh_p , leitant_kwh_fp , "
        strSql = strSql & vbCrLf
        strSql = strSql & " leitant_kw_p , leitant_kw_fp , leitant_kvarh_p , leitant_kvarh_fp, leitant_kwh_res , leit_kwh_res , consreservado , ultrap , ultrafp , ta_demp , "
        strSql = strSql & vbCrLf
        strSql = strSql & " ta_demfp , ta_ultrap , ta_ultrafp , ta_consp , ta_consfp , ret_pis , ret_cofins , ret_csll , ret_irpjc , ret_irpjd , ret_cslld , ret_cofinsd , ret_pisd , "
        strSql = strSql & vbCrLf
        strSql = strSql & " comp_energia , comp_transmissao , comp_distribuicao , comp_encargos_setoriais , conjunto, mensagem ,   "
        strSql = strSql & " codbarra , dvcodbarra ) "
        strSql = strSql & vbCrLf
        ' The parenthesis opened here is closed by the ");" that is appended when the statement is
        ' executed.
        strSql = strSql & "   (SELECT "
        strSql = strSql & vbCrLf
        ' segvia goes into the SQL without quotes, so it must be numeric text; its value also
        ' picks the text of the mensagem column further down.
        strSql = strSql & " " & segvia & ", '" & Trim(nomeMaquina) & "', "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.numnf , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.cfop , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.zona , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.livro , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.conta , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.rota , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.agenc , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.cc , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.valortot , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.valorliq , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.codclas , "
        strSql = strSql & vbCrLf
        ' IFNULL gives a readable placeholder when the class, consumer or unit row is missing,
        ' which happens because all these tables are joined with LEFT JOIN.
        strSql = strSql & " IFNULL(classe.descricao,'indefinida') , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.datavenc , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.banident , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.mesano , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.anomes_fat , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(consum.nome,'nome não encontrado') , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.nome,'nome não encontrado') , "
        strSql = strSql & vbCrLf
        ' The document number is taken first from the invoice, then from the consumer unit, then
        ' from the consumer's cgc; the first non-null value wins.
        strSql = strSql & " IFNULL(IFNULL(faturas.cpf_cnpj,unida.cpf_cnpj),consum.cgc) , "
        strSql = strSql & vbCrLf
        ' Registration, address and location fields prefer the consumer unit and fall back to the
        ' consumer record.
        strSql = strSql & " IFNULL(unida.insc,consum.insc) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.rg,consum.rg) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.end,consum.end) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.complement,consum.complement) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.bairro,consum.bairro) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.cidade,consum.cidade) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.numero,consum.numero) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.distrito,consum.distrito) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.quadra,consum.quadra) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.lote,consum.lote) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.cep,consum.cep) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.uf,consum.uf) ,  "
        strSql = strSql & vbCrLf
        ' Delivery address fields fall back to the unit's own address field by field, so a partly
        ' filled delivery address mixes both.
        strSql = strSql & " IFNULL(unida.end_entrega,unida.end) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.bai_entrega,unida.bairro) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.cid_entrega,unida.cidade) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.cep_entrega,unida.cep) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.dis_entrega,unida.distrito) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.num_entrega,unida.numero) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(unida.uf_entrega,unida.uf) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.dataapr , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.dataem , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.dataproxleit , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.dataleit , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.dataleitant , "
        strSql = strSql & vbCrLf
        ' Phase, tariff and voltage stored on the invoice override the unit's current values.
        strSql = strSql & " IFNULL(faturas.fase,unida.fase) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(faturas.ta,unida.ta) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " IFNULL(faturas.tensao,unida.tensao) , "
        strSql = strSql & vbCrLf
        ' The grupo column gets the two characters at positions 3–4 of the invoice tariff, e.g. a
        ' ta of "B1A4" gives "A4".
        strSql = strSql & " MID(faturas.ta,3,2) , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.const_demanda , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.const_cons_fp,  "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.const_cons_p , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.const_kvarh_p , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.const_kvarh_fp , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.medkw , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.medkvark , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.eletr , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.dem_contr_ponta , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.dem_contr_fp , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.const_kvarh , "
        strSql = strSql & vbCrLf
        ' By position this feeds const_kw, so const_kw and const_demanda both receive
        ' unida.const_demanda.
        strSql = strSql & " unida.const_demanda , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.const_consumo , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.const_demanda_fp , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.demanda_contr , "
        strSql = strSql & vbCrLf
        strSql = strSql & " unida.carga , "
        strSql = strSql & vbCrLf
        ' By position unida.final is written into the perda column.
        strSql = strSql & " unida.final , "
        strSql = strSql & vbCrLf
        strSql = strSql & " faturas.codhash , "
        strSql = strSql & vbCrLf
        ' novo grupo A
        ' vlr kvarh atual
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040016') leit_kvarh_atual,    " & vbCrLf
        ' vlr kvarh anterior
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040015') leit_kvarh_ant,    " & vbCrLf
        ' vlr kw
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040012') leit_kw_atual,    " & vbCrLf
        ' Each buscavaloritem call is a SQL function of the billing database that takes the
        ' invoice's itensserv list and an item code; the alias after it is only a label, since the
        ' INSERT column list fixes where the value lands.
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040011') leit_kw_ant,    " & vbCrLf
        ' vlr kwh
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040008') leit_kwh_atual,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040007') leit_kwh_ant,    " & vbCrLf
        ' vlr fator de reativo ponta, fora ponta
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010013') fer_p,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010014') fer_fp,   " & vbCrLf
        ' vlr kwh
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010010') consmedidop,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010011') consmedidofp,   " & vbCrLf

        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010009') consfaturadop,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010011') consfaturadofp,   " & vbCrLf

        ' vlr kw
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010019') demmedidap,   " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010023') demmedidafp,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010021') demfaturp,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010025') demfaturfp,   " & vbCrLf
        ' icms
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302030001') base_icms,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302030002') aliq_icms,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302030009') vlr_icms,   " & vbCrLf
        ' pis
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'40pis00001') aliqpis,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302020033') basepis,   " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302020029') vlrpis,   " & vbCrLf
        ' cofins
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'40cof00001') aliqcofins,   " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302020033') basecofins,   " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302020030') vlrcofins,  " & vbCrLf
        ' Demicoes
        If calcula_ressarcimento = "S" Then
            ' When ressarcimento is enabled, each *_meta column is read from its own item code;
            ' otherwise the literal 0 is written, and the matching *_rea column is read either
            ' way.
            strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080101') dec_meta,   " & vbCrLf
        Else
            strSql = strSql & "     0 dec_meta,   " & vbCrLf
        End If
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080001') dec_rea,  " & vbCrLf
        If calcula_ressarcimento = "S" Then
            strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080102') fec_meta,   " & vbCrLf
        Else
            strSql = strSql & "     0 fec_meta,   " & vbCrLf
        End If
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080002') fec_rea,  " & vbCrLf
        If calcula_ressarcimento = "S" Then
            strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080103') dic_meta,   " & vbCrLf
        Else
            strSql = strSql & "     0 dic_meta,   " & vbCrLf
        End If
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080003') dic_rea,  " & vbCrLf
        If calcula_ressarcimento = "S" Then
            strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080104') fic_meta,   " & vbCrLf
        Else
            strSql = strSql & "     0 fic_meta,   " & vbCrLf
        End If

        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080004') fic_rea,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080005') dmic,   " & vbCrLf
        If calcula_ressarcimento = "S" Then
            strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302080105') dmicM,   " & vbCrLf
        Else
            strSql = strSql & "     0 dmicM,   " & vbCrLf
        End If
        ' This column uses buscarefitem rather than buscavaloritem on the indicator item code.
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscarefitem(faturas.itensserv,'0302080099') refindicador, " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010015') kw_med,   " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010008') kwh_med,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010009') kwh_fat,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302030099') kvarh_fpot,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010017') kw_fat,   " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010018') kw_ultra,   " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010012') kvarh_med,   " & vbCrLf
        '' Leituras
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040008') leit_kwh_p,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040010') leit_kwh_fp,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040012') leit_kw_p,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040014') leit_kw_fp ,   " & vbCrLf
        ' When gstrEmpresa_Sigla equals the abbreviation tested here, the kvarh reading columns
        ' are read from the 030201… item codes instead of the 030204… reading codes used for
        ' everyone else.
        If gstrEmpresa_Sigla = "PELTANIX" Then
            strSql = strSql & "   " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010013') leit_kvarh_p,   " & vbCrLf
        Else
            strSql = strSql & "   " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040016') leit_kvarh_p,    " & vbCrLf
        End If
        If gstrEmpresa_Sigla = "PELTANIX" Then
            strSql = strSql & "   " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010014') leit_kvarh_p,   " & vbCrLf
        Else
            strSql = strSql & "   " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040018') leit_kvarh_fp,    " & vbCrLf
        End If
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010027') leit_kvar_p,   " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010028') leit_kvar_fp,   " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040007') leitant_kwh_p,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040009') leitant_kwh_fp,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040011') leitant_kw_p,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040013') leitant_kw_fp,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040015') leitant_kvarh_p,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040017') leitant_kvarh_fp,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040019') leitant_kwh_res,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302040020') leit_kwh_res,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302990044') ConsReservado,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010022') ultrap,    " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'0302010026') ultrafp,    " & vbCrLf
        ' The tariff item code is built as "01" + tariff subgroup + suffix, e.g. subgroup "A4"
        ' gives '01A4012101' for ta_demp.
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), '012101')) ta_demp,  " & vbCrLf
        ' Subgroups other than A4 use suffix '012102'; for A4, LPAD(0, 6, 0) yields '000000',
        ' giving '01A4000000'.
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), IF(MID(faturas.ta, 3, 2) <> 'A4', '012102', LPAD(0, 6, 0)))) ta_demfp,  " & vbCrLf
        ' For A4, LPAD(12102, 6, 0) yields '012102', so the code is '01A4012102'; other subgroups
        ' use '012103'.
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), IF(MID(faturas.ta, 3, 2) <> 'A4', '012103', LPAD(12102, 6, 0)))) ta_ultrap,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), IF(MID(faturas.ta, 3, 2) <> 'A4', '012104', LPAD(0, 6, 0)))) ta_ultrap,  " & vbCrLf
        ' The suffix depends on the month of the previous reading date. Months 5 to 11 use
        ' '011101'. Other months use '011105', or, for A4, LPAD(11101, 6, 0) = '011101'. So A4
        ' gets '011101' in every month.
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), IF(MONTH(faturas.dataleitant) >= 5 AND MONTH(faturas.dataleitant) <= 11, '011101', IF(MID(faturas.ta, 3, 2) <> 'A4', '011105', LPAD(11101, 6, 0))))) ta_consp,  " & vbCrLf
        ' Months 5 to 11 of the previous reading date give suffix '011102'; other months give
        ' LPAD(11106, 6, 0) = '011106', whatever the subgroup.
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,CONCAT('01', MID(faturas.ta, 3, 2), IF(MONTH(faturas.dataleitant) >= 5 AND MONTH(faturas.dataleitant) <= 11, '011102', LPAD(11106, 6, 0)))) ta_consfp,  " & vbCrLf
        ' The retention values come from the 90900000xx item codes and land in the ret_* columns
        ' in the INSERT's positional order.
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000001') ret_pis,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000002') ret_cofins,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000003') ret_pis,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000004') ret_irpjc,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000005') ret_irpjd,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000006') ret_pisd,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000007') ret_cofinsd,  " & vbCrLf
        strSql = strSql & "     " & classPrincipal.strBD_FatWin & ".buscavaloritem(faturas.itensserv,'9090000008') ret_pisd,  " & vbCrLf
        ' The four composition columns are always written as zero by this query.
        strSql = strSql & "     0 comp_energia, " & vbCrLf
        strSql = strSql & "     0 comp_transmissao, " & vbCrLf
        strSql = strSql & "     0 comp_distribuicao, " & vbCrLf
        strSql = strSql & "     0 comp_encargos_setoriais, " & vbCrLf
        ' Correlated subquery: yields NULL when the unit has no circuito or no matching conjunto
        ' row.
        strSql = strSql & " (SELECT conjunto.nome FROM " & classPrincipal.strBD_FatWin & ".conjunto WHERE conjunto.id_conjunto = unida.circuito) as conjunto, " & vbCrLf

        ' The mensagem column is the optional NSU line followed by the text chosen from segvia.
        strSql = strSql & " CONCAT( "

        ' A positive nsu is zero-padded to 10 digits, e.g. nsu 123: '0000000000' + '123', RIGHT 10
        ' = '0000000123', giving "NSU: 0000000123" followed by a line break; a zero or negative
        ' nsu adds nothing.
        strSql = strSql & " IF(`faturas`.`nsu` > 0, CONCAT('NSU: ', RIGHT(CONCAT(LPAD(0, 10, 0), `faturas`.`nsu`),10), '"
        strSql = strSql & vbCrLf & "'),''), "
        ' segvia 1 prints "SEGUNDA VIA", segvia 2 prints "DEMONSTRATIVO DA FATURA", and any other
        ' value prints the configured first-copy message; the text is embedded between single
        ' quotes, so the configured message is inserted as written.
        strSql = strSql & "'" & IIf(segvia = 1, "SEGUNDA VIA", IIf(segvia = 2, "DEMONSTRATIVO DA FATURA", mensagem)) & "'"
        strSql = strSql & ") " & vbCrLf
        strSql = strSql & ", faturas.codbarra, faturas.dvcodbarra " & vbCrLf

        ' tabela is set to "nf" above, so both this SELECT and the history procedure read the nf
        ' table.
        strSql = strSql & "   FROM " & classPrincipal.strBD_FatWin & "." & tabela & " AS `faturas` " & vbCrLf

        ' The group A test sits inside the ON clause, so an invoice that fails it is still
        ' inserted, only with every unida column NULL and the consumer fallbacks taking over.
        If gstrEmpresa_Modelo2 = "S" Then
            strSql = strSql & "   LEFT JOIN " & classPrincipal.strBD_FatWin & ".`uc_faturamento` AS `unida` ON(`unida`.`unid_id` =  `faturas`.`unid_id` AND `faturas`.`grupo` = 'A') " & vbCrLf & vbCrLf
        Else
            strSql = strSql & "   LEFT JOIN " & classPrincipal.strBD_FatWin & ".`uc_faturamento` AS `unida` ON( `unida`.`unid_id` =  `faturas`.`unid_id` AND MID(`faturas`.`ta`,3,1) = 'A') " & vbCrLf & vbCrLf
        End If
        ' Consumer and class are matched by the invoice's cons_id and codclas; a miss leaves NULLs
        ' that the IFNULL defaults above replace.
        strSql = strSql & "   LEFT JOIN " & classPrincipal.strBD_FatWin & ".`consum` ON(`consum`.`consreg` =  `faturas`.`cons_id`) " & vbCrLf & vbCrLf
        strSql = strSql & "   LEFT JOIN " & classPrincipal.strBD_FatWin & ".`classe` ON(`classe`.`codigo` =  `faturas`.`codclas`) " & vbCrLf & vbCrLf

        ' Without a criterion the invoice is found by month and numnf with dots removed, e.g.
        ' "1.234" becomes '1234'. Modelo2 companies match the numeric mesano_ref; the others match
        ' the "MMYYYY" text.
        If pCriterio.Trim() = "" Then
            If gstrEmpresa_Modelo2 = "S" Then
                strSql = strSql & " WHERE faturas.mesano_ref = " & mesano_grupo & " " & vbCrLf
            Else
                strSql = strSql & " WHERE faturas.mesano = '" & mesano & "' " & vbCrLf
            End If
            strSql = strSql & "AND faturas.`numnf` = '" & numnf.Replace(".", "") & "' " & vbCrLf
        Else
            ' pCriterio is appended directly after "WHERE 1 = 1", so it must start with AND (or
            ' OR) and carry its own filters, including the invoice number.
            strSql = strSql & " WHERE 1 = 1 " & pCriterio
        End If
        ' Closes the SELECT subquery opened after the column list and runs the INSERT.
        classMySQL.Executar(strSql & ");", True, True, 0)

        strSql = ""
        ' fat_pendentes counts, for each temp row, the nf invoices of the same zona/livro/conta
        ' that are group A, have an empty flgst and have no payment date, either '0000-00-00' or
        ' NULL.
        strSql = strSql & "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura_a "
        strSql = strSql & "   SET temp_fatura_a.fat_pendentes = (SELECT COUNT(*) "
        strSql = strSql & "                            FROM " & classPrincipal.strBD_FatWin & ".nf "
        strSql = strSql & "                           WHERE nf.zona  = temp_fatura_a.zona "
        strSql = strSql & "                             AND nf.livro = temp_fatura_a.livro "
        strSql = strSql & "                             AND nf.conta = temp_fatura_a.conta "
        If gstrEmpresa_Modelo2 = "S" Then
            strSql = strSql & "                             AND nf.grupo = 'A'"
        Else
            strSql = strSql & "                             AND MID(nf.ta, 3, 1) = 'A'"
        End If
        strSql = strSql & "                             AND nf.flgst = ''"
        strSql = strSql & "                             AND (nf.datapag = '0000-00-00' OR nf.datapag IS NULL)"
        ' With no criterion, the invoice month being printed is left out of the count, so only
        ' other months are counted; with a criterion, every month counts, including the printed
        ' one.
        If pCriterio.Trim() = "" Then
            If gstrEmpresa_Modelo2 = "S" Then
                strSql = strSql & "                             AND nf.mesano_ref <> " & mesano_grupo & ")  "
            Else
                strSql = strSql & "                             AND nf.mesano <> '" & mesano & "')  "
            End If
        Else
            strSql = strSql & ")  "
        End If
        ' Restricts the update to this workstation's rows, as in the earlier delete.
        strSql = strSql & "   WHERE temp_fatura_a.nomemaquina = '" & Trim(nomeMaquina) & "';"
        classMySQL.Executar(strSql, True, True, 0)

        'Historico
        strSql = "DELETE FROM " & classPrincipal.strBD_FatWin & ".temp_hist_fatura_a"
        ' Deletes the history rows of any numnf that is now in this workstation's temp_fatura_a,
        ' so the procedure calls below rebuild them without duplicates; this depends on the INSERT
        ' having run first.
        strSql = strSql & " WHERE temp_hist_fatura_a.numnf = (SELECT temp_fatura_a.numnf "
        strSql = strSql & "                                     FROM " & classPrincipal.strBD_FatWin & ".temp_fatura_a "
        strSql = strSql & "                                    WHERE temp_fatura_a.numnf = temp_hist_fatura_a.numnf "
        strSql = strSql & "                                      AND TRIM(temp_fatura_a.nomemaquina) = """ & Trim(nomeMaquina) & """); "
        classMySQL.Executar(strSql, True, True, 0)

        strSql = ""
        ' Lists the invoices just inserted, which drive one history-building call each.
        strSql = strSql & "SELECT numnf, zona, livro, conta, grupo, codclas "
        strSql = strSql & "  FROM " & classPrincipal.strBD_FatWin & ".temp_fatura_a"

        ' Without a criterion the rows are limited to the requested mesano; with one, all of this
        ' workstation's rows are used.
        If pCriterio.Trim() = "" Then
            strSql = strSql & " WHERE temp_fatura_a.mesano = '" & mesano & "' "
        Else
            strSql = strSql & " WHERE 1 = 1 "
        End If

        strSql = strSql & "   AND TRIM(temp_fatura_a.nomemaquina) = """ & Trim(nomeMaquina) & """ "
        ' Consultar returns False when the query fails, and then no history is built; the later
        ' steps still run.
        If classMySQL.Consultar(strSql, rs, True, True) Then
            With rs
                Do While Not .EOF

                    strSql = ""
                    strSql = strSql & "CALL " & classPrincipal.strBD_FatWin & ".CriaHistFaturaNF("
                    ' A NULL numnf is passed as 0; CDbl then CStr turns the value into a plain
                    ' number with no quotes in the CALL.
                    strSql = strSql & CStr(CDbl(IIf(IsDBNull(.Fields("numnf").Value), 0, .Fields("numnf").Value))) & ", "
                    strSql = strSql & "'" & mesano & "', "
                    strSql = strSql & "'" & Trim(IIf(IsDBNull(.Fields("zona").Value), "", .Fields("zona").Value)) & "', "
                    strSql = strSql & "'" & Trim(IIf(IsDBNull(.Fields("livro").Value), "", .Fields("livro").Value)) & "', "
                    strSql = strSql & "'" & Trim(IIf(IsDBNull(.Fields("conta").Value), "", .Fields("conta").Value)) & "', "
                    ' Company id 204 calls CriaHistFaturaNF with an extra last argument, the
                    ' computer name; all others pass only up to the table name.
                    If classPrincipal.intIdEmpresa = 204 Then
                        strSql = strSql & "'" & tabela & "', '" & My.Computer.Name & "');"
                    Else
                        strSql = strSql & "'" & tabela & "');"
                    End If

                    classMySQL.Executar(strSql, True, True, 0)
                    .MoveNext()
                Loop
                .Close()
            End With
        End If

        ' Reloads this workstation's temp_fatura_a rows, now with fat_pendentes filled in, as the
        ' main report's data source.
        strSql = "SELECT * FROM " & classPrincipal.strBD_FatWin & ".temp_fatura_a WHERE trim(temp_fatura_a.nomemaquina) = """ & Trim(nomeMaquina) & """"

        If classMySQL.Consultar(strSql, rs, True, True) Then
            With rs
                If .RecordCount > 0 Then

                    ' The layout depends on company id and grupo: "A4" selects the conventional
                    ' layout, any other grupo the other one. For an id not listed here
                    ' rptNomeRelatorio stays empty, so the Load below receives only the
                    ' application directory path.
                    Select Case classPrincipal.intIdEmpresa
                        Case 201
                            If grupo = "A4" Then
                                rptNomeRelatorio = "\rel\FaturaNORSAVELGrupoAConvencional.rpt"
                            Else
                                rptNomeRelatorio = "\rel\FaturaNORSAVELGrupoAHoro.rpt"
                            End If
                        Case 204
                            If grupo = "A4" Then
                                rptNomeRelatorio = "\rel\FaturaSelritraGrupoAConvencionalVelha.rpt"
                            Else
                                rptNomeRelatorio = "\rel\FaturaSelritraGrupoAHoroVelha.rpt"
                            End If
                        Case 302
                            If grupo = "A4" Then
                                rptNomeRelatorio = "\rel\FaturaSelritraGrupoAConvencionalVelha.rpt"
                            Else
                                rptNomeRelatorio = "\rel\FaturaSelritraGrupoAHoroVelha.rpt"
                            End If
                        Case 311
                            If grupo = "A4" Then
                                rptNomeRelatorio = "\rel\FaturaSelritraGrupoAConvencionalVelha.rpt"
                            Else
                                rptNomeRelatorio = "\rel\FaturaSelritraGrupoAHoroVelha.rpt"
                            End If
                    End Select

                    'rsHistorico
                    strSqlHistorico = "SELECT * FROM " & classPrincipal.strBD_FatWin & ".temp_hist_fatura_a "
                    ' The whole history table is read without a filter, so the subreport receives
                    ' every row currently in temp_hist_fatura_a.
                    If classMySQL.Consultar(strSqlHistorico, rsHistorico, True, True) Then
                        With rsHistorico
                            If .RecordCount > 0 Then
                                ' grupo "AV" selects its own list of item codes to show on the
                                ' invoice; every other grupo uses the second list.
                                If grupo = "AV" Then
                                    strSqlItem = "SELECT * FROM " & classPrincipal.strBD_FatWin & ".temp_item_fatura "
                                    If pCriterio.Trim() = "" Then
                                        ' The items are matched by the same numnf with dots
                                        ' removed and the same mesano used for the main insert, or
                                        ' by the caller's criterion when one is given.
                                        strSqlItem = strSqlItem & "WHERE numnf = " & numnf.Replace(".", "") & " AND mesano = '" & mesano & "' "
                                    Else
                                        strSqlItem = strSqlItem & "WHERE 1 = 1 " & pCriterio
                                    End If
                                    ' Items shown are the listed codes plus any code under the
                                    ' 9030, 9040, 9070, 9080 and 030205 prefixes; the parentheses
                                    ' keep this OR group inside the AND filters.
                                    strSqlItem = strSqlItem & "AND (coditem IN ('0302020008', '0302020015', '0301000003', '0302020029', '0302020030', '0302030009', '0302990006', '0301000003', "
                                    strSqlItem = strSqlItem & "'0302020019', '0302020021', '0302020023', '0302990105', '0302020026', '0302020028','0302020029', '0302020030', '0302020017', "
                                    strSqlItem = strSqlItem & "'0302020018', '0302020020', '0302020022', '0302020010', '0302120010', '0302020011', '0302120011', '0302020013', '0302020014', '0302070005', '0302030009', "
                                    strSqlItem = strSqlItem & "'0302990006', '0302990017') "
                                    strSqlItem = strSqlItem & "OR coditem LIKE '9030%' OR coditem LIKE '9040%' OR coditem LIKE '9070%' OR coditem LIKE '9080%' OR coditem LIKE '030205%') "
                                    ' These three codes fall under the 9070% prefix admitted above
                                    ' and are removed again here.
                                    strSqlItem = strSqlItem & "AND coditem <> '9070000001' AND coditem <> '9070000002' AND coditem <> '9070000003'"
                                Else
                                    strSqlItem = "SELECT * FROM " & classPrincipal.strBD_FatWin & ".temp_item_fatura "
                                    If pCriterio.Trim() = "" Then
                                        strSqlItem = strSqlItem & "WHERE numnf = " & numnf.Replace(".", "") & " AND mesano = '" & mesano & "' "
                                    Else
                                        strSqlItem = strSqlItem & "WHERE 1 = 1 " & pCriterio
                                    End If
                                    strSqlItem = strSqlItem & "AND (coditem IN ('0302020008', '0302020015', '0302020018','0302020012', '0302020031', '0301000003', '0302020029', "
                                    strSqlItem = strSqlItem & "'0302020030', '0302030009', '0302990006', '0302020019', '0302020021', '0302020023', '0302020017', '0302020026',  "
                                    strSqlItem = strSqlItem & "'0302020018', '0302020020', '0302020022', '0302020010', '0302120010', '0302020011', '0302120011', '0302020013', '0302020014',  "
                                    strSqlItem = strSqlItem & "'0302070005', '0302990017') "
                                    strSqlItem = strSqlItem & "OR coditem LIKE '9030%' OR coditem LIKE '9040%' OR coditem LIKE '9070%' OR coditem LIKE '9080%' OR coditem LIKE '030205%') "
                                    strSqlItem = strSqlItem & "AND coditem <> '9070000001' AND coditem <> '9070000002' AND coditem <> '9070000003'"
                                End If

                                ' The report opens only when main, history and item data all
                                ' exist. On every other path the method ends without a message,
                                ' closing the recordsets on the two empty branches handled here.
                                If classMySQL.Consultar(strSqlItem, rsItem, True, True) Then
                                    With rsItem
                                        If .RecordCount > 0 Then
                                            Try
                                                ' The .rpt path is appended to the executable's
                                                ' folder, so rptNomeRelatorio keeps its leading
                                                ' backslash; if loading fails, the three recordsets
                                                ' are closed and the method exits after the message.
                                                rpt.Load(My.Application.Info.DirectoryPath & rptNomeRelatorio)
                                            Catch ex As Exception
                                                MsgBox("Não foi possível localizar o arquivo '" & rptNomeRelatorio & "' !", MsgBoxStyle.Critical)
                                                .Close()
                                                rsHistorico.Close()
                                                rs.Close()
                                                Exit Sub
                                            End Try
                                            'subreport
                                            rpt.SetDataSource(rs)
                                            ' The subreport names "repHistorico" and "repItem"
                                            ' must match the names defined inside the .rpt files,
                                            ' or Item lookup fails.
                                            rpt.Subreports.Item("repHistorico").SetDataSource(rsHistorico)
                                            rpt.Subreports.Item("repItem").SetDataSource(rsItem)

                                            ' On this path the recordsets are left open, since the
                                            ' report keeps them as its data sources while the form
                                            ' shows it.
                                            Dim frme As New Apoio.UI.frmRelatorio

                                            ' The title formats the dot-free numnf with a pattern
                                            ' of zeros as long as the original numnf, dots
                                            ' included.
                                            frme.Text = "Impressão Fatura " & Format(numnf.Replace(".", ""), StrDup(numnf.Length, "0"))
                                            frme.cryRpt = rpt
                                            frme.Show(pFormOrigem)

                                        Else
                                            ' No items were found, so nothing is shown and the
                                            ' three recordsets are closed.
                                            .Close()
                                            rsHistorico.Close()
                                            rs.Close()
                                        End If
                                    End With
                                End If
                            Else
                                ' No history rows were found, so nothing is shown; only the
                                ' history and main recordsets are open at this point and both are
                                ' closed here.
                                .Close()
                                rs.Close()
                            End If
                        End With
                    End If

                End If
            End With
        End If

    End Sub

End Module
