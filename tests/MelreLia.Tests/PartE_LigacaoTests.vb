Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' Part E: connection requests and changes, run from the program's start (Main, login admin) on
''' rows with ids 2000-2999. Message boxes are answered Yes (or OK) and their texts kept in Mensagens.
''' </summary>
Public Class PartE_LigacaoTests

    Private Mensagens As New List(Of String)

    ''' <summary>Runs the program, logs in and hands the main window to pPasso; closes it after.</summary>
    Private Sub Executar(ByVal pPasso As Action(Of frmPrincipal))
        Dim blnFeito As Boolean = False
        Dim tmrLogin As New Timer With {.Interval = 100}
        Dim tmrDialogos As New Timer With {.Interval = 100}
        AddHandler tmrLogin.Tick, Sub()
                                      Dim oLogin As frmLogin = Application.OpenForms.OfType(Of frmLogin).FirstOrDefault
                                      If blnFeito Or oLogin Is Nothing OrElse Not oLogin.Visible Then Exit Sub
                                      blnFeito = True
                                      oLogin.txtUsuario.Text = "admin"
                                      oLogin.txtSenha.Text = "admin"
                                      oLogin.btEntrar.PerformClick()
                                      Dim oPrincipal As frmPrincipal = Application.OpenForms.OfType(Of frmPrincipal).Single
                                      Try
                                          pPasso(oPrincipal)
                                      Finally
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                              If f IsNot oPrincipal Then f.Close()
                                          Next
                                          oPrincipal.Close()
                                      End Try
                                  End Sub
        AddHandler tmrDialogos.Tick, Sub()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                             If TypeOf f Is frmSelecionarRegional Then CType(f, frmSelecionarRegional).btConfirmar.PerformClick()
                                             If TypeOf f Is frmSelecionaPostoAtendimento Then CType(f, frmSelecionaPostoAtendimento).btConfirmar.PerformClick()
                                             If f.GetType.Name = "MessageBoxForm" Then Responder(f)
                                         Next
                                     End Sub
        tmrLogin.Start()
        tmrDialogos.Start()
        AppDomain.CurrentDomain.ExecuteAssembly(GetType(frmLogin).Assembly.Location)
        tmrLogin.Dispose()
        tmrDialogos.Dispose()
    End Sub

    Private Sub Responder(ByVal pCaixa As Form)
        Dim fldTexto = pCaixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Mensagens.Add(If(fldTexto Is Nothing, pCaixa.Text, CStr(fldTexto.GetValue(pCaixa))))
        For Each bt As Button In pCaixa.Controls.OfType(Of Button)
            If bt.DialogResult = DialogResult.Yes Or bt.DialogResult = DialogResult.OK Then
                bt.PerformClick()
                Exit Sub
            End If
        Next
        pCaixa.Close()
    End Sub

    ''' <summary>Raises the control's KeyDown as a key press does.</summary>
    Private Shared Sub Tecla(ByVal pControle As Control, ByVal pTecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pControle, {New KeyEventArgs(pTecla)})
    End Sub

    Private Shared Function Valor(ByVal pSQL As String) As String
        Return classMySQL.ExecutarParametros(pSQL).Fields(0).Value.ToString
    End Function

    Private Shared Sub Sql(ByVal ParamArray pComandos() As String)
        For Each strComando As String In pComandos
            classMySQL.ExecutarParametros(strComando)
        Next
    End Sub

    <Fact>
    Public Sub NovaLigacao_ReclamanteViraConsumidorEAbreAOSDaUnidadePedida()
        Sql("DELETE FROM `consumidor` WHERE `nome` = 'PARTE RECLAMANTE'",
            "REPLACE INTO `reclamante` (`id`, `nome`, `cpf_cnpj`, `rg`, `endereco`, `cidade`) VALUES (2001, 'PARTE RECLAMANTE', '111.222.333-44', 'RG2001', 'RUA DO RECLAMANTE', 'CIDADE E')",
            "REPLACE INTO `logra_rua` (`id`, `descricao`, `cep`, `descricao_bairro`, `descricao_distrito`, `descricao_municipio`, `descricao_uf`) VALUES (2001, 'RUA PARTE E', '88000-000', 'CENTRO', 'SEDE', 'CIDADE E', 'SC')",
            "REPLACE INTO `" & classPrincipal.strBD_FatWin & "`.`classe` (`id`, `codigo`, `descricao`) VALUES (2001, '2001', 'RESIDENCIAL PARTE E')",
            "REPLACE INTO `dia_vencimento` (`id`, `dia`) VALUES (2001, 10)")
        Dim frm As frmAtendimentoNovaLigacao = Nothing
        Dim strAntes As String = ""
        Try
            Executar(Sub(oPrincipal)
                         frm = New frmAtendimentoNovaLigacao("2001", "30.01", 0, 2001)
                         frm.Show(oPrincipal)
                         frm.btSalvar.PerformClick()
                         strAntes = Mensagens.LastOrDefault & "|" & Valor("SELECT COUNT(*) FROM `os` WHERE `id` = 2001")
                         frm.LocalizarEnderecoUc(2001)
                         frm.txtNumeroUc.Text = "15"
                         frm.chkUsarEnderecoUc.Checked = True
                         frm.cbClasse.Text = "parte e"
                         Tecla(frm.cbClasse, Keys.Enter)
                         frm.cbFase.SelectedIndex = 1
                         frm.cbDataVencimento.SelectedIndex = frm.cbDataVencimento.FindStringExact("10")
                         frm.btSalvar.PerformClick()
                     End Sub)
            Dim rs = classMySQL.ExecutarParametros("SELECT `u`.`id`, `u`.`id_consumidor`, `u`.`endereco`, `u`.`numero_entrega`, `u`.`id_classe`, `c`.`nome`, `os`.`id_class_comercial`, `os`.`uc_nova_ligacao` " &
                                                   "FROM `uc_nova_ligacao` `u` INNER JOIN `consumidor` `c` ON `c`.`id` = `u`.`id_consumidor` INNER JOIN `os` ON `os`.`id` = `u`.`protocolo` WHERE `u`.`protocolo` = 2001")
            Assert.StartsWith("Informe os campos obrigatórios:", strAntes)
            Assert.EndsWith("|0", strAntes)
            Assert.Equal("PARTE RECLAMANTE|RUA PARTE E|15|2001|30.01|" & rs.Fields("id").Value,
                         String.Join("|", rs.Fields("nome").Value, rs.Fields("endereco").Value, rs.Fields("numero_entrega").Value, rs.Fields("id_classe").Value, rs.Fields("id_class_comercial").Value, rs.Fields("uc_nova_ligacao").Value))
            Assert.Equal(frm.txtCodigoUC.Text, rs.Fields("id").Value.ToString)
        Finally
            Sql("DELETE FROM `consumidor` WHERE `nome` = 'PARTE RECLAMANTE'", "DELETE FROM `uc_nova_ligacao` WHERE `protocolo` = 2001",
                "DELETE FROM `os` WHERE `id` = 2001", "DELETE FROM `os_historico` WHERE `id_atendimento` = 2001", "DELETE FROM `atendimento_comercial` WHERE `protocolo` = 2001")
        End Try
    End Sub

End Class
