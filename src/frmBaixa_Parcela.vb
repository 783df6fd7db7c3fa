Imports System.Globalization
Imports Modulos
Imports Cadastro.UI
Public Class frmBaixa_Parcela

    ''' <summary>
    ''' Grid row of the selected parcel; Load and BaixarParcela read its cells by column header
    ''' text, so those headers must exist in the calling grid.
    ''' </summary>
    Private _linha_grid As DataGridViewRow
    ''' <summary>
    ''' Name of a method on Owner that FormClosing invokes by name; an empty string skips that call.
    ''' </summary>
    Private _funcao As String

    ''' <summary>
    ''' Both values are stored before InitializeComponent so that the Load handler can already use
    ''' them.
    ''' </summary>
    Public Sub New(ByVal linhagrid As DataGridViewRow, funcao As String)
        _linha_grid = linhagrid
        _funcao = funcao
        InitializeComponent()
    End Sub

    Private Sub frmBaixa_Parcela_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Definição do Icone
        If Not Owner Is Nothing Then
            ' The owner's icon is reused, and the owner stays disabled until FormClosing enables
            ' it again.
            Icon = (CType(Owner, Form).Icon)

            ' Desabilitando o formulário pai
            Owner.Enabled = False
        End If


        ' The reference cell is parsed with the current culture and shown as month/year, e.g. a
        ' value of 15 March 2024 displays as 03/2024 with a slash date separator.
        Dim dataParc As DateTime = DateTime.Parse(_linha_grid.Cells("Referência").Value.ToString)
        Dim dataComp As String = dataParc.ToString("MM/yyyy")


        'CARREGA COMBO BANCO
        Call clsItemData.Carrega_Combo_ClsItem(cmbBancoPagamento, "banco", "id", "descricao", "baixa_parcelamento = True ", "descricao", "ASC", Nothing)

        'SETAR CONTEUDO
        txtCodigoParcelamento.Text = _linha_grid.Cells("Cód. Parcelamento").Value
        txtNumParcela.Text = _linha_grid.Cells("Parcela").Value
        ' The "R$ " prefix is for display only; BaixarParcela never reads txtValor.
        txtValor.Text = "R$ " & _linha_grid.Cells("Valor Parcela").Value

        txtReferencia.Text = dataComp

        mskDataPagamento.Focus()

    End Sub

    ''' <summary>
    ''' Checks run in order and the first failure shows its message and returns False, so the user
    ''' sees one problem at a time.
    ''' </summary>
    Private Function ValidaCamposObrigatorios() As Boolean

        '- Se estiver vazia ou com qualquer inconsistência, deve enviar um aviso ao usuário
        If (mskDataPagamento.Text.Trim.Replace("/", "") = String.Empty) Or (mskDataPagamento.Text.Trim.Length <> 10) Then
            MessageBox.Show("Digite uma data válida para Data de Pagamento")
            Return False
        Else
            Dim tmpdtaPagamento As DateTime
            ' A length of 10 is not enough on its own: an exact dd/MM/yyyy parse still rejects a
            ' date such as 31/02/2024.
            If Not (DateTime.TryParseExact(mskDataPagamento.Text.Trim, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, tmpdtaPagamento)) Then
                MessageBox.Show("Digite uma data válida para Data de Pagamento")
                Return False
            End If

            '- Não pode ser superior à data atual 
            If DateTime.Now < tmpdtaPagamento Then
                ' The parsed date has a midnight time, so today's date passes this comparison with
                ' DateTime.Now.
                MessageBox.Show("A data de pagamento não pode ser superior à data atual!")
                Return False
            End If
        End If

        'Se estiver vazio, deve enviar um aviso ao usuário
        If txtProtocoloPagamento.Text = String.Empty Then
            ' The protocol is compared here without trimming; BaixarParcela trims it before use.
            MessageBox.Show("É necessário preenhcer o protocolo de atendimento do pagamento da parcela!")
            Return False

        End If

        'Se não foi selecionado, deve enviar um aviso ao usuário
        If cmbBancoPagamento.GetItem = -1 Then
            ' GetItem returning -1 is treated as no bank selected.
            MessageBox.Show("É necessário selecionar o banco de pagamento da parcela")
            Return False
        End If


        Return True

    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        'Validar campos obrigatorios
        If ValidaCamposObrigatorios() Then

            ' Only a Yes answer runs BaixarParcela, and the form closes only when it returns True,
            ' so the entered values stay for another attempt.
            Dim res As DialogResult = MessageBox.Show("Deseja realmente baixar a parcela " & txtNumParcela.Text & " do Parcelamento " & txtCodigoParcelamento.Text & "?", "Confirmação", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If res = Windows.Forms.DialogResult.Yes Then
                If BaixarParcela() Then
                    Me.Close()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal, e.g.
    ''' O'Brien becomes O''Brien; Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function EscapaSql(valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds one UPDATE over the detail table joined to parcelamento, then writes a log row only
    ''' if that UPDATE reports success; any exception is shown and yields False.
    ''' </summary>
    Private Function BaixarParcela() As Boolean
        Try
            Dim query As String = ""
            Dim query2 As String = ""
            Dim total As Int32 = 0
            ' The date is parsed again below with the same exact format, which relies on
            ' ValidaCamposObrigatorios having passed; otherwise ParseExact throws into the Catch.
            Dim dtapagamento As String = mskDataPagamento.Text.Trim
            Dim IDparcelamento As String = EscapaSql(_linha_grid.Cells("Cód. Detalhe Parcelamento").Value.ToString)
            Dim protpagamento As String = EscapaSql(txtProtocoloPagamento.Text.Trim)
            Dim bancopagamento As String = cmbBancoPagamento.GetItem.ToString
            Dim bancopagamentoDESC As String = EscapaSql(cmbBancoPagamento.Text.ToString)
            Dim user As Integer = classPrincipal.usuario.id
            Dim userLogin As String = EscapaSql(classPrincipal.usuario.login)
            Dim NumParcelamentoSel As String = EscapaSql(txtCodigoParcelamento.Text.Trim)
            Dim NumParcelaSel As String = EscapaSql(txtNumParcela.Text.Trim)
            ' Parcel codes containing "SA-" use sistema_antigo_parcelamento_det; every other code
            ' uses os_parcela_det.
            Dim Tabela As String = If(NumParcelamentoSel.Contains("SA-"), "sistema_antigo_parcelamento_det", "os_parcela_det")

            query &= " UPDATE `" & classPrincipal.strBD_MelreLia & "`.`" & Tabela & "`" & vbCrLf
            ' With a LEFT JOIN the detail row is updated even when no parcelamento row matches;
            ' id_parcela is cast to CHAR for comparison with parcelamento.id_parcela.
            query &= " LEFT JOIN `" & classPrincipal.strBD_Faturamento & "`.`parcelamento` ON CAST(`" & Tabela & "`.`id_parcela` AS CHAR) = `parcelamento`.`id_parcela` AND `" & Tabela & "`.`numero_parcela` = `parcelamento`.`numero_parcela`" & vbCrLf
            query &= " SET " & vbCrLf
            ' Converts the typed date to the yyyy-MM-dd form used in the SQL literal, e.g.
            ' 05/03/2024 becomes 2024-03-05.
            query &= " `" & Tabela & "`.`data_pagamento` = '" & DateTime.ParseExact(dtapagamento, "dd/MM/yyyy", CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "'," & vbCrLf
            query &= " `" & Tabela & "`.`protocolo_atendimento_pagamento` = '" & protpagamento & "'," & vbCrLf
            query &= " `" & Tabela & "`.`id_banco_pagamento` = '" & bancopagamento & "'," & vbCrLf
            query &= " `" & Tabela & "`.`id_usuario_pagamento` = '" & user & "'," & vbCrLf
            ' The parcelamento flag is set in the same statement, so it changes only where the
            ' join found a row.
            query &= " `parcelamento`.`flg` = 'X'" & vbCrLf
            query &= " WHERE `" & Tabela & "`.`id_parcela` = '" & NumParcelamentoSel & "'" & vbCrLf
            query &= "   AND `" & Tabela & "`.`numero_parcela` = '" & NumParcelaSel & "'" & vbCrLf
            ' The WHERE matches parcel code, parcel number and the detail row id from the grid
            ' together.
            query &= "   AND `" & Tabela & "`.`id` = '" & IDparcelamento & "'" & vbCrLf
            If classMySQL.Executar(query, True, True, total) Then
                ' The log text records login and user id, today's date, the payment date as typed,
                ' the protocol, and the bank description and id.
                query2 &= " INSERT INTO `log_parcelamento_det` (`id_parcela`, `numero_parcela`, `acao`) VALUES ('" & NumParcelamentoSel & "', '" & NumParcelaSel & "', 'BAIXA MANUAL POR " & userLogin & " (" & user & ") EM " & Date.Now.ToString("dd/MM/yyyy") & " - REF. PAGAMENTO REALIZADO EM " & dtapagamento & " - PROTOCOLO " & protpagamento & " - BANCO " & bancopagamentoDESC & " (" & bancopagamento & ").') "
                total = 0
                ' The insert's result is not inspected; the success message follows either way.
                classMySQL.Executar(query2, True, True, total)
                MessageBox.Show("Baixa da parcela realizada!", "Informação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Baixa da parcela não pode ser realizada!", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("Erro ao realizar a baixa da parcela: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click

        ' Closing raises FormClosing, which re-enables the owner and runs the callback.
        Me.Close()

    End Sub

    Private Sub btnConsultarAntecipacoes_Click(sender As Object, e As EventArgs) Handles btnConsultarAntecipacoes.Click

        Dim objItemData As clsItemData = New clsItemData()

        ' Passes this form and the name of Seta_Protocolo, the public method that fills the
        ' protocol box.
        Call modPesquisaSimples.PesquisarOsAtencipacao(Me, "Seta_Protocolo", objItemData, "")

        Exit Sub

    End Sub

    ''' <summary>
    ''' Public so that it can be reached by name from outside this form.
    ''' </summary>
    Public Sub Seta_Protocolo(pProtocolo As String)
        txtProtocoloPagamento.Text = pProtocolo
    End Sub

    Private Sub frmBaixa_Parcela_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If Not Owner Is Nothing Then

            ' Habilitando o formulário pai
            Owner.Enabled = True
            If _funcao <> "" Then
                ' Runs after the owner is enabled again, calling the method named in _funcao on
                ' the owner by late binding.
                CallByName(Owner, _funcao, CallType.Method)
            End If

        End If

        If Not Owner Is Nothing Then Owner.BringToFront()
        ' The form is disposed as it closes, so this instance cannot be shown again.
        Dispose()

    End Sub

End Class
