''' <summary>
''' Builds a filtered listing of consumer units from the `uc` table and shows it as a Crystal
''' Reports document in a separate viewer form. On load the route combo is filled from the routes
''' found in the table, then every combo starts at its first entry, meaning no filter, order by id,
''' ascending. Printing builds a WHERE clause only from the filters chosen, runs the query and
''' passes the recordset plus a header subreport to the viewer. The unit code box is resolved to a
''' name on Enter, on leaving the box, or from the search form, which is given this form and the
''' name LocalizarUC; the bSaindoCodigoUC flag tells LocalizarUC whether it may take focus back.
''' </summary>
Public Class frmRelatorioUnidadeConsumidora

    Private Sub btnFechar_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmRelatorioUnidadeConsumidora_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()      ' traz o formulário anterior para a frente
        Me.Dispose()                 ' executa o procedimento Dispose
    End Sub

    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+P goes through the print button and Escape without Ctrl through the close button,
        ' so shortcuts and clicks share one path; SuppressKeyPress stops the key from reaching the
        ' focused control.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.P
                    e.SuppressKeyPress = True
                    Me.btImprimir.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    Me.btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmRelatorioUnidadeConsumidora_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run before cbxRota.SelectedIndex = 0, because index 0 ("TODAS") only exists once
        ' MontarRotas has added it.
        Call MontarRotas()                                      ' carrega todas as rotas no combo-box

        cbxSituacao.SelectedIndex = 0
        cbxRota.SelectedIndex = 0
        cbxOrdem.SelectedIndex = 0
        cbxClassificacao.SelectedIndex = 0
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim oRelatorio As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim sSQL As String = ""
        Dim rsRel As New ADODB.Recordset
        Dim sOrdem As String = ""
        Dim sClassificacao As String = ""
        Dim sCriterio As String = "WHERE "

        ' The form stays disabled and the wait window open while querying; every way out of this
        ' method re-enables the form and closes the wait window.
        Me.Enabled = False
        Dim oFrmAux As New Apoio.UI.frmAguarde
        oFrmAux.Show(Me)

        If Me.txtCodigoUC.Text <> "" Then
            ' Val, Str and Trim turn the typed text into a bare number, e.g. "0042" gives Val 42,
            ' Str " 42", Trim "42", so the clause reads `id` = 42 AND.
            sCriterio += "`id` = " & Trim(Str(Val(txtCodigoUC.Text))) & " AND "
        End If

        If cbxSituacao.SelectedIndex > 0 Then
            ' Only the first letter of the chosen situation text is compared with the column.
            sCriterio += "`situacao` = '" & Microsoft.VisualBasic.Left(Me.cbxSituacao.SelectedItem.ToString(), 1) & "' AND "
        End If

        If Me.cbxRota.SelectedIndex > 0 Then
            ' The route goes in unquoted, as shown in the combo, e.g. "0007".
            sCriterio += "`rota` = " & cbxRota.SelectedItem.ToString() & " AND "
        End If

        ' With no filter the criterion is still "WHERE "; cutting its six characters leaves an
        ' empty string, so the query has no WHERE.
        If sCriterio = "WHERE " Then
            sCriterio = Microsoft.VisualBasic.Left(sCriterio, sCriterio.Length - 6)
        End If

        ' Otherwise the "AND " left by the last filter is cut, e.g. "WHERE `id` = 42 AND " becomes
        ' "WHERE `id` = 42 ".
        If Microsoft.VisualBasic.Right(sCriterio, 4) = "AND " Then
            sCriterio = Microsoft.VisualBasic.Left(sCriterio, sCriterio.Length - 4)
        End If

        ' verifica o campo ordem escolhido
        If cbxOrdem.SelectedIndex = 0 Then   ' ordem = codigo
            sOrdem = "ORDER BY `id` "
        ElseIf cbxOrdem.SelectedIndex = 1 Then  ' ordem = nome
            sOrdem = "ORDER BY `nome` "
        End If

        ' verifica a Classificação escolhida (crescente ou decrescente)
        If cbxClassificacao.SelectedIndex = 0 Then   ' classificação = crescente
            sClassificacao = "ASC "
        Else
            sClassificacao = "DESC "
        End If

        sSQL = "SELECT * "
        sSQL += "FROM `uc` "
        ' With no filters, order by code and descending, this gives "SELECT * FROM `uc` ORDER BY
        ' `id` DESC ".
        sSQL += sCriterio & sOrdem & sClassificacao

        ' A failed query and an empty result are told apart; both show a message and dispose the
        ' unused report.
        If Modulos.classMySQL.Consultar(sSQL, rsRel, True, True) Then
            If rsRel.RecordCount > 0 Then

                ' preenche o objeto com o caminho do arquivo rpt
                Try
                    ' The template is read from the rel folder beside the executable; on failure
                    ' the cleanup is done here, since Exit Sub skips the shared cleanup at the
                    ' end.
                    oRelatorio.Load(My.Application.Info.DirectoryPath + "\rel\UnidadeConsumidora.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `UnidadeConsumidora.rpt`!", MsgBoxStyle.Critical)
                    oRelatorio.Dispose()
                    Me.Enabled = True
                    oFrmAux.Close()
                    Exit Sub
                End Try

                ' adiciona a fonte de dados no relatório
                oRelatorio.SetDataSource(rsRel)
                ' The subreport named cab_retrato.rpt gets its own data, with a subtitle that
                ' repeats the chosen filters and sort in bold tags.
                oRelatorio.Subreports("cab_retrato.rpt").SetDataSource(Modulos.classPrincipal.GetCabecalhoRelatorio("Relatório de Unidades Consumidoras", "Situação: <b>" & Me.cbxSituacao.SelectedItem.ToString() & "</b> :: Rota: <b>" & Me.cbxRota.SelectedItem.ToString() & "</b> :: Ordenado por: <b>" & Me.cbxOrdem.Text & "</b> :: Ordem: <b>" & Me.cbxClassificacao.Text & "</b>", ""))

                ' mostra o relatório na tela
                Dim oFrm As New Apoio.UI.frmRelatorio
                oFrm.Text = "Relatório de Unidades Consumidoras"
                ' The report is handed to the viewer and not disposed here, as the viewer keeps
                ' using it after this method returns.
                oFrm.cryRpt = oRelatorio
                oFrm.Show(Me)
            Else
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
                oRelatorio.Dispose()
            End If
        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
            oRelatorio.Dispose()
        End If

        Me.Enabled = True
        oFrmAux.Close()

    End Sub

    Private Sub MontarRotas()
        Dim sSQL As String = ""
        Dim rsRotas As New ADODB.Recordset

        sSQL = "SELECT `rota` "
        sSQL += "FROM `uc` "
        sSQL += "GROUP BY `rota` "
        sSQL += "ORDER BY `rota` "

        ' "TODAS" is added first so it sits at index 0, which printing treats as no route filter;
        ' it is added even if the query fails.
        Me.cbxRota.Items.Add("TODAS")
        ' consulta DataBase
        If Modulos.classMySQL.Consultar(sSQL, rsRotas, True, True) Then
            If rsRotas.RecordCount > 0 Then
                Do While rsRotas.EOF = False
                    ' Each route is padded to four digits, e.g. 7 becomes "0007", the same text
                    ' later placed in the WHERE clause.
                    Me.cbxRota.Items.Add(Format(Val(rsRotas.Fields.Item("rota").Value.ToString), "0000")) ' adiciona a Rota no combo
                    rsRotas.MoveNext()  ' próximo registro
                Loop
            End If
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btPesquisarUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisarUC.Click

        Dim oFrm As New Apoio.UI.frmPesquisaSimples
        oFrm.p0TituloJanelaPesquisa = "Pesquisar Unidade Consumidora"
        oFrm.p1FormOrigem = Me
        ' LocalizarUC is Public, and its name is passed here with this form as the origin of the
        ' search.
        oFrm.p2MetodoOrigem = "LocalizarUC"
        oFrm.p3Tabela = "`uc`"
        oFrm.p4CriterioOpcional = ""
        oFrm.p5OrdemListagem = ""
        oFrm.p6Colunas = Cadastro.UI.modPesquisaSimples.p6_uc_colunas
        oFrm.p7ColunasLista = Cadastro.UI.modPesquisaSimples.p7_uc_colunasLista
        oFrm.p8ColunasFiltro = Cadastro.UI.modPesquisaSimples.p8_uc_colunasFiltro
        oFrm.p9RetornarResultado = True
        oFrm.Show(Me)

    End Sub

    ''' <summary>
    ''' Sets code and name when the id is found, clears the code and shows a placeholder when not,
    ''' and leaves both boxes unchanged if the query fails.
    ''' </summary>
    Public Sub LocalizarUC(ByVal pIdUc As Integer)
        Dim sSQL As String = ""
        Dim rsBuscarUc As New ADODB.Recordset

        sSQL = "SELECT `nome` "
        sSQL += "FROM `uc` "
        sSQL += "WHERE `id` = " & pIdUc & " "

        If Modulos.classMySQL.Consultar(sSQL, rsBuscarUc, True, True) Then
            If rsBuscarUc.RecordCount > 0 Then
                txtCodigoUC.Text = pIdUc
                txtNomeUC.Text = rsBuscarUc("nome").Value.ToString()
            Else
                txtCodigoUC.Clear()
                txtNomeUC.Text = "<Não especificado>"
            End If
        End If

        ' Selecting the code box while it is losing focus would pull focus back to it; LostFocus
        ' sets the flag to skip this.
        If Not bSaindoCodigoUC Then
            txtCodigoUC.Select()
            txtCodigoUC.SelectAll()
        End If
    End Sub

    Private bSaindoCodigoUC As Boolean = False

    Private Sub txtCodigoUC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoUC.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCodigoUC.Text <> "" Then
                e.SuppressKeyPress = True
                ' The box text is converted implicitly to the Integer parameter.
                Call LocalizarUC(txtCodigoUC.Text)
            End If
        End If
    End Sub

    Private Sub txtCodigoUC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoUC.LostFocus
        If txtCodigoUC.Text = "" Then
            txtNomeUC.Clear()
        Else
            ' Try/Finally resets the flag even if LocalizarUC throws, so later calls refocus the
            ' box as usual.
            bSaindoCodigoUC = True
            Try
                Call LocalizarUC(txtCodigoUC.Text)
            Finally
                bSaindoCodigoUC = False
            End Try
        End If
    End Sub

    Private Sub somenteInteger_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoUC.KeyPress
        Call Modulos.classPrincipal.SomenteInteger(e.KeyChar, txtCodigoUC, False)
    End Sub

    Private Sub btLimparFormUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparFormUC.Click
        txtCodigoUC.Clear()
        txtNomeUC.Clear()
        ' Focus returns to the code box so a new code can be typed at once.
        txtCodigoUC.Select()
    End Sub

End Class
