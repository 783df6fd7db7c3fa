Imports System.Data.SqlClient
Imports Apoio.UI
Imports Cep_Selteza
Imports GemBox.Spreadsheet
Imports Medicao.UI
Imports Relatorio.UI
Imports Modulos

Partial Public Class frmConveniosTaxasDiversos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles backslashes and single quotes so that either character is taken literally inside the
    ''' single-quoted MySQL string the value is placed in.
    ''' </summary>
    Private Function EscaparSql(pValor As String) As String
        Return Replace(Replace(pValor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Copies the chosen agreement row and the form's customer fields into a one-row temporary
    ''' table, then shows it as a debit authorization or cancellation request.
    ''' </summary>
    Private Sub ImprimirAutorizacaoDebito(pListView As System.Windows.Forms.ListView, pSelectedIndex As Integer)
        ' objRPT is handed to the report window and is not disposed here; rst is closed on both
        ' paths that follow a successful Consultar.
        Dim objRPT As New CrystalDecisions.CrystalReports.Engine.ReportDocument,
            Sql As String = "",
            rst As New ADODB.Recordset,
            consulta As String = "",
            sNumeroMedidor As String = "",
            sCodigoDescricao As String = "",
            dMedicao As Double = 0

        ' Both dates are read from the list's dd/MM/yyyy text and written back below in the
        ' yyyy-MM-dd form that MySQL reads for DATE columns.
        Dim dtInicio, dtFim As Date

        Dim sReferencia As String

        ' The table is created with IF NOT EXISTS, so without this drop a row from an earlier
        ' print on the same connection would stay and print too.
        classMySQL.Executar("DROP TEMPORARY TABLE IF EXISTS `temp_convenios` ", True, True, 0)

        ' MySQL temporary tables belong to the session, so the drop, the create, the insert and
        ' the select must all reach the same session for the select to see the row.
        consulta = "CREATE TEMPORARY TABLE IF NOT EXISTS `temp_convenios` ( "
        consulta += "`zlc` varchar(255) NULL DEFAULT NULL, "
        consulta += "`nome` varchar(255) NULL DEFAULT NULL, "
        consulta += "`endereco` varchar(255) NULL DEFAULT NULL, "
        consulta += "`numero` varchar(30) NULL DEFAULT NULL, "
        consulta += "`bairro` varchar(255) NULL DEFAULT NULL, "
        consulta += "`complemento` varchar(255) NULL DEFAULT NULL, "
        consulta += "`cidade` varchar(255) NULL DEFAULT NULL, "
        consulta += "`uf` varchar(10) NULL DEFAULT NULL, "
        consulta += "`cep` varchar(255) NULL DEFAULT NULL, "
        consulta += "`cpf_cnpj` varchar(255) NULL DEFAULT NULL, "
        consulta += "`rg` varchar(255) NULL DEFAULT NULL, "
        consulta += "`valor` double NULL DEFAULT NULL, "
        consulta += "`dt_inicio` DATE NULL DEFAULT NULL, "
        consulta += "`dt_fim` DATE NULL DEFAULT NULL, "
        consulta += "`referencia` varchar(255) NULL DEFAULT NULL, "
        consulta += "`situacao` varchar(255) NULL DEFAULT NULL, "
        consulta += "`codigo` varchar(255) NULL DEFAULT NULL, "
        consulta += "`descricao` varchar(255) NULL DEFAULT NULL); "
        classMySQL.Executar(consulta, True, True, 0)

        ' As CarregarLista fills the list, column 1 holds id_codigo and column 2 holds the
        ' description with any status marker.
        sCodigoDescricao = pListView.Items(pSelectedIndex).SubItems(1).Text
        ' Removes the "(Cancelado)" and "(Removido)" markers from the list text. The match is
        ' case-sensitive.
        sNumeroMedidor = Replace(Replace(pListView.Items(pSelectedIndex).SubItems(2).Text, "(Cancelado)", "", 1, -1, CompareMethod.Binary), "(Removido)", "", 1, -1, CompareMethod.Binary).Trim
        ' CDbl and CDate use the current culture and throw if the cell text does not parse.
        dMedicao = CDbl(pListView.Items(pSelectedIndex).SubItems(3).Text)
        dtInicio = CDate(pListView.Items(pSelectedIndex).SubItems(4).Text)
        dtFim = CDate(pListView.Items(pSelectedIndex).SubItems(5).Text)
        sReferencia = CStr(pListView.Items(pSelectedIndex).SubItems(6).Text)

        ' Every column except valor and the two dates is text, yet every value below is quoted,
        ' and MySQL converts the quoted number and dates.
        consulta = "INSERT INTO temp_convenios SET "
        consulta += "zlc         = '" & EscaparSql(Me.txtZlc.Text) & "', "
        consulta += "nome        = '" & EscaparSql(Me.txtNomeRazaoSocial.Text) & "', "
        consulta += "endereco    = '" & EscaparSql(Me.txtEndereco.Text) & "', "
        consulta += "numero      = '" & EscaparSql(Me.txtNumero.Text) & "', "
        consulta += "bairro      = '" & EscaparSql(Me.txtBairro.Text) & "', "
        consulta += "complemento = '" & EscaparSql(Me.txtComplemento.Text) & "', "
        consulta += "cidade      = '" & EscaparSql(Me.txtMunicipio.Text) & "', "
        consulta += "uf          = '" & EscaparSql(Me.txtUf.Text) & "', "
        consulta += "cep         = '" & EscaparSql(Me.txtCep.Text) & "', "
        consulta += "cpf_cnpj    = '" & EscaparSql(Me.txtCpfCnpj.Text) & "',"
        consulta += "rg          = '" & EscaparSql(Me.txtRg.Text) & "', "
        ' CStr follows the current culture. A decimal comma is changed to a dot for MySQL, so
        ' 1234,5 becomes 1234.5.
        consulta += "valor       = '" & Replace(CStr(dMedicao), ",", ".") & "', "
        consulta += "dt_inicio   = '" & Format(dtInicio, "yyyy-MM-dd") & "', "
        consulta += "dt_fim      = '" & Format(dtFim, "yyyy-MM-dd") & "', "
        consulta += "referencia  = '" & EscaparSql(sReferencia) & "', "
        ' An OrangeRed row means a removed agreement. The same colour test picks the report header
        ' and locks the menu when the row is selected, so all three must change together.
        If pListView.Items(pSelectedIndex).BackColor = Color.OrangeRed Then
            consulta += "situacao    = 'Removido', "
        Else
            consulta += "situacao    = 'Novo', "
        End If
        ' codigo receives the code column, and descricao receives the description without its
        ' marker.
        consulta += "codigo      = '" & EscaparSql(sCodigoDescricao) & "', "
        consulta += "descricao   = '" & EscaparSql(sNumeroMedidor) & "' "
        ' Only one row is written, because the table was dropped and rebuilt at the start of the
        ' method.
        classMySQL.Executar(consulta, True, True, 0)

        consulta = "SELECT * "
        consulta += "FROM `temp_convenios` "

        ' If Consultar returns False, the method ends without showing anything.
        If classMySQL.Consultar(consulta, rst, True, True) Then
            ' If the select returns no rows, nothing is shown.
            If rst.RecordCount > 0 Then

                Try
                    ' The path is relative to the program's folder, so the rel folder must sit
                    ' beside the executable.
                    objRPT.Load(My.Application.Info.DirectoryPath & "\rel\AutorizacaoDebito.rpt")
                Catch exp As Exception
                    MsgBox("Não foi possível localizar o arquivo `\rel\AutorizacaoDebito.rpt`!", MsgBoxStyle.Critical)
                    rst.Close()
                    Return
                End Try

                ' The single temp_convenios row is the report's main data; the header subreport
                ' gets its own source below.
                objRPT.SetDataSource(rst)

                If pListView.Items(pSelectedIndex).BackColor = Color.OrangeRed Then
                    ' The name must match the subreport embedded in AutorizacaoDebito.rpt.
                    objRPT.Subreports.Item("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("PEDIDO DE CANCELAMENTO DE DÉBITO", "", ""))
                Else
                    objRPT.Subreports.Item("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("PEDIDO DE AUTORIZAÇÃO DE DÉBITO", "", ""))
                End If

                ' pNomeEmpresa must exist as a parameter in the .rpt file, or setting it fails.
                objRPT.SetParameterValue("pNomeEmpresa", modPrincipal.BuscarDadosEmpresa("razao_social"))

                ' Show(Me) makes this form the owner and does not wait, so the window keeps the
                ' report after this method returns.
                With New Apoio.UI.frmRelatorio
                    .Text = "PEDIDO DE AUTORIZAÇÃO"
                    .cryRpt = objRPT
                    .Show(Me)
                End With

            End If

            rst.Close()
        End If
    End Sub

    Private Sub btImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btImprimir.Click

        ' Only the agreements tab prints; on any other tab the button does nothing.
        If tabPrincipal.SelectedTab.Name = "tabConvenios" Then

            ' Only the first selected row is printed.
            If lvConvenios.SelectedItems.Count > 0 Then
                ' Index is the row's position in the whole list, which is what
                ' ImprimirAutorizacaoDebito uses to index Items.
                ImprimirAutorizacaoDebito(lvConvenios, lvConvenios.SelectedItems(0).Index)
            End If

        End If


    End Sub

    ''' <summary>
    ''' This also runs on Click, so clicking the row that is already selected refills the fields.
    ''' </summary>
    Private Sub lvConvenios_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lvConvenios.SelectedIndexChanged, lvConvenios.Click

        ' The default start date follows the database clock, not the workstation clock.
        Dim dataHoraAtual As Date = classPrincipal.GetDataHoraMySQL()

        ' Fields are filled only when exactly one row is selected. With none selected, they are
        ' reset to defaults for a new entry.
        If lvConvenios.SelectedItems.Count = 1 Then

            Me.txtCodigoConvenio.Text = Me.lvConvenios.SelectedItems(0).SubItems(0).Text
            ' The trailing " - " keeps code 1 from matching an entry such as "12 - ...".
            ' FindString returns -1 when nothing matches, which clears the combo.
            Me.cmbConvenios.SelectedIndex = Me.cmbConvenios.FindString(Me.lvConvenios.SelectedItems(0).SubItems(1).Text & " - ")
            ' The value keeps the list's two-decimal text, which btSalvar_Click parses back with
            ' CDbl.
            Me.txtValorConvenio.Text = Me.lvConvenios.SelectedItems(0).SubItems(3).Text
            ' Convert.ToDateTime reads the dd/MM/yyyy text from CarregarLista using the current
            ' culture.
            Me.dtpInicioConvenio.Value = Convert.ToDateTime(Me.lvConvenios.SelectedItems(0).SubItems(4).Text)
            Me.dtpTerminoConvenio.Value = Convert.ToDateTime(Me.lvConvenios.SelectedItems(0).SubItems(5).Text)
            Me.txtReferenciaConvenio.Text = Me.lvConvenios.SelectedItems(0).SubItems(6).Text

            ' Removed agreements cannot be edited from the toolbar.
            If lvConvenios.SelectedItems(0).BackColor = Color.OrangeRed Then
                Me.menuConvenios.Enabled = False
            Else
                ' Any other row, including a cancelled one, enables the menu again.
                Me.menuConvenios.Enabled = True
            End If

        Else

            Me.txtCodigoConvenio.Clear()
            Me.cmbConvenios.SelectedIndex = -1
            ' This comma form matches the reset in LimparLancamento.
            Me.txtValorConvenio.Text = "0,00"
            ' Starts on the first day of the server's current month. A server date of the 17th of
            ' March gives the 1st of March.
            Me.dtpInicioConvenio.Value = DateSerial(dataHoraAtual.Year, dataHoraAtual.Month, 1)
            ' This open-ended term is the same one LimparLancamento sets, so the two must change
            ' together.
            Me.dtpTerminoConvenio.Value = DateSerial(2050, 12, 31)
            Me.txtReferenciaConvenio.Clear()
            Me.menuConvenios.Enabled = True

        End If
    End Sub

#Region "Abertura e unidade consumidora"
    ''' <summary>
    ''' Aberta pelo atendimento (30.12.02) com o protocolo, a classificação comercial e a unidade
    ''' consumidora escolhida; os lançamentos gravados ficam nesse protocolo.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pCodigoClassificacaoComercial As String, ByVal pIdUnidadeConsumidora As String)
        InitializeComponent()
        ' protocolo and codigoClassificacaoComercial are written into each new entry by the insert
        ' in btSalvar_Click.
        protocolo = pProtocolo
        codigoClassificacaoComercial = pCodigoClassificacaoComercial
        idUnidadeConsumidora = pIdUnidadeConsumidora
        ' Any value but "S" turns off the copies to the billing database in btSalvar_Click and
        ' btExcluir_Click; "N" is passed as the default.
        integracao_fatwin = classPrincipal.GetConfig("bd.utilizar.fatwin", "N").ToString
        ' The combos are filled before CarregarUnidade loads the lists, so later FindString
        ' lookups on a picked row already find their codes.
        CarregarCodigos(cmbConvenios, PREFIXO_CONVENIO)
        CarregarCodigos(cmbTaxas, PREFIXO_TAXA)
        CarregarCodigos(cmbDiversos, PREFIXO_DIVERSO)
        CarregarCodigos(cmbDevolucoes, PREFIXO_DEVOLUCAO)
        txtIdUc.Text = pIdUnidadeConsumidora
        ' With no id, the lists are never loaded and stay empty until a unit is chosen.
        If pIdUnidadeConsumidora <> "" Then CarregarUnidade(pIdUnidadeConsumidora)
    End Sub

    ''' <summary>
    ''' Cada aba lista os códigos do faturamento (codigos.num) que começam pelo seu prefixo: 9030
    ''' convênios, 9040 taxas, 9050 diversos e 9060 devoluções.
    ''' </summary>
    Private Const PREFIXO_CONVENIO As String = "9030"
    Private Const PREFIXO_TAXA As String = "9040"
    Private Const PREFIXO_DIVERSO As String = "9050"
    Private Const PREFIXO_DEVOLUCAO As String = "9060"

    Private Sub CarregarCodigos(ByVal pCombo As ComboBox, ByVal pPrefixo As String)
        pCombo.Items.Clear()
        ' Each item is "num - descri" in num order; CodigoEscolhido, the description slice in
        ' btSalvar_Click and every FindString lookup depend on that separator.
        Dim rstCodigos As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `num`, `descri` FROM `" & classPrincipal.strBD_FatWin & "`.`codigos` WHERE LEFT(`num`, 4) = ? ORDER BY `num`", pPrefixo)
        Do While Not rstCodigos.EOF
            pCombo.Items.Add(rstCodigos.Fields("num").Value.ToString & " - " & rstCodigos.Fields("descri").Value.ToString)
            rstCodigos.MoveNext()
        Loop
    End Sub

    ''' <summary>Preenche os dados da unidade e as listas; sem a unidade, avisa e limpa o formulário.</summary>
    Public Sub CarregarUnidade(ByVal pIdUc As Object)
        ' Val reads only the leading digits and turns other text into 0, so "12a" looks up id 12.
        Dim rstUc As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `uc` WHERE `id` = ?", Val(pIdUc))
        If rstUc.EOF Then
            MsgBox("Unidade consumidora não encontrada!", MsgBoxStyle.Exclamation)
            ' PerformClick runs btLimparFormUC_Click, which also empties all four lists.
            btLimparFormUC.PerformClick()
            Exit Sub
        End If
        txtIdUc.Text = rstUc.Fields("id").Value.ToString
        txtNomeRazaoSocial.Text = ValidarCampo(rstUc.Fields("nome").Value)
        txtCpfCnpj.Text = ValidarCampo(rstUc.Fields("cpf_cnpj").Value)
        txtRg.Text = ValidarCampo(rstUc.Fields("rg").Value)
        txtEndereco.Text = ValidarCampo(rstUc.Fields("endereco").Value)
        txtNumero.Text = ValidarCampo(rstUc.Fields("numero").Value)
        txtComplemento.Text = ValidarCampo(rstUc.Fields("complemento").Value)
        txtBairro.Text = ValidarCampo(rstUc.Fields("bairro").Value)
        txtMunicipio.Text = ValidarCampo(rstUc.Fields("cidade").Value)
        txtUf.Text = ValidarCampo(rstUc.Fields("uf").Value)
        txtCep.Text = ValidarCampo(rstUc.Fields("cep").Value)
        txtSituacao.Text = ValidarCampo(rstUc.Fields("situacao").Value)
        txtTipoFase.Text = ValidarCampo(rstUc.Fields("tipo_fase").Value)
        txtFaseLigacao.Text = ValidarCampo(rstUc.Fields("fase_ligacao").Value)
        ' A missing consumer becomes "0", which the insert in btSalvar_Click passes through Val.
        txtIdConsumidor.Text = ValidarCampo(rstUc.Fields("id_consumidor").Value, "0")
        txtZlc.Text = ValidarCampo(rstUc.Fields("zlc").Value)
        ' "0" means the unit has no billing link; btSalvar_Click and btExcluir_Click send this
        ' value as unid_id.
        txtUnidIdFatwin.Text = ValidarCampo(rstUc.Fields("unid_id_fatwin").Value, "0")
        ' Only a grupo of exactly "A" checks group A; any other value, including an empty one,
        ' checks group B.
        rbGrupoA.Checked = (ValidarCampo(rstUc.Fields("grupo").Value) = "A")
        rbGrupoB.Checked = Not rbGrupoA.Checked
        ' This field must be set before AtualizarListas runs, because CarregarLista filters by it.
        idUnidadeConsumidora = txtIdUc.Text
        AtualizarListas()
    End Sub

    ''' <summary>
    ''' Its name is passed as a string in btPesquisarUC_Click, so a rename must change both places.
    ''' </summary>
    Public Sub RetornoPesquisaUC(ByVal pIdUc As Object)
        CarregarUnidade(pIdUc)
    End Sub

    Private Sub btPesquisarUC_Click(sender As Object, e As EventArgs) Handles btPesquisarUC.Click
        MelreLia.modPesquisa.PesquisarUC(Me, "RetornoPesquisaUC")
    End Sub

    Private Sub btLimparFormUC_Click(sender As Object, e As EventArgs) Handles btLimparFormUC.Click
        classPrincipal.LimparForm(gbUnidadeConsumidora)
        ' These fields feed the print table and the billing inserts, so leaving them filled would
        ' carry the previous unit's data into the next save.
        For Each txtOculto As TextBox In {txtIdConsumidor, txtFaseLigacao, txtZlc, txtUnidIdFatwin}
            txtOculto.Clear()
        Next
        ' An empty id makes every list load empty with zero totals, and btSalvar_Click refuses to
        ' save.
        idUnidadeConsumidora = ""
        AtualizarListas()
    End Sub

    Private Sub txtIdUc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdUc.KeyDown
        ' Enter on a blank box is ignored; any other text goes to CarregarUnidade, which warns
        ' when the id is not found.
        If e.KeyCode = Keys.Enter AndAlso txtIdUc.Text.Trim <> "" Then CarregarUnidade(txtIdUc.Text)
    End Sub

    Private Sub txtIdUc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdUc.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, sender)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
#End Region

#Region "Lançamentos"
    ''' <summary>Os controles de uma aba: lista, código escolhido, valor, datas, referência e total.</summary>
    Private Structure Aba
        ''' <summary>
        ''' Matched against LEFT(num, 4) in CarregarCodigos and against LEFT(id_codigo, 4) in
        ''' CarregarLista.
        ''' </summary>
        Dim Prefixo As String
        Dim Lista As ListView
        Dim Codigos As ComboBox
        Dim Valor As TextBox
        Dim Inicio As DateTimePicker
        Dim Termino As DateTimePicker
        Dim Referencia As TextBox
        Dim Total As TextBox
        ''' <summary>
        ''' The tab's buttons, which AbaDe searches to map an event sender back to its tab.
        ''' </summary>
        Dim Controles As Object()
    End Structure

    ''' <summary>As quatro abas, na ordem de tabPrincipal.</summary>
    Private Function Abas() As Aba()
        ' The order must match the tab pages, because tabPrincipal_SelectedIndexChanged indexes
        ' this array with SelectedIndex. Each call builds a new array, but its members refer to
        ' the same controls.
        Return {New Aba With {.Prefixo = PREFIXO_CONVENIO, .Lista = lvConvenios, .Codigos = cmbConvenios, .Valor = txtValorConvenio, .Inicio = dtpInicioConvenio, .Termino = dtpTerminoConvenio, .Referencia = txtReferenciaConvenio, .Total = txtValorTotalConvenios, .Controles = {btNovoConvenio, btSalvarConvenio, btExcluirConvenio, btRefreshConvenios}},
                New Aba With {.Prefixo = PREFIXO_TAXA, .Lista = lvTaxas, .Codigos = cmbTaxas, .Valor = txtValorTaxa, .Inicio = dtpInicioTaxa, .Termino = dtpTerminoTaxa, .Referencia = txtReferenciaTaxa, .Total = txtValorTotalTaxas, .Controles = {btNovaTaxa, btSalvarTaxa, btExcluirTaxa, btRefreshTaxas}},
                New Aba With {.Prefixo = PREFIXO_DIVERSO, .Lista = lvDiversos, .Codigos = cmbDiversos, .Valor = txtValorDiverso, .Inicio = dtpInicioDiverso, .Termino = dtpTerminoDiverso, .Referencia = txtReferenciaDiverso, .Total = txtValorTotalDiverso, .Controles = {btNovoDiverso, btSalvarDiverso, btExcluirDiverso, btRefreshDiversos}},
                New Aba With {.Prefixo = PREFIXO_DEVOLUCAO, .Lista = lvDevolucoes, .Codigos = cmbDevolucoes, .Valor = txtValorDevolucao, .Inicio = dtpInicioDevolucao, .Termino = dtpTerminoDevolucao, .Referencia = txtReferenciaDevolucao, .Total = txtValorTotalDevolucoes, .Controles = {btNovaDevolucao, btSalvarDevolucao, btExcluirDevolucao, btRefreshDevolucoes}}}
    End Function

    ''' <summary>A aba do controle (botão, lista, combo ou valor) que disparou o evento.</summary>
    Private Function AbaDe(ByVal pControle As Object) As Aba
        ' The date pickers, the reference box and the total box are not searched, so a handler
        ' wired to one of them would make First throw InvalidOperationException.
        Return Abas().First(Function(oAba) oAba.Lista Is pControle OrElse oAba.Codigos Is pControle OrElse oAba.Valor Is pControle OrElse Array.IndexOf(oAba.Controles, pControle) >= 0)
    End Function

    Private Sub AtualizarListas()
        ' Runs one query per tab, and each reload also resets that tab's entry fields.
        For Each oAba As Aba In Abas()
            CarregarLista(oAba)
        Next
    End Sub

    ''' <summary>
    ''' Lista os lançamentos da unidade com o prefixo da aba; os removidos e cancelados vêm
    ''' marcados na descrição, e os removidos em vermelho, fora do total.
    ''' </summary>
    Private Sub CarregarLista(ByVal pAba As Aba)
        Dim dblTotal As Double = 0
        pAba.Lista.Items.Clear()
        If idUnidadeConsumidora <> "" Then
            Dim rstLancamentos As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `id`, `id_codigo`, `descricao`, `valor`, `data_inicio`, `data_termino`, `referencia`, `situacao` FROM `convenios_taxas_diversos` WHERE `id_uc` = ? AND LEFT(`id_codigo`, 4) = ? ORDER BY `id`", Val(idUnidadeConsumidora), pAba.Prefixo)
            Do While Not rstLancamentos.EOF
                Dim strSituacao As String = ValidarCampo(rstLancamentos.Fields("situacao").Value)
                Dim oItem As ListViewItem = pAba.Lista.Items.Add(rstLancamentos.Fields("id").Value.ToString)
                oItem.SubItems.Add(rstLancamentos.Fields("id_codigo").Value.ToString)
                ' The " (Removido)" and " (Cancelado)" suffixes are what ImprimirAutorizacaoDebito
                ' strips before printing; any other status, such as Novo, adds nothing.
                oItem.SubItems.Add(rstLancamentos.Fields("descricao").Value.ToString & If(strSituacao = "Removido" Or strSituacao = "Cancelado", " (" & strSituacao & ")", ""))
                ' The value is shown with two decimals in the current culture; the print routine
                ' and the row-selection handlers read this text back.
                oItem.SubItems.Add(FormatNumber(rstLancamentos.Fields("valor").Value, 2))
                oItem.SubItems.Add(Format(rstLancamentos.Fields("data_inicio").Value, "dd/MM/yyyy"))
                oItem.SubItems.Add(Format(rstLancamentos.Fields("data_termino").Value, "dd/MM/yyyy"))
                oItem.SubItems.Add(ValidarCampo(rstLancamentos.Fields("referencia").Value))
                ' The print header and the menu lock test only this colour to tell that an entry
                ' is removed.
                If strSituacao = "Removido" Then
                    oItem.BackColor = Color.OrangeRed
                Else
                    ' Removed entries stay out of the total and cancelled ones count: entries of
                    ' 10,00 Novo, 5,00 Removido and 3,00 Cancelado give a total of 13,00.
                    dblTotal += CDbl(rstLancamentos.Fields("valor").Value)
                End If
                rstLancamentos.MoveNext()
            Loop
        End If
        pAba.Total.Text = FormatNumber(dblTotal, 2)
        ' The selection is cleared as well, so after a save or a delete the tab is ready for a new
        ' entry.
        LimparLancamento(pAba)
    End Sub

    ''' <summary>Deixa os campos da aba prontos para um lançamento novo.</summary>
    Private Sub LimparLancamento(ByVal pAba As Aba)
        ' Uses server time, as lvConvenios_SelectedIndexChanged does, so every workstation gets
        ' the same default month.
        Dim dataHoraAtual As Date = classPrincipal.GetDataHoraMySQL()
        pAba.Lista.SelectedItems.Clear()
        ' Only the agreements tab has a separate id box.
        If pAba.Lista Is lvConvenios Then txtCodigoConvenio.Clear()
        ' If this raises cmbCodigos_SelectedIndexChanged, that handler returns at once for -1.
        pAba.Codigos.SelectedIndex = -1
        pAba.Valor.Text = "0,00"
        pAba.Inicio.Value = DateSerial(dataHoraAtual.Year, dataHoraAtual.Month, 1)
        pAba.Termino.Value = DateSerial(2050, 12, 31)
        pAba.Referencia.Clear()
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovoConvenio.Click, btNovaTaxa.Click, btNovoDiverso.Click, btNovaDevolucao.Click
        LimparLancamento(AbaDe(sender))
    End Sub

    Private Sub btRefresh_Click(sender As Object, e As EventArgs) Handles btRefreshConvenios.Click, btRefreshTaxas.Click, btRefreshDiversos.Click, btRefreshDevolucoes.Click
        CarregarLista(AbaDe(sender))
    End Sub

    Private Sub tabPrincipal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabPrincipal.SelectedIndexChanged
        ' The tab is reloaded from the database each time it is shown, which drops any unsaved
        ' edits in its fields.
        CarregarLista(Abas()(tabPrincipal.SelectedIndex))
    End Sub

    ''' <summary>Ao escolher um código, o valor sugerido é o do cadastro de códigos do faturamento.</summary>
    Private Sub cmbCodigos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbConvenios.SelectedIndexChanged, cmbTaxas.SelectedIndexChanged, cmbDiversos.SelectedIndexChanged, cmbDevolucoes.SelectedIndexChanged
        Dim oAba As Aba = AbaDe(sender)
        ' While a list row is selected, the row's own value is kept; the catalog value is
        ' suggested only for a new entry.
        If oAba.Codigos.SelectedIndex = -1 OrElse oAba.Lista.SelectedItems.Count > 0 Then Exit Sub
        Dim objValor As Object = classPrincipal.GetValorCampoTabela("valor", classPrincipal.strBD_FatWin & ".codigos", "num = '" & classPrincipal.SetStringMySql(CodigoEscolhido(oAba)) & "'", "0", True, "")
        ' Val accepts only a dot as the decimal separator, so "12,5" becomes "12.5" and then 12.5
        ' before the two-decimal format is applied.
        oAba.Valor.Text = FormatNumber(Val(Replace(ValidarCampo(objValor, "0"), ",", ".")), 2)
    End Sub

    Private Function CodigoEscolhido(ByVal pAba As Aba) As String
        ' Splitting at the first space keeps the code, so "90401 - X" gives "90401".
        Return pAba.Codigos.SelectedItem.ToString.Split(" "c)(0)
    End Function

    Private Sub lvLancamentos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvTaxas.SelectedIndexChanged, lvDiversos.SelectedIndexChanged, lvDevolucoes.SelectedIndexChanged
        Dim oAba As Aba = AbaDe(sender)
        ' With zero or several rows selected, the fields are left as they are; lvConvenios has its
        ' own handler, which resets them.
        If oAba.Lista.SelectedItems.Count <> 1 Then Exit Sub
        With oAba.Lista.SelectedItems(0)
            oAba.Codigos.SelectedIndex = oAba.Codigos.FindString(.SubItems(1).Text & " - ")
            oAba.Valor.Text = .SubItems(3).Text
            oAba.Inicio.Value = Convert.ToDateTime(.SubItems(4).Text)
            oAba.Termino.Value = Convert.ToDateTime(.SubItems(5).Text)
            oAba.Referencia.Text = .SubItems(6).Text
        End With
    End Sub

    Private Sub txtValor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorConvenio.KeyPress, txtValorTaxa.KeyPress, txtValorDiverso.KeyPress, txtValorDevolucao.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, sender)
    End Sub

    Private Sub txtValor_LostFocus(sender As Object, e As EventArgs) Handles txtValorConvenio.LostFocus, txtValorTaxa.LostFocus, txtValorDiverso.LostFocus, txtValorDevolucao.LostFocus
        ' sender is late-bound here; text that is not numeric becomes 0, and any number is shown
        ' rounded to two decimals.
        sender.Text = FormatNumber(If(IsNumeric(sender.Text), CDbl(sender.Text), 0), 2)
    End Sub

    ''' <summary>
    ''' Grava o lançamento da aba: novo, quando nenhum da lista está escolhido, ou a alteração do
    ''' escolhido. Usando o faturamento (bd.utilizar.fatwin), o lançamento novo vai também para os
    ''' convênios do faturamento.
    ''' </summary>
    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvarConvenio.Click, btSalvarTaxa.Click, btSalvarDiverso.Click, btSalvarDevolucao.Click
        Dim oAba As Aba = AbaDe(sender)
        ' Text that is not numeric counts as 0, which the value check below then rejects.
        Dim dblValor As Double = If(IsNumeric(oAba.Valor.Text), CDbl(oAba.Valor.Text), 0)
        If idUnidadeConsumidora = "" Then
            MsgBox("Informe a unidade consumidora!", MsgBoxStyle.Exclamation)
            txtIdUc.Select()
        ElseIf oAba.Codigos.SelectedIndex = -1 Then
            MsgBox("Selecione o código do lançamento!", MsgBoxStyle.Exclamation)
            oAba.Codigos.Select()
        ElseIf dblValor <= 0 Then
            MsgBox("Informe o valor do lançamento!", MsgBoxStyle.Exclamation)
            oAba.Valor.Select()
        ElseIf oAba.Inicio.Value.Date > oAba.Termino.Value.Date Then
            MsgBox("A data de início não pode ser maior do que a de término!", MsgBoxStyle.Exclamation)
            oAba.Inicio.Select()
        Else
            Dim strCodigo As String = CodigoEscolhido(oAba)
            ' Skips the code and the three-character " - " separator, so "90401 - X" gives "X".
            Dim strDescricao As String = oAba.Codigos.SelectedItem.ToString.Substring(strCodigo.Length + 3)
            ' Column 0 holds the record id. An edit leaves the status, the unit and the protocol
            ' unchanged.
            If oAba.Lista.SelectedItems.Count = 1 Then
                classMySQL.ExecutarParametros("UPDATE `convenios_taxas_diversos` SET `id_codigo` = ?, `descricao` = ?, `valor` = ?, `data_inicio` = ?, `data_termino` = ?, `referencia` = ?, `id_usuario` = ?, `data_hora_usuario` = NOW() WHERE `id` = ?",
                                              strCodigo, strDescricao, dblValor, oAba.Inicio.Value.Date, oAba.Termino.Value.Date, oAba.Referencia.Text, usuario.id, oAba.Lista.SelectedItems(0).Text)
            Else
                ' Every new entry starts as Novo. sub_protocolo is the highest id_sub of the
                ' protocol's os rows, or 1 when there is none, because MAX over no rows is NULL.
                ' The protocol is passed twice: once for protocolo and once for the subquery.
                classMySQL.ExecutarParametros("INSERT INTO `convenios_taxas_diversos` (`id_consumidor`, `id_uc`, `id_codigo`, `descricao`, `referencia`, `valor`, `data_inicio`, `data_termino`, `situacao`, `id_class_comercial`, `protocolo`, `sub_protocolo`, `id_usuario`, `data_hora_usuario`) " &
                                              "VALUES (?, ?, ?, ?, ?, ?, ?, ?, 'Novo', ?, ?, (SELECT IFNULL(MAX(`id_sub`), 1) FROM `os` WHERE `id` = ?), ?, NOW())",
                                              Val(txtIdConsumidor.Text), Val(idUnidadeConsumidora), strCodigo, strDescricao, oAba.Referencia.Text, dblValor, oAba.Inicio.Value.Date, oAba.Termino.Value.Date, codigoClassificacaoComercial, Val(protocolo), Val(protocolo), usuario.id)
                ' Only inserts are copied to the billing database; an edit changes the local row
                ' but not the billing one.
                If integracao_fatwin = "S" Then
                    ' With the dots removed, the first three characters are the zona, the next two
                    ' the livro and the rest the conta, so "123.45.6789" gives 123, 45 and 6789.
                    Dim strZlc As String = txtZlc.Text.Replace(".", "")
                    ' cons_id is looked up as consreg_fatwin of the form's consumer, and unid_id
                    ' comes from the unit's stored link.
                    classMySQL.ExecutarParametros("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`convenios` (`zona`, `livro`, `conta`, `cons_id`, `unid_id`, `convenio`, `valor`, `dt_ini`, `dt_fim`, `ref`, `sit`, `dt_cadastro`) VALUES (?, ?, ?, (SELECT `consreg_fatwin` FROM `consumidor` WHERE `id` = ?), ?, ?, ?, ?, ?, ?, 'Novo', CURDATE())",
                                                  Microsoft.VisualBasic.Left(strZlc, 3), Mid(strZlc, 4, 2), Mid(strZlc, 6), Val(txtIdConsumidor.Text), Val(txtUnidIdFatwin.Text), strCodigo, dblValor, oAba.Inicio.Value.Date, oAba.Termino.Value.Date, oAba.Referencia.Text)
                End If
            End If
            ' Reloading clears the selection, so a second click on Salvar inserts a new entry
            ' instead of editing this one again.
            CarregarLista(oAba)
        End If
    End Sub

    ''' <summary>
    ''' Exclui o lançamento escolhido: ele fica na lista como removido, e o seu convênio no
    ''' faturamento, gravado por btSalvar_Click, também.
    ''' </summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluirConvenio.Click, btExcluirTaxa.Click, btExcluirDiverso.Click, btExcluirDevolucao.Click
        Dim oAba As Aba = AbaDe(sender)
        If oAba.Lista.SelectedItems.Count <> 1 Then
            MsgBox("Selecione o lançamento a excluir!", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Confirma a exclusão do lançamento " & oAba.Lista.SelectedItems(0).SubItems(2).Text & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The row is never deleted: it stays in the list marked Removido, is painted OrangeRed
            ' by CarregarLista and drops out of the total.
            classMySQL.ExecutarParametros("UPDATE `convenios_taxas_diversos` SET `situacao` = 'Removido', `id_usuario` = ?, `data_hora_usuario` = NOW() WHERE `id` = ?", usuario.id, oAba.Lista.SelectedItems(0).Text)
            If integracao_fatwin = "S" Then
                ' The billing row is found by the dot-free zona, livro and conta, the unit, the
                ' status Novo, and the code and dates of the local entry; LIMIT 1 marks only one
                ' row when several match.
                classMySQL.ExecutarParametros("UPDATE `" & classPrincipal.strBD_FatWin & "`.`convenios` SET `sit` = 'Removido' WHERE CONCAT(`zona`, `livro`, `conta`) = ? AND `unid_id` = ? AND `sit` = 'Novo' AND (`convenio`, `dt_ini`, `dt_fim`) IN (SELECT `id_codigo`, `data_inicio`, `data_termino` FROM `convenios_taxas_diversos` WHERE `id` = ?) LIMIT 1",
                                              txtZlc.Text.Replace(".", ""), Val(txtUnidIdFatwin.Text), oAba.Lista.SelectedItems(0).Text)
            End If
            CarregarLista(oAba)
        End If
    End Sub
#End Region

End Class
