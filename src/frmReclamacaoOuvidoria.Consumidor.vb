' Lets a complaint-ledger form pick a consumer and fill in the fields that depend on that choice
' and on how the complaint was made. The consumer button builds a search window at run time and
' hands it the table, columns and ordering through shared fields of the class; the handlers wired
' on that window act on the search. LocalizarConsumidor loads one consumer by id into the form's
' consumer fields. The remaining handlers enable or fill detail fields whenever a combo box or a
' contact-method radio button changes.
Imports Modulos

Partial Public Class frmReclamacaoOuvidoria
    Inherits System.Windows.Forms.Form

    Private Sub btnLocalizaConsumidor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocalizaConsumidor.Click
        Dim iIndice As Integer

        ' Sizes the shared control arrays for this window: one button, two group boxes and one
        ' text box. Every slot is filled with a new control below, so the preserved contents are
        ' never reused.
        ReDim Preserve iBotao(0)
        ReDim Preserve iCaixaGrupo(1)
        ReDim Preserve iCaixaTexto(0)

        ' Two status labels, one for the record count and one for the search time.
        ReDim iBarraEstado_Rotulo(1)

        ' These shared fields describe the query the search window will run: table, optional
        ' criterion (empty here), headers, selected columns, filter columns, grouping and
        ' ordering.
        i3Tabela = "consumidor"
        i4CriterioOpcional = ""
        ' Each pair is a header text and a one-letter code. The eleven rows line up by position
        ' with the eleven entries of i7ColunasLista and i8ColunasFiltro, so adding or moving a
        ' column means changing all three arrays together.
        i6Colunas = {
                {"Código", "D"},
                {"Nome", "E"},
                {"CPF/CNPJ", "E"},
                {"Matrícula", "D"},
                {"Endereço", "E"},
                {"Número", "D"},
                {"CEP", "E"},
                {"Bairro", "E"},
                {"Distrito", "E"},
                {"Município", "E"},
                {"UF", "E"}
           }
        i7ColunasLista = {
                            "`id` AS `id`",
                            "`nome`",
                            "`cpf_cnpj`",
                            "`matricula`",
                            "`endereco`",
                            "`numero`",
                            "`cep`",
                            "`bairro`",
                            "`distrito`",
                            "`municipio`",
                            "`uf`"
                         }
        i8ColunasFiltro = {
                            "`id`",
                            "`nome`",
                            "`cpf_cnpj`",
                            "`matricula`",
                            "`endereco`",
                            "`numero`",
                            "`cep`",
                            "`bairro`",
                            "`distrito`",
                            "`municipio`",
                            "`uf`"
                         }
        i10GroupBy = ""
        ' Sorts by name, and uses id as a tie-break so consumers with the same name keep a stable
        ' order.
        i5OrdemListagem = "`nome` ASC, `id` ASC"

        ' A new window and new controls are built on every click, so each search opens with fresh
        ' state.
        iFormulario = New Form
        iBarraEstado = New StatusStrip
        iGradeDados = New DataGridView
        iGradeDados_EstiloCelulas = New DataGridViewCellStyle

        iBotao(0) = New Button
        iCaixaTexto(0) = New TextBox

        For iIndice = LBound(iBarraEstado_Rotulo) To UBound(iBarraEstado_Rotulo)
            iBarraEstado_Rotulo(iIndice) = New ToolStripStatusLabel
        Next

        For iIndice = LBound(iCaixaGrupo) To UBound(iCaixaGrupo)
            iCaixaGrupo(iIndice) = New GroupBox
        Next

        ' Anchored on all four sides, the criteria box stretches with its group box when the
        ' window is resized.
        With iCaixaTexto(0)
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Location = New Point(1, 22)
            .Name = "txtCriterios"
            .Size = New Size(115, 23)
            .TabIndex = 0
            .Text = ""
        End With

        With iBotao(0)
            .Anchor = AnchorStyles.Right
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Location = New Point(125, 44)
            .Name = "btnPesquisar"
            .Size = New Size(75, 25)
            .TabIndex = 1
            .Text = "Pesquisar"
            .UseVisualStyleBackColor = True
        End With

        ' The top group holds the criteria box and the search button.
        With iCaixaGrupo(0)
            .Anchor = CType(AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right, AnchorStyles)
            .Controls.Add(iBotao(0))
            .Controls.Add(iCaixaTexto(0))
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            .Location = New Point(12, 12)
            .Name = "gbxCriterioPesquisa"
            .Padding = New Padding(15, 3, 15, 7)
            .Size = New Size(760, 55)
            .TabIndex = 0
            .TabStop = False
            .Text = "Critérios de Pesquisa"
        End With

        With iGradeDados_EstiloCelulas
            .BackColor = SystemColors.Control
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .ForeColor = SystemColors.WindowText
            .SelectionBackColor = SystemColors.Highlight
            .SelectionForeColor = SystemColors.HighlightText
        End With

        ' The grid is read-only and selects whole rows one at a time, so a double-click or key
        ' press always refers to a single consumer.
        With iGradeDados
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
            .BackgroundColor = SystemColors.Window
            .CellBorderStyle = DataGridViewCellBorderStyle.None
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
            .ColumnHeadersDefaultCellStyle = iGradeDados_EstiloCelulas
            .GridColor = SystemColors.Window
            .Location = New Point(15, 19)
            .Margin = New Padding(0)
            .MultiSelect = False
            .Name = "dgvResultadoPesquisa"
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowTemplate.DefaultCellStyle.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .RowTemplate.Height = 18
            .RowTemplate.Resizable = DataGridViewTriState.False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .Size = New Size(300, 300)
            .TabIndex = 0
        End With

        With iCaixaGrupo(1)
            .Anchor = CType(AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right, AnchorStyles)
            .Controls.Add(iGradeDados)
            ' Docking to Fill overrides the top-left anchor set above, so the grid grows with the
            ' results group box.
            iGradeDados.Dock = DockStyle.Fill
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            .Location = New Point(12, 73)
            .Name = "gbxResultadoPesquisa"
            .Padding = New Padding(15, 3, 15, 7)
            .Size = New Size(760, 457)
            .TabIndex = 1
            .TabStop = False
            .Text = "Resultado da Pesquisa"
        End With

        ' Spring lets both labels share the width of the status bar.
        With iBarraEstado_Rotulo(0)
            .Name = "ssplblQtdeRegistros"
            .Size = New Size(384, 17)
            .Spring = True
            .Text = "0 registro(s) encontrado(s)."
        End With

        With iBarraEstado_Rotulo(1)
            .Name = "ssplblTempoPesquisa"
            .Size = New Size(384, 17)
            .Spring = True
            .Text = "Tempo: 00:00:00:000"
        End With

        With iBarraEstado
            .Items.AddRange(New ToolStripItem() {iBarraEstado_Rotulo(0), iBarraEstado_Rotulo(1)})
            .Location = New Point(0, 540)
            .Name = "sspBarraEstado"
            .Size = New Size(784, 22)
            .TabIndex = 2
            .Text = "Barra de Estado"
        End With

        With iFormulario
            .AutoScaleDimensions = New SizeF(7.0!, 15.0!)
            .AutoScaleMode = AutoScaleMode.Font
            .ClientSize = New Size(784, 562)
            ' The status bar, the results group and the criteria group are all added to the new
            ' window, not to this form.
            .Controls.Add(iBarraEstado)
            .Controls.Add(iCaixaGrupo(1))
            .Controls.Add(iCaixaGrupo(0))
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            ' KeyPreview sends key presses to the window's KeyDown/KeyUp handlers before the
            ' focused control sees them.
            .KeyPreview = True
            .Name = "frmPesquisaSimples_Consumidores"
            .StartPosition = FormStartPosition.CenterScreen
            .Text = "Pesquisar Consumidores"
            .MaximizeBox = False
            .MinimizeBox = False
            .BackColor = SystemColors.Control
            .ForeColor = SystemColors.WindowText
            .Size = New Size(800, 600)
        End With
        AddHandler iFormulario.Activated, AddressOf EventoPesquisaAtendimentoComerical_Formulario_Ativado
        AddHandler iFormulario.FormClosed, AddressOf EventoPesquisaAtendimentoComerical_Formulario_Fechado
        AddHandler iFormulario.KeyDown, AddressOf EventoPesquisaAtendimentoComerical_Formulario_TeclaPressionadaBaixo
        AddHandler iFormulario.KeyUp, AddressOf EventoPesquisaAtendimentoComerical_Formulario_TeclaPressionadaCima

        ' Load fires on the first Show, so this handler and the others must be attached before the
        ' Show call below.
        AddHandler iFormulario.Load, AddressOf EventoPesquisaAtendimentoComerical_Formulario_Carregando
        AddHandler iCaixaTexto(0).KeyDown, AddressOf EventoPesquisaAtendimentoComerical_CaixaTexto_TeclaPressionadaBaixo
        AddHandler iBotao(0).Click, AddressOf EventoPesquisaAtendimentoComerical_BotaoPesquisa
        AddHandler iGradeDados.DoubleClick, AddressOf EventoPesquisaAtendimentoComercial_GradeDados_DuploClique
        AddHandler iGradeDados.KeyDown, AddressOf EventoPesquisaAtendimentoComercial_GradeDados_TeclaPressionadaBaixo
        ' Passing Me makes this form the owner of the search window, which is shown modeless.
        iFormulario.Show(Me)
    End Sub

    ''' <summary>
    ''' Loads one consumer by id and shows its id and name. If no row matches, a warning appears and
    ''' the fields stay as LimparForm left them.
    ''' </summary>
    Public Sub LocalizarConsumidor(ByVal pIdConsumidor As Integer)
        Dim strSQL As String = ""
        Dim adoTabela As New ADODB.Recordset

        ' Clears the order-of-service fields first, so data from an earlier consumer never stays
        ' next to the new one.
        classPrincipal.LimparForm(tclOSTextos)

        strSQL = "SELECT * "
        strSQL &= "  FROM `consumidor` "
        ' The id is an Integer, so only digits are joined into the WHERE clause.
        strSQL &= " WHERE `id` = " & pIdConsumidor & " "

        ' The body runs only when Consultar returns True. When it returns False nothing is shown
        ' here, and the recordset is still released below.
        If classMySQL.Consultar(strSQL, adoTabela, True, True) Then
            With adoTabela
                If .RecordCount > 0 Then
                    txtIdConsumidor.Text = pIdConsumidor
                    ' A NULL name is shown as an empty text box.
                    txtNomeConsumidor.Text = IIf(IsDBNull(.Fields("nome").Value), "", .Fields("nome").Value)
                Else
                    MsgBox("Consumidor não cadastrado!", vbExclamation, classPrincipal.strTituloMensagem)
                End If

                ' Closes the recordset in both the found and not-found cases.
                .Close()
            End With
        End If
        adoTabela = Nothing
    End Sub

    Private Sub cmbClassificacaoComercial_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClassificacaoComercial.SelectedIndexChanged
        ' LimparForm clears the choice (index -1) when a consumer is chosen; there is no item to split then.
        If cmbClassificacaoComercial.SelectedItem Is Nothing Then Exit Sub
        ' Items are expected to read "code - description". For "12 - Residencial", InStr finds " -
        ' " at position 3, so Left takes 2 characters and gives "12".
        txtOSIdClassComercial.Text = Strings.Left(cmbClassificacaoComercial.SelectedItem.ToString, InStr(cmbClassificacaoComercial.SelectedItem.ToString, " - ") - 1).Trim
        ' The description starts 3 characters after the separator's start. In the same example
        ' that is Mid from position 6, which gives "Residencial".
        txtOSDescricaoClassComercial.Text = Mid(cmbClassificacaoComercial.SelectedItem.ToString, InStr(cmbClassificacaoComercial.SelectedItem.ToString, " - ") + 3).Trim
    End Sub

    Private Sub rbtFeitoPorOutros_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtFeitoPorOutros.CheckedChanged
        ' CheckedChanged fires both on the button being checked and on the one being cleared. Each
        ' contact method's fields are therefore enabled only while its button is selected, and the
        ' old method's fields turn off. sender is late-bound to reach Checked.
        txtFeitoPorOutros.Enabled = sender.Checked
    End Sub

    Private Sub rbtFeitoPorTelefone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtFeitoPorTelefone.CheckedChanged
        txtFeitoPorTelefone.Enabled = sender.Checked
    End Sub

    Private Sub rbtFeitoPorEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtFeitoPorEmail.CheckedChanged
        ' E-mail is the only contact method with three fields: address, date and subject. All
        ' three follow the button together.
        txtFeitoPorEmail.Enabled = sender.Checked
        dtpFeitoPorEmail.Enabled = sender.checked
        txtFeitoPorEmailAssunto.Enabled = sender.checked
    End Sub

    Private Sub rbtFeitoPorPresencial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtFeitoPorPresencial.CheckedChanged
        txtFeitoPorNome.Enabled = sender.Checked
    End Sub

    Private Sub cmbOrigem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigem.SelectedIndexChanged
        ' Each change of origin overwrites txtFeitoPorOutros with the value GetValorComboBoxDDS
        ' reads from cmbOrigem at index 1, replacing any text typed there.
        txtFeitoPorOutros.Text = classPrincipal.GetValorComboBoxDDS(cmbOrigem, 1).ToString
    End Sub

End Class
