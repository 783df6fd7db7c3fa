Imports System.Data
Imports ADODB
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmNovoDanoEletricoSolicitacao
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtEQ_Ds_Prazo As System.Windows.Forms.TextBox
    Friend WithEvents txtEQ_Id_Prazo As System.Windows.Forms.TextBox
    Friend WithEvents txtEQ_Prazo As System.Windows.Forms.TextBox
    Friend WithEvents lblEQ_Prazo_Qtde As System.Windows.Forms.Label
    Friend WithEvents lblEQ_Prazo_Sigla As System.Windows.Forms.Label
    Friend WithEvents lblSinalAgendamento As System.Windows.Forms.Label
    Friend WithEvents imlAuxiliar As System.Windows.Forms.ImageList

    ''' <summary>
    ''' These are plain fields, not designer controls, and live only as long as this form instance.
    ''' protocolo starts as Nothing and sub_protocolo as 0 until code assigns them. Nothing here
    ''' ties them to txtProtocolo or txtProtocoloSub, so keep any such link up to date by hand.
    ''' </summary>
    Private protocolo As String
    Private sub_protocolo As Integer

    ''' <summary>
    ''' Each search has its own position counter, so searching brands never moves the place reached
    ''' in the alphabetical equipment search. Both counters start at 0 on every new form.
    ''' </summary>
    Private iintPosicaoPesquisaEquipamentoAlfabetico As Integer
    Private iintPosicaoPesquisaMarcas As Integer

    ''' <summary>
    ''' These start as Nothing. Code that reads them before they are assigned raises a
    ''' NullReferenceException, so they must be set first.
    ''' </summary>
    Private idtb_Eq_Tabela As DataTable
    Private idts_Eq_Dados As DataSet
    Private idtw_Eq_Registros As DataRow

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' A solicitação de ressarcimento de dano elétrico da unidade pIdUc, no protocolo de atendimento
    ''' pProtocolo; a ordem de serviço (20.08) e o sub-protocolo vêm ao salvar.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pIdUc As Integer)
        InitializeComponent()
        protocolo = pProtocolo
        txtProtocolo.Text = pProtocolo
        txtUC_Id.Text = pIdUc
    End Sub

    ''' <summary>
    ''' On load, the consumer unit's data fills the header fields, the equipment tree, alphabetical
    ''' grid and brand grid are filled, and the empty in-memory equipment table is built and bound
    ''' to its grid.
    ''' </summary>
    Private Sub frmNovoDanoEletricoSolicitacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Val returns 0 for empty or non-numeric text, so a form built with the parameterless
        ' constructor skips the lookup and only loads the catalogues.
        If Val(txtUC_Id.Text) > 0 Then
            ' The id is passed as a parameter for the ? placeholder, and the LEFT JOIN keeps the
            ' unit even when it has no consumer, in which case email_consumidor comes back null.
            Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `u`.*, `c`.`email` AS `email_consumidor` FROM `uc` `u` LEFT JOIN `consumidor` `c` ON `c`.`id` = `u`.`id_consumidor` WHERE `u`.`id` = ?", Val(txtUC_Id.Text))
            If rst.RecordCount = 0 Then
                MsgBox("Unidade consumidora " & txtUC_Id.Text & " não localizada.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
                ' Clearing the id makes Val return 0 later, so Save refuses to record a request
                ' for a unit that was not found.
                txtUC_Id.Text = ""
            Else
                ' Appending "" turns a DBNull field into an empty string, because VB's & operator
                ' treats DBNull as empty text.
                txtUC_ZLC.Text = rst.Fields("zlc").Value & ""
                txtUC_Grupo.Text = rst.Fields("grupo").Value & ""
                txtUC_Nome.Text = rst.Fields("nome").Value & ""
                ' No & "" is needed here because the field values are already joined with spaces;
                ' for example, "Rua A", "10" and a null complement give "Rua A 10 ".
                txtUC_Endereco.Text = rst.Fields("endereco").Value & " " & rst.Fields("numero").Value & " " & rst.Fields("complemento").Value
                txtUC_Cidade.Text = rst.Fields("cidade").Value & ""
                txtUC_Bairro.Text = rst.Fields("bairro").Value & ""
                txtUC_Regiao.Text = rst.Fields("regiao").Value & ""
                txtUC_Situacao.Text = rst.Fields("situacao").Value & ""
                ' A null connection date leaves the box empty; otherwise it is shown as
                ' day/month/year, for example 05/03/2019.
                txtUC_DataLigacao.Text = If(IsDBNull(rst.Fields("data_ligacao").Value), "", Format(rst.Fields("data_ligacao").Value, "dd/MM/yyyy"))
                txtUC_Telefone.Text = rst.Fields("telefone").Value & ""
                txtUC_Celular.Text = rst.Fields("celular").Value & ""
                txtUC_Fax.Text = rst.Fields("fax").Value & ""
                txtUC_Email.Text = rst.Fields("email_consumidor").Value & ""
            End If
        End If
        CarregarEquipamentos()
        ' The brand grid gets id plus a capitalised Marca column, so the DataBindingComplete
        ' handler hides id but keeps it readable by name on double-click.
        dgwMarcas.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros("SELECT `id`, `descricao` AS `Marca` FROM `dano_eletrico_marca` ORDER BY `descricao`"))
        idts_Eq_Dados = New DataSet
        idtb_Eq_Tabela = idts_Eq_Dados.Tables.Add("equipamentos")
        ' The column order matters, because btnEQ_Inclui_Click adds rows by position in exactly
        ' this sequence; only the capitalised names will be visible in the grid.
        For Each strColuna As String In {"id_equipamento", "Equipamento", "Familia", "Tipo", "id_marca", "Marca", "Modelo", "Numero_Serie", "Defeito", "prazo", "prazo_sigla"}
            idtb_Eq_Tabela.Columns.Add(strColuna)
        Next
        dgwEQ_Equipamentos.DataSource = idtb_Eq_Tabela
    End Sub

    ''' <summary>As grades mostram só as colunas de nome em maiúscula; as de código ficam escondidas.</summary>
    Private Sub dgw_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgwMarcas.DataBindingComplete, dgwEquipamentosAlfabetico.DataBindingComplete, dgwEQ_Equipamentos.DataBindingComplete
        For Each dgcColuna As DataGridViewColumn In CType(sender, DataGridView).Columns
            ' Only a column whose name starts with an upper-case letter stays visible; for
            ' example, Marca and Equipamento are shown, while id, id_familia and prazo_sigla are
            ' hidden.
            dgcColuna.Visible = Char.IsUpper(dgcColuna.Name(0))
        Next
    End Sub

    ''' <summary>Os equipamentos por família na árvore e em ordem alfabética na grade.</summary>
    Private Sub CarregarEquipamentos()
        ' IFNULL turns a missing family, type or deadline into '' or 0, so the later code can
        ' compare and show these values without meeting DBNull.
        Dim dtbEquipamentos As DataTable = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros("SELECT `e`.`id`, `e`.`descricao` AS `Equipamento`, IFNULL(`f`.`descricao`, '') AS `Familia`, " &
                                                                   "`e`.`id_familia`, IFNULL(`t`.`descricao`, '') AS `Tipo`, `e`.`id_tipo`, `e`.`id_prazo`, IFNULL(`p`.`descricao`, '') AS `prazo_descricao`, IFNULL(`p`.`sigla`, '') AS `prazo_sigla`, IFNULL(`p`.`quantidade`, 0) AS `prazo` " &
                                                                   "FROM `dano_eletrico_equipamento` `e` LEFT JOIN `dano_eletrico_equipamento_familia` `f` ON `f`.`id` = `e`.`id_familia` LEFT JOIN `dano_eletrico_tipo` `t` ON `t`.`id` = `e`.`id_tipo` " &
                                                                   "LEFT JOIN `dano_eletrico_prazo` `p` ON `p`.`id` = `e`.`id_prazo` ORDER BY `e`.`descricao`"))
        dgwEquipamentosAlfabetico.DataSource = dtbEquipamentos
        tvwEquipamentosPorFamilia.Nodes.Clear()
        ' Sorting by Familia and then Equipamento puts the blank families first and adds the items
        ' under each node in alphabetical order.
        For Each drwEquipamento As DataRow In dtbEquipamentos.Select("", "Familia, Equipamento")
            ' Equipment with an empty family is grouped under a single node labelled "(Sem
            ' família)".
            Dim strFamilia As String = IIf(drwEquipamento("Familia") = "", "(Sem família)", drwEquipamento("Familia"))
            ' The family text is used as the node key, so each family gets exactly one top-level
            ' node, created the first time it appears.
            If Not tvwEquipamentosPorFamilia.Nodes.ContainsKey(strFamilia) Then tvwEquipamentosPorFamilia.Nodes.Add(strFamilia, strFamilia)
            ' The child node's key is the equipment id and its Tag holds the whole DataRow, which
            ' the tree double-click passes to EscolherEquipamento. Family nodes carry no Tag.
            tvwEquipamentosPorFamilia.Nodes(strFamilia).Nodes.Add(drwEquipamento("id").ToString, drwEquipamento("Equipamento")).Tag = drwEquipamento
        Next
    End Sub

#Region "Reclamante"
    Private Sub rbnDR_Reclamante_Titular_CheckedChanged(sender As Object, e As EventArgs) Handles rbnDR_Reclamante_Titular.CheckedChanged, rbnDR_Reclamante_Representante.CheckedChanged
        ' Só o representante legal tem dados próprios; o titular é o da unidade.
        For Each ctlCampo As Control In New Control() {txtDR_Representante_Nome, txtDR_Representante_Cpf, txtDR_Representante_Rg, txtDR_Representante_EmissorRG, txtDR_Representante_Email,
                                                       txtDR_Representante_Telefone, txtDR_Representante_Celular, txtDR_Representante_Fax, chkDR_Representante_ApresentouProcuracao}
            ' Fields are enabled only when the legal representative option is checked; the titular
            ' option disables them all.
            ctlCampo.Enabled = rbnDR_Reclamante_Representante.Checked
            ' Disabling a field also clears its text, so switching to titular discards typed
            ' representative data, but the power-of-attorney checkbox keeps its checked state.
            If Not ctlCampo.Enabled And TypeOf ctlCampo Is TextBoxBase Then ctlCampo.Text = ""
        Next
    End Sub
#End Region

#Region "Equipamentos"
    ''' <summary>Põe o equipamento escolhido (da árvore ou da lista) nos campos do equipamento.</summary>
    Private Sub EscolherEquipamento(ByVal drwEquipamento As DataRow)
        ' The row must carry every column from the CarregarEquipamentos query; a number such as
        ' id_familia is shown as text through implicit conversion.
        txtEQ_Id_Equipamento.Text = drwEquipamento("id")
        txtEQ_Ds_Equipamento.Text = drwEquipamento("Equipamento")
        txtEQ_Id_Familia.Text = drwEquipamento("id_familia")
        txtEQ_Ds_Familia.Text = drwEquipamento("Familia")
        txtEQ_Id_Tipo.Text = drwEquipamento("id_tipo")
        txtEQ_Ds_Tipo.Text = drwEquipamento("Tipo")
        txtEQ_Id_Prazo.Text = drwEquipamento("id_prazo")
        txtEQ_Ds_Prazo.Text = drwEquipamento("prazo_descricao")
        txtEQ_Sg_Prazo.Text = drwEquipamento("prazo_sigla")
        txtEQ_Prazo.Text = drwEquipamento("prazo")
    End Sub

    Private Sub tvwEquipamentosPorFamilia_DoubleClick(sender As Object, e As EventArgs) Handles tvwEquipamentosPorFamilia.DoubleClick
        ' Double-clicking a family node does nothing, because only equipment nodes carry a DataRow
        ' in their Tag.
        If tvwEquipamentosPorFamilia.SelectedNode IsNot Nothing AndAlso tvwEquipamentosPorFamilia.SelectedNode.Tag IsNot Nothing Then EscolherEquipamento(tvwEquipamentosPorFamilia.SelectedNode.Tag)
    End Sub

    Private Sub dgwEquipamentosAlfabetico_DoubleClick(sender As Object, e As EventArgs) Handles dgwEquipamentosAlfabetico.DoubleClick
        ' The grid is bound to a DataTable, so each bound item is a DataRowView whose Row has the
        ' same columns the tree uses.
        If dgwEquipamentosAlfabetico.CurrentRow IsNot Nothing Then EscolherEquipamento(CType(dgwEquipamentosAlfabetico.CurrentRow.DataBoundItem, DataRowView).Row)
    End Sub

    Private Sub dgwMarcas_DoubleClick(sender As Object, e As EventArgs) Handles dgwMarcas.DoubleClick
        If dgwMarcas.CurrentRow Is Nothing Then Exit Sub
        ' Reading the hidden id cell by name works because hidden columns still hold their values.
        txtEQ_Id_Marca.Text = dgwMarcas.CurrentRow.Cells("id").Value
        txtEQ_Ds_Marca.Text = dgwMarcas.CurrentRow.Cells("Marca").Value
    End Sub

    ''' <summary>
    ''' Procura pTexto na coluna pColuna a partir da linha pPosicao, voltando ao começo; escolhe a
    ''' linha achada e retorna a posição seguinte a ela (a próxima busca continua dali).
    ''' </summary>
    Private Function Pesquisar(ByVal pGrade As DataGridView, ByVal pColuna As String, ByVal pTexto As String, ByVal pPosicao As Integer) As Integer
        ' The loop looks at each row at most once, starting at pPosicao and wrapping around. With
        ' no rows it does not run, so the not-found message appears and 0 is returned.
        For intVolta As Integer = 0 To pGrade.Rows.Count - 1
            ' For example, with 5 rows and pPosicao 3, the rows checked are 3, 4, 0, 1 and 2 in
            ' that order.
            Dim intLinha As Integer = (pPosicao + intVolta) Mod pGrade.Rows.Count
            If pGrade.Rows(intLinha).Cells(pColuna).Value.ToString.IndexOf(pTexto, StringComparison.OrdinalIgnoreCase) >= 0 Then
                pGrade.CurrentCell = pGrade.Rows(intLinha).Cells(pColuna)
                ' Returning the row after the match makes the next click continue from there; a
                ' match at row 4 of 5 returns 5, and 5 Mod 5 wraps the next search back to row 0.
                Return intLinha + 1
            End If
        Next
        MsgBox("""" & pTexto & """ não localizado.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
        ' Returning 0 makes the next search start over from the first row.
        Return 0
    End Function

    Private Sub btnAL_Pesquisa_Click(sender As Object, e As EventArgs) Handles btnAL_Pesquisa.Click
        iintPosicaoPesquisaEquipamentoAlfabetico = Pesquisar(dgwEquipamentosAlfabetico, "Equipamento", txtAL_Pesquisa.Text, iintPosicaoPesquisaEquipamentoAlfabetico)
    End Sub

    Private Sub txtAL_Pesquisa_GotFocus(sender As Object, e As EventArgs) Handles txtAL_Pesquisa.GotFocus, txtAL_Pesquisa.TextChanged
        ' Focusing the box or changing its text restarts the search from the top, and pressing
        ' Enter then clicks the search button.
        iintPosicaoPesquisaEquipamentoAlfabetico = 0
        AcceptButton = btnAL_Pesquisa
    End Sub

    Private Sub btnMarcas_Pesquisa_Click(sender As Object, e As EventArgs) Handles btnMarcas_Pesquisa.Click
        iintPosicaoPesquisaMarcas = Pesquisar(dgwMarcas, "Marca", txtMarcas_Pesquisa.Text, iintPosicaoPesquisaMarcas)
    End Sub

    Private Sub txtMarcas_Pesquisa_GotFocus(sender As Object, e As EventArgs) Handles txtMarcas_Pesquisa.GotFocus, txtMarcas_Pesquisa.TextChanged
        ' Same reset as for the equipment search, but only the brand counter changes and Enter is
        ' pointed at the brand search button.
        iintPosicaoPesquisaMarcas = 0
        AcceptButton = btnMarcas_Pesquisa
    End Sub

    Private Sub btnEQ_Inclui_Click(sender As Object, e As EventArgs) Handles btnEQ_Inclui.Click
        ' These descriptions are set right before the three controls are handed to TestarCampos.
        txtEQ_Ds_Equipamento.AccessibleDescription = "Equipamento"
        txtEQ_Ds_Marca.AccessibleDescription = "Marca"
        txtEQ_Defeito.AccessibleDescription = "Defeito"
        Dim strErro As String = classPrincipal.TestarCampos(txtEQ_Ds_Equipamento, txtEQ_Ds_Marca, txtEQ_Defeito)
        If strErro <> "" Then
            MsgBox(strErro, MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        ' The values are passed by position, matching the column order built in Load; for typed
        ' equipment or brand names the id may be empty, which Save turns into 0 with Val.
        idtw_Eq_Registros = idtb_Eq_Tabela.Rows.Add(txtEQ_Id_Equipamento.Text, txtEQ_Ds_Equipamento.Text, txtEQ_Ds_Familia.Text, txtEQ_Ds_Tipo.Text, txtEQ_Id_Marca.Text, txtEQ_Ds_Marca.Text,
                                                    txtEQ_Modelo.Text, txtEQ_NumeroSerie.Text, txtEQ_Defeito.Text, txtEQ_Prazo.Text, txtEQ_Sg_Prazo.Text)
        ' Every equipment field is cleared, including the family, type and deadline ids, ready for
        ' the next item.
        For Each ctlCampo As Control In New Control() {txtEQ_Id_Equipamento, txtEQ_Ds_Equipamento, txtEQ_Id_Familia, txtEQ_Ds_Familia, txtEQ_Id_Tipo, txtEQ_Ds_Tipo, txtEQ_Id_Marca, txtEQ_Ds_Marca,
                                                       txtEQ_Modelo, txtEQ_NumeroSerie, txtEQ_Defeito, txtEQ_Id_Prazo, txtEQ_Ds_Prazo, txtEQ_Sg_Prazo, txtEQ_Prazo}
            ctlCampo.Text = ""
        Next
    End Sub

    Private Sub btnEQ_Retira_Click(sender As Object, e As EventArgs) Handles btnEQ_Retira.Click
        If dgwEQ_Equipamentos.CurrentRow Is Nothing Then
            MsgBox("Escolha o equipamento a retirar.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        ' Removing the bound DataRow from the table also removes its line from the grid.
        idtb_Eq_Tabela.Rows.Remove(CType(dgwEQ_Equipamentos.CurrentRow.DataBoundItem, DataRowView).Row)
    End Sub

    ''' <summary>O equipamento volta aos campos para ser corrigido e incluído de novo.</summary>
    Private Sub dgwEQ_Equipamentos_DoubleClick(sender As Object, e As EventArgs) Handles dgwEQ_Equipamentos.DoubleClick
        If dgwEQ_Equipamentos.CurrentRow Is Nothing Then Exit Sub
        ' The row is copied back into the fields and then removed, so editing and including it
        ' again adds it at the end of the list.
        idtw_Eq_Registros = CType(dgwEQ_Equipamentos.CurrentRow.DataBoundItem, DataRowView).Row
        ' Only the columns kept in the table come back; the family, type and deadline id fields
        ' are left as they were.
        txtEQ_Id_Equipamento.Text = idtw_Eq_Registros("id_equipamento")
        txtEQ_Ds_Equipamento.Text = idtw_Eq_Registros("Equipamento")
        txtEQ_Ds_Familia.Text = idtw_Eq_Registros("Familia")
        txtEQ_Ds_Tipo.Text = idtw_Eq_Registros("Tipo")
        txtEQ_Id_Marca.Text = idtw_Eq_Registros("id_marca")
        txtEQ_Ds_Marca.Text = idtw_Eq_Registros("Marca")
        txtEQ_Modelo.Text = idtw_Eq_Registros("Modelo")
        txtEQ_NumeroSerie.Text = idtw_Eq_Registros("Numero_Serie")
        txtEQ_Defeito.Text = idtw_Eq_Registros("Defeito")
        txtEQ_Prazo.Text = idtw_Eq_Registros("prazo")
        txtEQ_Sg_Prazo.Text = idtw_Eq_Registros("prazo_sigla")
        idtb_Eq_Tabela.Rows.Remove(idtw_Eq_Registros)
    End Sub
#End Region

#Region "Salvar"
    ''' <summary>
    ''' Abre a ordem de serviço 20.08 no protocolo e grava a reclamação e os equipamentos.
    ''' </summary>
    Private Sub tsbMenuPrincipal_Salvar_Click(sender As Object, e As EventArgs) Handles tsbMenuPrincipal_Salvar.Click
        txtDR_RelatoConsumidor.AccessibleDescription = "Relato do Consumidor"
        txtDR_Representante_Nome.AccessibleDescription = "Nome do Representante"
        ' The representative's name is required only when the representative option is checked;
        ' the consumer's account is always required.
        Dim strErro As String = classPrincipal.TestarCampos(If(rbnDR_Reclamante_Representante.Checked, New Control() {txtDR_RelatoConsumidor, txtDR_Representante_Nome}, New Control() {txtDR_RelatoConsumidor}))
        ' The message is appended on a new line, and the Trim at 242 removes the leading line
        ' break when it is the only error.
        If idtb_Eq_Tabela.Rows.Count = 0 Then strErro &= vbNewLine & "Inclua ao menos um equipamento danificado."
        ' Without a protocol or a unit, this message replaces any earlier one, so only it is
        ' shown.
        If String.IsNullOrEmpty(protocolo) OrElse Val(txtUC_Id.Text) = 0 Then strErro = "A solicitação precisa do protocolo do atendimento e da unidade consumidora."
        If strErro <> "" Then
            MsgBox(strErro.Trim, MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        ' The nested IIf checks personal, phone and e-mail in that order; if none is checked, the
        ' text typed under Outros is used.
        Dim strForma As String = IIf(rbnDR_FormaRegistro_Pessoalmente.Checked, "Pessoalmente", IIf(rbnDR_FormaRegistro_Telefone.Checked, "Telefone", IIf(rbnDR_FormaRegistro_Email.Checked, "E-Mail", txtDR_FormaOcorrencia_Outros.Text)))
        Dim strSolicitante As String = IIf(rbnDR_Reclamante_Titular.Checked, txtUC_Nome.Text, txtDR_Representante_Nome.Text)
        ' A sub-protocol of 0 means no service order has been opened yet. Once one is opened it is
        ' kept, so a second Save from the same form writes to the same sub-protocol instead of
        ' opening another.
        If sub_protocolo = 0 Then
            Dim intIdConsumidor As Integer = classMySQL.ExecutarParametros("SELECT `id_consumidor` FROM `uc` WHERE `id` = ?", Val(txtUC_Id.Text)).Fields("id_consumidor").Value
            sub_protocolo = classPrincipal.AbrirOS(protocolo, intIdConsumidor, "20.08", strSolicitante, txtDR_RelatoConsumidor.Text, Val(txtUC_Id.Text), "", 0, "", 0, "", 0, 0,
                                                   classPrincipal.usuario.id_posto_atendimento, classPrincipal.usuario.ds_posto_atendimento)
            ' A return of 0 from AbrirOS stops the save before any complaint or equipment row is
            ' written.
            If sub_protocolo = 0 Then Exit Sub
            txtProtocoloSub.Text = sub_protocolo
        End If
        ' REPLACE INTO removes any existing row that clashes on a primary or unique key before
        ' inserting, so saving again overwrites the record instead of failing.
        classMySQL.ExecutarParametros("REPLACE INTO `reclamacao_dano_eletrico` (`protocolo`, `sub_protocolo`, `forma_registro`, `data_ocorrencia`, `relato`, `titular`, `representante_nome`, `representante_cpf`, `representante_rg`, " &
                                      "`representante_emissor_rg`, `representante_email`, `representante_telefone`, `representante_celular`, `representante_fax`, `procuracao`, `id_usuario`, `data_hora_usuario`) " &
                                      "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, NOW())", protocolo, sub_protocolo, strForma, dtpDR_Ocorrencia.Value, txtDR_RelatoConsumidor.Text,
                                      IIf(rbnDR_Reclamante_Titular.Checked, 1, 0), txtDR_Representante_Nome.Text, txtDR_Representante_Cpf.Text, txtDR_Representante_Rg.Text, txtDR_Representante_EmissorRG.Text,
                                      txtDR_Representante_Email.Text, txtDR_Representante_Telefone.Text, txtDR_Representante_Celular.Text, txtDR_Representante_Fax.Text,
                                      IIf(chkDR_Representante_ApresentouProcuracao.Checked, 1, 0), classPrincipal.usuario.id)
        ' The old equipment rows for this protocol and sub-protocol are deleted first, so the
        ' stored list ends up matching the grid exactly.
        classMySQL.ExecutarParametros("DELETE FROM `reclamacao_equipamento` WHERE `protocolo` = ? AND `sub_protocolo` = ?", protocolo, sub_protocolo)
        For Each drwEquipamento As DataRow In idtb_Eq_Tabela.Rows
            ' Val(... & "") turns an empty id or deadline into 0, and perecivel is 1 only when the
            ' deadline code is exactly "DU".
            classMySQL.ExecutarParametros("INSERT INTO `reclamacao_equipamento` (`protocolo`, `sub_protocolo`, `id_equipamento`, `descricao`, `familia`, `tipo`, `id_marca`, `marca`, `modelo`, `numero_serie`, `defeito`, `prazo`, `prazo_sigla`, `perecivel`) " &
                                          "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", protocolo, sub_protocolo, Val(drwEquipamento("id_equipamento") & ""), drwEquipamento("Equipamento"), drwEquipamento("Familia"),
                                          drwEquipamento("Tipo"), Val(drwEquipamento("id_marca") & ""), drwEquipamento("Marca"), drwEquipamento("Modelo"), drwEquipamento("Numero_Serie"), drwEquipamento("Defeito"),
                                          Val(drwEquipamento("prazo") & ""), drwEquipamento("prazo_sigla"), IIf(drwEquipamento("prazo_sigla") & "" = "DU", 1, 0))
        Next
        ' The history text includes the number of equipment rows saved; for example, three rows
        ' give "... com 3 equipamento(s)".
        classPrincipal.GravarHistoricoOs("Solicitação de ressarcimento de dano elétrico com " & idtb_Eq_Tabela.Rows.Count & " equipamento(s)", Val(txtUC_Id.Text), 0, 0, protocolo, sub_protocolo)
        MsgBox("Solicitação gravada no protocolo " & protocolo & "-" & sub_protocolo & ".", MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
        ' The form closes only after every write has run and the confirmation has been shown.
        Close()
    End Sub

    Private Sub tsbMenuPrincipal_Fechar_Click(sender As Object, e As EventArgs) Handles tsbMenuPrincipal_Fechar.Click
        ' Closes without saving, and nothing on the form is written.
        Close()
    End Sub
#End Region

End Class
