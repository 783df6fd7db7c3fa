Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' As ferramentas do menu principal (parte N), abertas como o menu as abre, sobre linhas com ids
''' 12000-12999. Needs db/load.sh.
''' </summary>
Public Class FerramentasTests

    ''' <summary>
    ''' Responde as caixas de mensagem que aparecerem enquanto pAcao roda com o botão de índice
    ''' pBotao (0: OK ou Sim) e devolve os textos delas, separados por "|".
    ''' </summary>
    Friend Shared Function ResponderMensagens(ByVal pAcao As Action, Optional ByVal pBotao As Integer = 0) As String
        ' The timer ticks on the UI thread. It still fires while pAcao is blocked inside a modal
        ' message box, because the modal box runs its own message loop. Every box found adds its
        ' text plus a trailing "|", so two boxes give "A|B|" and none gives "".
        Dim strMensagens As String = ""
        Dim tmrMensagens As New Timer With {.Interval = 50}
        AddHandler tmrMensagens.Tick, Sub()
                                          ' The open forms are copied to a list first, because
                                          ' clicking a box button closes it and changes
                                          ' Application.OpenForms while the loop is still running.
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                              If f.GetType.Name = "MessageBoxForm" Then
                                                  Dim tipo As Type = f.GetType
                                                  ' The form's text and buttons are not public, so
                                                  ' they are read by reflection from its private
                                                  ' instance fields named in the code. If those fields
                                                  ' are absent, GetField returns Nothing and the tick
                                                  ' throws.
                                                  strMensagens &= CStr(tipo.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)) & "|"
                                                  ' pBotao indexes the box's button array directly. An
                                                  ' index beyond the number of buttons shown throws
                                                  ' inside the tick.
                                                  CType(tipo.GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Button())(pBotao).PerformClick()
                                              End If
                                          Next
                                      End Sub
        tmrMensagens.Start()
        Try
            pAcao()
        Finally
            ' Disposing stops the timer, even when pAcao throws, so it cannot go on clicking boxes
            ' raised by later steps of the test.
            tmrMensagens.Dispose()
        End Try
        Return strMensagens
    End Function

    Friend Shared Sub Executar(ByVal pSQL As String)
        ' Every fixture statement must report success, so a failed insert or delete stops the test
        ' at once instead of leaving it to fail later on a misleading assertion.
        Assert.True(classMySQL.Executar(pSQL, False, False))
    End Sub

    Friend Shared Function Valor(ByVal pSQL As String) As Object
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros(pSQL)
        ' Gives the first column of the first row, or Nothing when the query returns no rows.
        ' Numeric results keep the database type, which is why COUNT(*) is compared with a Long
        ' such as 1L.
        Return If(rst.EOF, Nothing, rst.Fields(0).Value)
    End Function

    Private Shared Sub ApagarSuspensao()
        ' This runs before the `os` rows are deleted, because its subquery finds the cancellations
        ' through the `os` ids of unit 12001. Run later, it would match nothing and leave
        ' cancellations behind.
        Executar("DELETE FROM `os_cancelamento` WHERE `protocolo` IN (SELECT `id` FROM `os` WHERE `id_uc` = 12001)")
        Executar("DELETE FROM `os_corte_nf` WHERE `id_uc` = 12001")
        Executar("DELETE FROM `os_historico` WHERE `id_uc` = 12001")
        Executar("DELETE FROM `os` WHERE `id_uc` = 12001")
        Executar("DELETE FROM `uc` WHERE `id` = 12001")
        Executar("DELETE FROM `consumidor` WHERE `id` = 12001")
        Executar("DELETE FROM `fatwin`.`uc_faturamento` WHERE `id` = 12001")
        Executar("DELETE FROM `fatwin`.`concorte` WHERE `unid_id` = 12001")
    End Sub

    <Fact>
    Public Sub SuspensaoAutomatica_ListaGeraOSEBaixaAPaga()
        ' The suspension service code is read from configuration, so the assertions below match
        ' whatever code the generated orders are given.
        Dim strCodigo As String = classPrincipal.GetConfig("cod.class.susp.inad", "")
        ' Cleaning first removes rows left by an earlier run that stopped before its Finally, so
        ' the plain INSERTs below do not collide.
        ApagarSuspensao()
        Executar("INSERT INTO `consumidor` (`id`, `nome`, `consreg_fatwin`) VALUES (12001, 'PARTN CONSUMIDOR', 12001)")
        Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `unid_id_fatwin`, `situacao`, `regiao`) VALUES (12001, 12001, 'PARTN UNIDADE', '01201212001', 12001, 'L', 'U')")
        Executar("INSERT INTO `fatwin`.`uc_faturamento` (`id`, `cons_id`, `nome`, `zona`, `livro`, `conta`, `rota`, `end`, `bairro`, `cidade`) VALUES (12001, 12001, 'PARTN UNIDADE', '01', '2012', '12001', '7', 'Rua N', 'Centro', 'Cidade N')")
        ' Two invoices are set up. Invoice 12001 fell due 40 days ago and its reminder deadline
        ' passed 20 days ago. Invoice 12002 is 100 days old, past the 90-day limit, so only 12001
        ' should be listed.
        Executar("INSERT INTO `fatwin`.`concorte` (`unid_id`, `cons_id`, `mesano`, `numnf`, `regnum`, `valor`, `datavenc`, `datareav`, `prazoreav`, `sit`) VALUES " &
                 "(12001, 12001, DATE_FORMAT(NOW() - INTERVAL 40 DAY, '%m/%Y'), 12001, 1, 85.5, NOW() - INTERVAL 40 DAY, NOW() - INTERVAL 30 DAY, NOW() - INTERVAL 20 DAY, 'E')," &
                 "(12001, 12001, DATE_FORMAT(NOW() - INTERVAL 100 DAY, '%m/%Y'), 12002, 1, 60, NOW() - INTERVAL 100 DAY, NOW() - INTERVAL 90 DAY, NOW() - INTERVAL 80 DAY, 'E')")
        Dim frm As New frmSuspencaoAutomatica
        frm.Show()
        Try
            frm.Pesquisar()
            ' Só a fatura vencida há menos de 90 dias, com o reaviso vencido, entra na lista.
            Dim itens = frm.Lvw_Resultado.Items.Cast(Of ListViewItem).Where(Function(i) i.Text = "12001").ToList
            Assert.Equal(1, itens.Count)
            ' Sub-items 1, 2, 3, 9, 12 and 13 should hold the inserted zlc, unit name, invoice
            ' number, value and the region and route. The value appears as 85,50, with the comma
            ' decimal the screen formats with.
            Assert.Equal("01201212001|PARTN UNIDADE|12001|85,50|U|7", String.Join("|", {1, 2, 3, 9, 12, 13}.Select(Function(n) itens(0).SubItems(n).Text)))

            ' Only the test's row is checked, so the order generation touches none of the other
            ' units present in the database.
            For Each i As ListViewItem In frm.Lvw_Resultado.Items
                i.Checked = i.Text = "12001"
            Next
            ResponderMensagens(Sub() frm.Tsp_Barra_Principal_Tsb_GerarOS.PerformClick())
            ' Exactly one uncancelled order is expected, with the unit name as requester and the
            ' configured service code. A second matching order would change the count in the
            ' concatenation to 2.
            Assert.Equal("PARTN UNIDADE|1", Valor("SELECT CONCAT(`solicitante`, '|', COUNT(*)) FROM `os` WHERE `id_uc` = 12001 AND `id_class_comercial` = '" & strCodigo & "' AND `data_cancelamento` IS NULL"))
            ' The invoice behind the order is recorded in `os_corte_nf`. The database renders the
            ' decimal with a dot, unlike the list view.
            Assert.Equal("12001|85.50", Valor("SELECT CONCAT(`numero_nf`, '|', `valor`) FROM `os_corte_nf` WHERE `id_uc` = 12001"))

            ' Com a fatura paga, a baixa cancela a O.S.
            Executar("UPDATE `fatwin`.`concorte` SET `sit` = 'P' WHERE `unid_id` = 12001 AND `numnf` = 12001")
            ' The existing message box is answered with its first button, and its text is the only
            ' one expected.
            Dim strMensagem As String = ResponderMensagens(Sub() frm.Tsp_Barra_Principal_Tsb_BaixarOS.PerformClick())
            Assert.Equal("O.S. Canceladas com sucesso!|", strMensagem)
            Assert.Equal("Cancelamento", Valor("SELECT `status` FROM `os` WHERE `id_uc` = 12001"))
            ' The cancellation row is found through the order id, as in ApagarSuspensao.
            Assert.Equal(1L, Valor("SELECT COUNT(*) FROM `os_cancelamento` WHERE `protocolo` IN (SELECT `id` FROM `os` WHERE `id_uc` = 12001)"))
        Finally
            frm.Close()
            ApagarSuspensao()
        End Try
    End Sub

    <Fact>
    Public Sub BackupERestauracao_RodamOsClientesDoBanco()
        Dim strPasta As String = IO.Path.Combine(IO.Path.GetTempPath, "partn_12000")
        ' The folder is emptied first because the .Single calls below require exactly one dump per
        ' database. A dump left by an earlier run would make them throw.
        If IO.Directory.Exists(strPasta) Then IO.Directory.Delete(strPasta, True)
        IO.Directory.CreateDirectory(strPasta)
        ' REPLACE makes the row exist with a known name regardless of earlier runs. Its text must
        ' then appear in the dump and later be overwritten by the restore.
        Executar("REPLACE INTO `consumidor` (`id`, `nome`) VALUES (12002, 'PARTN ANTES')")
        Dim strChave As String = "HKEY_CURRENT_USER\Software\CalvaBex\" & classPrincipal.strNomeSistema
        ' The last-used backup path is saved here so the Finally can put it back after the backup
        ' form has run.
        Dim strUltimoCaminho As String = CStr(Microsoft.Win32.Registry.GetValue(strChave, "sistema.backUp.ultimoCaminhoUtilizado", ""))
        ' The forms under test are shown owned by this throwaway form instead of the program's
        ' main window.
        Dim frmDono As New Form
        frmDono.Show()
        Try
            ' Ferramentas > Banco de dados > Backup grava o dump de cada banco na pasta escolhida.
            Dim frm As New frmMySqlBackUp
            frm.Show(frmDono)
            frm.txtCaminhoBackup.Text = strPasta
            Assert.Equal("Backup concluído com sucesso!|", ResponderMensagens(Sub() frm.btBackUp.PerformClick()))
            frm.Close()
            ' Dump names are matched by prefix because the rest of each file name is not fixed by
            ' the test.
            Dim strDump As String = IO.File.ReadAllText(IO.Directory.GetFiles(strPasta, "fatd_*.sql").Single)
            Assert.Contains("CREATE TABLE `consumidor`", strDump)
            Assert.Contains("'PARTN ANTES'", strDump)
            Assert.Contains("CREATE TABLE `medidor`", IO.File.ReadAllText(IO.Directory.GetFiles(strPasta, "medicao_*.sql").Single))

            ' Um banco que o mysqldump não consegue copiar é informado, não dado como copiado.
            Dim strArquivamento As String = classPrincipal.strBD_ArquivamentoEletronico
            ' The archive database name is pointed at a name the dump cannot copy. It is a shared
            ' static, so the inner Finally restores it for other tests.
            classPrincipal.strBD_ArquivamentoEletronico = "partn_37400"
            Try
                frm = New frmMySqlBackUp
                frm.Show(frmDono)
                frm.txtCaminhoBackup.Text = strPasta
                Assert.Equal("Falha ao realizar o backup de Arquivamento Eletrônico!|", ResponderMensagens(Sub() frm.btBackUp.PerformClick()))
                frm.Close()
            Finally
                classPrincipal.strBD_ArquivamentoEletronico = strArquivamento
            End Try

            ' A restauração passa o arquivo ao cliente mysql, no banco do programa.
            Dim strArquivo As String = IO.Path.Combine(strPasta, "restaurar.sql")
            IO.File.WriteAllText(strArquivo, "UPDATE `consumidor` SET `nome` = 'PARTN RESTAURADO' WHERE `id` = 12002;" & vbLf)
            Dim frmRestore As New frmMySqlRestore
            frmRestore.Show(frmDono)
            ' This script updates a table the database does not have, so the client fails and the
            ' form must report failure.
            IO.File.WriteAllText(strArquivo & ".erro", "UPDATE `partn_37400` SET `nome` = 'PARTN ERRO';" & vbLf)
            frmRestore.txtArquivoSql.Text = strArquivo & ".erro"
            Assert.Equal("Não foi possível restaurar o Back-Up.|", ResponderMensagens(Sub() frmRestore.btRestaurar.PerformClick()))
            ' This file is never created, so the form has to reject it before running anything.
            ' StartsWith is used because the message continues past the checked text.
            frmRestore.txtArquivoSql.Text = strArquivo & ".nao"
            Assert.StartsWith("O arquivo selecionado não pode ser lido.", ResponderMensagens(Sub() frmRestore.btRestaurar.PerformClick()))
            ' Neither failed attempt may have changed the row. Only the valid script below renames
            ' it.
            Assert.Equal("PARTN ANTES", Valor("SELECT `nome` FROM `consumidor` WHERE `id` = 12002"))
            frmRestore.txtArquivoSql.Text = strArquivo
            Assert.Equal("Back-Up restaurado com sucesso!|", ResponderMensagens(Sub() frmRestore.btRestaurar.PerformClick()))
            Assert.Equal("PARTN RESTAURADO", Valor("SELECT `nome` FROM `consumidor` WHERE `id` = 12002"))
            ' After a successful restore the form must be usable again.
            Assert.True(frmRestore.Enabled)
            frmRestore.Close()
        Finally
            frmDono.Close()
            Executar("DELETE FROM `consumidor` WHERE `id` = 12002")
            ' A missing value was read as "", and it is written back as "".
            Microsoft.Win32.Registry.SetValue(strChave, "sistema.backUp.ultimoCaminhoUtilizado", If(strUltimoCaminho, ""))
            IO.Directory.Delete(strPasta, True)
        End Try
    End Sub

    ''' <summary>Responde a caixa de nome de perfil, cada vez que ela abrir, com o nome seguinte de pNomes (vazio: cancela).</summary>
    Private Shared Function NomearPerfil(ByVal ParamArray pNomes() As String) As Timer
        ' intVez is captured by the tick handler, so it counts across ticks. Each time the edit
        ' box is visible, one name is used, until pNomes is exhausted.
        Dim intVez As Integer = 0
        Dim tmrEdicao As New Timer With {.Interval = 50}
        AddHandler tmrEdicao.Tick, Sub()
                                       Dim frmEdit As frmMySqlConfigEdit = Application.OpenForms.OfType(Of frmMySqlConfigEdit).FirstOrDefault
                                       ' The handler does nothing while the box is closed or
                                       ' hidden. That way a box that stays open after a rejected
                                       ' name gets the next name on a later tick.
                                       If frmEdit Is Nothing OrElse Not frmEdit.Visible OrElse intVez >= pNomes.Length Then Exit Sub
                                       frmEdit.txtNome.Text = pNomes(intVez)
                                       intVez += 1
                                       ' An empty entry cancels instead of confirming. Example:
                                       ' ("A", "B", "") confirms A, then B if the box is still
                                       ' open, then cancels.
                                       If frmEdit.txtNome.Text = "" Then frmEdit.btCancelar.PerformClick() Else frmEdit.btConfirmar.PerformClick()
                                   End Sub
        tmrEdicao.Start()
        ' The caller disposes the returned timer, normally through Using, to stop it answering
        ' edit boxes opened by later steps.
        Return tmrEdicao
    End Function

    <Fact>
    Public Sub PerfisDeConexao_NovoRenomeiaGravaEExclui()
        Dim strChave As String = "Software\New Service System\" & classPrincipal.strNomeSistema & "\conexoes"
        ' CreateSubKey makes sure the key exists. DeleteValue with False does not throw when the
        ' profile value is absent.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strChave).DeleteValue("PARTN_12001", False)
        Dim frmDono As New Form
        frmDono.Show()
        Dim frm As New frmMySqlConfig
        frm.Show(frmDono)
        Try
            ' btNovo opens the name box modally, and the timer fills it in from inside that modal
            ' loop.
            Using tmr As Timer = NomearPerfil("PARTN_12001")
                frm.btNovo.PerformClick()
            End Using
            Assert.Equal("PARTN_12001", frm.lstPerfis.Text)
            ' A new profile starts with the host and user of the program's current connection.
            Assert.Equal(classPrincipal.mySqlHostName & "|" & classPrincipal.mySqlUserName, frm.txtServidor.Text & "|" & frm.txtUsuario.Text)

            ' Renomear para um nome que já existe é recusado; a caixa fica aberta até ser cancelada.
            Dim strMensagem As String = ""
            ' Two timers run together here. NomearPerfil answers the name box and
            ' ResponderMensagens answers the rejection boxes. Both attempts are refused, the
            ' space-padded one included, and then "" cancels.
            Using tmr As Timer = NomearPerfil("PARTN_12001", " PARTN_12001 ", "")
                strMensagem = ResponderMensagens(Sub() frm.btRenomear.PerformClick())
            End Using
            ' Contains is used because the text holds the two refusals and possibly other boxes
            ' raised along the way.
            Assert.Contains("Já existe um perfil com este nome!|Já existe um perfil com este nome!", strMensagem)

            Using tmr As Timer = NomearPerfil("PARTN_12002")
                frm.btRenomear.PerformClick()
            End Using
            Assert.Equal("PARTN_12002", frm.lstPerfis.Text)
            ' A rename replaces the old entry in the list instead of adding a second one.
            Assert.False(frm.lstPerfis.Items.Contains("PARTN_12001"))

            frm.txtServidor.Text = ""
            Assert.Equal("Informe o servidor!|", ResponderMensagens(Sub() frm.btSalvar.PerformClick()))
            frm.txtServidor.Text = "127.0.0.1"
            frm.txtPorta.Text = "3306"
            ' The messages after a successful save are answered but not checked. What matters is
            ' the connection string now stored under the profile's name.
            ResponderMensagens(Sub() frm.btSalvar.PerformClick())
            Assert.Contains("Server=127.0.0.1", CStr(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strChave).GetValue("PARTN_12002")))

            ' Any confirmation shown is answered with the first button, so the profile is deleted.
            ResponderMensagens(Sub() frm.btExcluir.PerformClick())
            Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strChave).GetValue("PARTN_12002"))
        Finally
            frm.Close()
            frmDono.Close()
            ' Both names are removed, since the test can stop either before or after the rename.
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strChave).DeleteValue("PARTN_12001", False)
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strChave).DeleteValue("PARTN_12002", False)
        End Try
    End Sub

    ''' <summary>
    ''' Servidor SMTP local de uma só conversa, numa thread: aceita a mensagem sem autenticação e
    ''' devolve o que recebeu (comandos e dados).
    ''' </summary>
    Private Shared Function ServidorSmtp(ByRef pPorta As Integer) As Threading.Tasks.Task(Of String)
        ' Port 0 lets the operating system choose a free port on the loopback address.
        Dim tcpServidor As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        tcpServidor.Start()
        ' The port is handed back through pPorta, because the return value is the task. The caller
        ' knows it before any client connects and can write it into the configuration.
        pPorta = CType(tcpServidor.LocalEndpoint, Net.IPEndPoint).Port
        ' One client is accepted. After the 220 greeting, every line received is recorded, and the
        ' whole transcript becomes the task's result.
        Return Threading.Tasks.Task.Run(Function()
                                            Dim sbRecebido As New Text.StringBuilder
                                            Using cliente As Net.Sockets.TcpClient = tcpServidor.AcceptTcpClient, leitor As New IO.StreamReader(cliente.GetStream), escritor As New IO.StreamWriter(cliente.GetStream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                escritor.WriteLine("220 localhost")
                                                Dim bolDados As Boolean = False
                                                Do
                                                    Dim strLinha As String = leitor.ReadLine
                                                    ' ReadLine returns Nothing when the client closes
                                                    ' the connection, which ends the conversation
                                                    ' without QUIT.
                                                    If strLinha Is Nothing Then Exit Do
                                                    sbRecebido.AppendLine(strLinha)
                                                    If bolDados Then
                                                        ' In data mode, only a line holding a single "."
                                                        ' ends the message. Lines in between are recorded
                                                        ' and get no reply.
                                                        If strLinha = "." Then bolDados = False : escritor.WriteLine("250 OK")
                                                    ElseIf strLinha.StartsWith("DATA") Then
                                                        bolDados = True : escritor.WriteLine("354 Fim com .")
                                                    ElseIf strLinha.StartsWith("QUIT") Then
                                                        escritor.WriteLine("221 Tchau") : Exit Do
                                                    Else
                                                        ' Every other command, such as the greeting, sender
                                                        ' or recipient, is accepted with 250.
                                                        escritor.WriteLine("250 OK")
                                                    End If
                                                Loop
                                            End Using
                                            ' The listener is stopped after the single
                                            ' conversation, so no second client can connect.
                                            tcpServidor.Stop()
                                            Return sbRecebido.ToString
                                        End Function)
    End Function

    <Fact>
    Public Sub EnvioEmail_DaTelaDeTestesEnviaAosColaboradoresMarcados()
        Dim intPorta As Integer
        ' The server is started before the configuration rows are written, because those rows need
        ' its port.
        Dim tskRecebido = ServidorSmtp(intPorta)
        Executar("REPLACE INTO `" & classPrincipal.strBD_Veiculos & "`.`colaborador` (`id`, `nome`, `email`) VALUES (12001, 'PARTN COLABORADOR', 'partn12001@localhost')")
        Executar("REPLACE INTO `configuracoes` (`nome`, `valor`) VALUES ('email.ServidorSMTP', '127.0.0.1'), ('email.ServidorPorta', '" & intPorta & "'), ('email.Endereco', 'melrelia@localhost'), ('email.Senha', 'senha12000')")
        Dim frmTeste As New frmTestes
        frmTeste.Show()
        Try
            ' Button24 of the test screen opens the e-mail form, which is then found among the
            ' open forms. Single throws if it did not open, or opened twice.
            frmTeste.Button24.PerformClick()
            Dim frm As frmEnvioEmail = Application.OpenForms.OfType(Of frmEnvioEmail).Single
            Dim itmColaborador As ListViewItem = frm.lvColaborador.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "12001")
            ' With no recipient checked, the send is refused before any connection.
            Assert.Equal("Nenhum endereço foi selecionado para o envio.|", ResponderMensagens(Sub() frm.btEnviar.PerformClick()))
            itmColaborador.Checked = True
            frm.txtMensagem.Text = "Mensagem da parte N"
            ' A successful send must show no message box at all, so the collected text is "".
            Assert.Equal("", ResponderMensagens(Sub() frm.btEnviar.PerformClick()))
            ' The transcript is awaited for up to ten seconds. A False result means the client
            ' never finished a conversation with the local server.
            Assert.True(tskRecebido.Wait(10000))
            Assert.Contains("RCPT TO:<partn12001@localhost>", tskRecebido.Result)
            ' The subject carries the user id padded to three digits. For example, id 7 gives "LC
            ' [007-".
            Assert.Contains("Subject: LC [" & Format(classPrincipal.usuario.id, "000") & "-", tskRecebido.Result)
            Assert.Contains("Mensagem da parte N", tskRecebido.Result)
            Assert.Contains("Content-Type: text/plain", tskRecebido.Result)
            frm.Close()
        Finally
            frmTeste.Close()
            ' The settings pointing at the local server are removed so later tests do not send to
            ' a closed port.
            Executar("DELETE FROM `configuracoes` WHERE `nome` IN ('email.ServidorSMTP', 'email.ServidorPorta', 'email.Endereco', 'email.Senha')")
            Executar("DELETE FROM `" & classPrincipal.strBD_Veiculos & "`.`colaborador` WHERE `id` = 12001")
        End Try
    End Sub

    <Fact>
    Public Sub Resultado_MostraUmaAbaPorConsulta()
        ' Como o botão "Teste frmResultado" da tela de testes a abre.
        Dim frm As New Apoio.UI.frmResultado("Janela dos Infernos", {"Classificação Comercial"}, {"SELECT * FROM `classificacao_comercial` "}, 800, 600, FormWindowState.Maximized)
        frm.Show()
        Try
            Assert.Equal("Classificação Comercial", frm.tabResultado.TabPages(0).Text)
            Dim dgvGrade As DataGridView = frm.tabResultado.TabPages(0).Controls.OfType(Of DataGridView).Single
            ' The grid's row count has to equal the table's count exactly. An extra new-row line
            ' in the grid would break this equality.
            Assert.Equal(CInt(Valor("SELECT COUNT(*) FROM `classificacao_comercial`")), dgvGrade.Rows.Count)
            Assert.True(dgvGrade.Columns.Contains("descricao"))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ExportacaoManobras_GravaAPlanilhaDoPeriodo()
        Dim strArquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "partn_12010.xlsx")
        ' The export target is removed first, so the file read below is the one written by this
        ' run.
        If IO.File.Exists(strArquivo) Then IO.File.Delete(strArquivo)
        Executar("DELETE FROM `os` WHERE `id_uc` = 12010")
        Executar("DELETE FROM `os_conclusao_dec_fec` WHERE `protocolo` = 12010")
        Executar("REPLACE INTO `uc` (`id`, `nome`, `zlc`, `regiao`, `id_un_seccionador`) VALUES (12010, 'PARTN MANOBRA', '01201212010', 'U', 12010)")
        ' The order opens today at 08:00. Arrival is 08:30 (510 minutes), expected end and
        ' conclusion are 09:00, and actual end is 09:10 (550 minutes).
        Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `data`, `data_atend_chegada`, `data_atend_fim_previsto`, `data_atend_fim`, `data_conclusao`) VALUES " &
                 "(12010, 1, 12010, '200.01', CURDATE() + INTERVAL 8 HOUR, CURDATE() + INTERVAL 510 MINUTE, CURDATE() + INTERVAL 9 HOUR, CURDATE() + INTERVAL 550 MINUTE, CURDATE() + INTERVAL 9 HOUR)")
        Executar("INSERT INTO `os_conclusao_dec_fec` (`protocolo`, `sub_protocolo`, `nome_dec_fec_causa`) VALUES (12010, 1, 'PARTN CAUSA')")
        Dim frm As New frmExportacaoManobras
        frm.Show()
        Try
            ' The save dialog and the private Exportar method are reached by reflection. Setting
            ' the dialog's FileName and calling Exportar directly does what the button does,
            ' without showing the dialog.
            Dim dlgArquivo As SaveFileDialog = GetType(frmExportacaoManobras).GetField("SaveFileDialog1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
            Dim metExportar As Reflection.MethodInfo = GetType(frmExportacaoManobras).GetMethod("Exportar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' O que o botão Exportar faz depois que o arquivo é escolhido.
            frm.dtpInicio.Value = Date.Today.AddYears(-5)
            frm.dtpFim.Value = Date.Today.AddYears(-5)
            ' A day five years back has no orders, so the export must stop with this message.
            Assert.Equal("Nenhum registro encontrado para o período selecionado.|", ResponderMensagens(Sub() metExportar.Invoke(frm, Nothing)))
            frm.dtpInicio.Value = Date.Today
            frm.dtpFim.Value = Date.Today
            dlgArquivo.FileName = strArquivo
            Assert.StartsWith("Exportação concluída com sucesso!", ResponderMensagens(Sub() metExportar.Invoke(frm, Nothing)))
            Using fsArquivo As IO.FileStream = IO.File.OpenRead(strArquivo)
                Dim wbPlanilha As New NPOI.XSSF.UserModel.XSSFWorkbook(fsArquivo)
                Dim wsPlanilha = wbPlanilha.GetSheet("Relatório Manobras")
                ' Row 0 is the header. LastRowNum is the zero-based index of the last row, so
                ' Range(1, LastRowNum) visits exactly the data rows. The test's row is found by
                ' 12010 in column 2.
                Dim linha = Enumerable.Range(1, wsPlanilha.LastRowNum).Select(Function(n) wsPlanilha.GetRow(n)).Single(Function(r) r.GetCell(2).ToString = "12010")
                Assert.Equal("Chave|Tempo Manobra|Causa", String.Join("|", {1, 9, 27}.Select(Function(n) wsPlanilha.GetRow(0).GetCell(n).ToString)))
                ' Column 1 shows the unit's disconnector 12010. The expected 01:00:00 equals the
                ' hour from the 08:00 opening to the 09:00 values. The 08:30 arrival and the 09:10
                ' end would give other values.
                Assert.Equal("12010|01:00:00|PARTN CAUSA", String.Join("|", {1, 9, 27}.Select(Function(n) linha.GetCell(n).ToString)))
            End Using
        Finally
            frm.Close()
            Executar("DELETE FROM `os_conclusao_dec_fec` WHERE `protocolo` = 12010")
            Executar("DELETE FROM `os` WHERE `id_uc` = 12010")
            Executar("DELETE FROM `uc` WHERE `id` = 12010")
        End Try
    End Sub

    <Fact>
    Public Sub TransferenciaLogradouro_PassaAsUnidadesParaOutraRua()
        Executar("REPLACE INTO `logra_rua` (`id`, `descricao`) VALUES (12001, 'PARTN RUA A'), (12002, 'PARTN RUA B')")
        ' Unit 12020 has street A only as its address. Unit 12021 has street A only as its
        ' delivery address. So the transfer from A must change a different column in each.
        Executar("REPLACE INTO `uc` (`id`, `nome`, `id_endereco`, `endereco`, `id_endereco_entrega`, `endereco_entrega`) VALUES " &
                 "(12020, 'PARTN UC 1', 12001, 'PARTN RUA A', 0, NULL), (12021, 'PARTN UC 2', 12002, 'PARTN RUA B', 12001, 'PARTN RUA A')")
        Dim frm As New frmFerramentasTransferenciaEndereco
        frm.Show()
        Try
            frm.txtCodigoOrigem.Text = "12001"
            frm.txtCodigoDestino.Text = "12999"
            ' Code 12999 matches no street, so the destination label stays empty.
            Assert.Equal("PARTN RUA A|", frm.lblDescricaoOrigem.Text & "|" & frm.lblDescricaoDestino.Text)
            Assert.Equal("Informe o código do logradouro de destino!|", ResponderMensagens(Sub() frm.btTransferir.PerformClick()))
            frm.txtCodigoDestino.Text = "12001"
            Assert.Equal("O logradouro de destino deve ser outro!|", ResponderMensagens(Sub() frm.btTransferir.PerformClick()))
            frm.txtCodigoDestino.Text = "12002"
            ' Both units count, one through its address and one through its delivery address.
            Assert.EndsWith("2 unidade(s) consumidora(s) transferida(s).|", ResponderMensagens(Sub() frm.btTransferir.PerformClick()))
            ' CONCAT_WS keeps the empty delivery text of 12020, hence the trailing space in "0 ".
            ' Both address columns of 12021 now point to street B.
            Assert.Equal("12002 PARTN RUA B 0 |12002 PARTN RUA B 12002 PARTN RUA B", Valor("SELECT GROUP_CONCAT(CONCAT_WS(' ', `id_endereco`, `endereco`, `id_endereco_entrega`, IFNULL(`endereco_entrega`, '')) ORDER BY `id` SEPARATOR '|') FROM `uc` WHERE `id` IN (12020, 12021)"))
        Finally
            frm.Close()
            Executar("DELETE FROM `uc` WHERE `id` IN (12020, 12021)")
            Executar("DELETE FROM `logra_rua` WHERE `id` IN (12001, 12002)")
        End Try
    End Sub

    <Fact>
    Public Sub ReligacaoAutomatica_GeraOSDaUnidadeSuspensaComFaturaPaga()
        Dim strCodigo As String = classPrincipal.GetConfig("cod.class.susp.inad", "")
        ' The same cleanup list runs before and after the test, from child tables to `uc`.
        Dim strApagar As String() = {"DELETE FROM `os_historico` WHERE `id_uc` IN (12030, 12031)", "DELETE FROM `os_corte_nf` WHERE `id_uc` IN (12030, 12031)",
                                     "DELETE FROM `os` WHERE `id_uc` IN (12030, 12031)", "DELETE FROM `uc` WHERE `id` IN (12030, 12031)",
                                     "DELETE FROM `fatwin`.`concorte` WHERE `numnf` IN (12030, 12031)"}
        Array.ForEach(strApagar, AddressOf Executar)
        Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `situacao`, `regiao`) VALUES (12030, 12030, 'PARTN RELIGA', '01201212030', 'C', 'U'), (12031, 12031, 'PARTN DEVENDO', '01201212031', 'C', 'U')")
        Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `data`, `data_conclusao`) VALUES (12030, 1, 12030, '" & strCodigo & "', NOW(), NOW()), (12031, 1, 12031, '" & strCodigo & "', NOW(), NOW())")
        ' Each suspended unit is tied to one invoice. That invoice is paid ("P") for 12030 and
        ' still open ("E") for 12031.
        Executar("INSERT INTO `os_corte_nf` (`id`, `id_sub`, `id_uc`, `numero_nf`, `mesano`) VALUES (12030, 1, 12030, 12030, '01/2026'), (12031, 1, 12031, 12031, '01/2026')")
        Executar("INSERT INTO `fatwin`.`concorte` (`numnf`, `mesano`, `sit`) VALUES (12030, '01/2026', 'P'), (12031, '01/2026', 'E')")
        Dim frm As New frmReligacaoAutomatica
        frm.Show()
        Try
            frm.Pesquisar()
            ' Só a unidade cujas faturas da suspensão estão pagas.
            Dim strUnidades = Function() String.Join(",", frm.lvUnidades.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).Where(Function(t) t.StartsWith("1203")))
            Assert.Equal("12030", strUnidades())
            For Each i As ListViewItem In frm.lvUnidades.Items
                i.Checked = i.Text = "12030"
            Next
            ResponderMensagens(Sub() frm.btGerarOS.PerformClick())
            ' The reconnection order uses service code 30.02.01 and takes its requester from the
            ' unit name.
            Assert.Equal("PARTN RELIGA|U|Incluída", Valor("SELECT CONCAT_WS('|', `solicitante`, `ti`, `status`) FROM `os` WHERE `id_uc` = 12030 AND `id_class_comercial` = '30.02.01'"))
            ' Com a religação aberta, a unidade sai da lista.
            frm.Pesquisar()
            Assert.Equal("", strUnidades())
        Finally
            frm.Close()
            Array.ForEach(strApagar, AddressOf Executar)
        End Try
    End Sub

    <Fact>
    Public Sub EspelhoMedidor_MostraOsMedidoresDoNumero()
        ' REPLACE sets both meters to known values even if the ids already exist.
        Executar("REPLACE INTO `" & classPrincipal.strBD_Medicao & "`.`medidor` (`id`, `numero`, `modelo`) VALUES (12001, 'PN12001', 'PARTN MODELO'), (12002, 'PN12002', 'PARTN MODELO')")
        Dim frm As New frmEspelhoTabelaMedidor
        frm.Show()
        Try
            ' "PN1200" matches both numbers, so the search works on the start of the number.
            ' "PN129" below matches neither.
            frm.txtNumero.Text = "PN1200"
            frm.btPesquisar.PerformClick()
            Assert.Equal("PN12001|PN12002", String.Join("|", frm.dgvMedidores.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("numero").Value)))
            frm.txtNumero.Text = "PN129"
            frm.btPesquisar.PerformClick()
            Assert.Equal("Registro(s): 0", frm.lblQuantidade.Text)
        Finally
            frm.Close()
            Executar("DELETE FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` WHERE `id` IN (12001, 12002)")
        End Try
    End Sub

    <Fact>
    Public Sub ConfiguracoesProxy_GravaNoRegistroEReabreComOsDados()
        Dim strChave As String = "HKEY_CURRENT_USER\Software\New Service System\" & classPrincipal.strNomeSistema & "\Proxy"
        ' The five previous values are kept in this order, with Nothing when a value is absent, so
        ' the Finally can restore each one exactly.
        Dim strAnteriores As String() = {"ProxyAtivo", "ProxyHostname", "ProxyPort", "ProxyUsername", "ProxyPassword"}.Select(Function(n) CStr(Microsoft.Win32.Registry.GetValue(strChave, n, Nothing))).ToArray
        Dim frmDono As New Form
        frmDono.Show()
        Try
            Dim frm As New frmConfiguracoesProxy
            frm.Show(frmDono)
            frm.chkAtivarProxy.Checked = True
            frm.txtHost.Text = ""
            Assert.Equal("Por favor, digite o endereço do proxy!|", ResponderMensagens(Sub() frm.btSalvar.PerformClick()))
            frm.txtHost.Text = "proxy12000.localhost"
            frm.txtPort.Text = "3128"
            frm.txtUser.Text = "partn"
            frm.txtPass.Text = "segredo12000"
            Assert.Equal("Dados gravados com sucesso!|", ResponderMensagens(Sub() frm.btSalvar.PerformClick()))
            frm.Close()
            ' The password written to the registry differs from what was typed. The reopened form
            ' below still shows the typed text.
            Assert.NotEqual("segredo12000", CStr(Microsoft.Win32.Registry.GetValue(strChave, "ProxyPassword", "")))

            frm = New frmConfiguracoesProxy
            frm.Show(frmDono)
            Assert.Equal("True|proxy12000.localhost|3128|partn|segredo12000", String.Join("|", {frm.chkAtivarProxy.Checked.ToString, frm.txtHost.Text, frm.txtPort.Text, frm.txtUser.Text, frm.txtPass.Text}))
            frm.Close()
        Finally
            frmDono.Close()
            ' Substring(18) removes "HKEY_CURRENT_USER\", whose 18 characters are 17 letters and
            ' underscores plus the backslash. What remains is the subkey path under CurrentUser.
            Dim regProxy As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strChave.Substring(18))
            For n As Integer = 0 To strAnteriores.Length - 1
                ' This name list must stay in the same order as the one used to read
                ' strAnteriores.
                Dim strNome As String = {"ProxyAtivo", "ProxyHostname", "ProxyPort", "ProxyUsername", "ProxyPassword"}(n)
                If strAnteriores(n) Is Nothing Then regProxy.DeleteValue(strNome, False) Else regProxy.SetValue(strNome, strAnteriores(n))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub CadastroLogradouroPeloCep_AbreNoLogradouroOuNumNovoPreenchido()
        Executar("REPLACE INTO `logra_rua` (`id`, `descricao`, `cep`) VALUES (12003, 'PARTN RUA CEP', '12000-003')")
        Try
            ' The arguments are a CEP, a street id and a description. With id 0, the form opens as
            ' a new street filled in from the CEP and description.
            Dim frm As New Cep_Nss.Frm_Cadastro_Logradouro("12000-999", 0, "PARTN RUA NOVA")
            frm.Show()
            ' Find searches nested controls too. The description field comes first and the CEP
            ' field second, so the joined text has that order.
            Dim txtCampos = frm.Controls.Find("txtdescricao", True).Concat(frm.Controls.Find("txtcep", True)).ToList
            Assert.Equal("PARTN RUA NOVA|12000-999", String.Join("|", txtCampos.Select(Function(c) c.Text)))
            frm.Close()
            ' With an existing id and empty text, the form loads the stored street instead.
            frm = New Cep_Nss.Frm_Cadastro_Logradouro("", 12003, "")
            frm.Show()
            txtCampos = frm.Controls.Find("txtdescricao", True).Concat(frm.Controls.Find("txtcep", True)).ToList
            Assert.Equal("PARTN RUA CEP|12000-003", String.Join("|", txtCampos.Select(Function(c) c.Text)))
            frm.Close()
        Finally
            Executar("DELETE FROM `logra_rua` WHERE `id` = 12003")
        End Try
    End Sub

    ''' <summary>
    ''' Each inner array becomes one row of an .xls sheet named "Medidores". Double values become
    ''' numeric cells and anything else goes in as text, so an Integer would be written as a string.
    ''' </summary>
    Private Shared Sub GravarPlanilha(ByVal pArquivo As String, ByVal ParamArray pLinhas()() As Object)
        Dim wbPlanilha As New NPOI.HSSF.UserModel.HSSFWorkbook
        Dim wsPlanilha = wbPlanilha.CreateSheet("Medidores")
        For intLinha As Integer = 0 To pLinhas.Length - 1
            Dim rowLinha = wsPlanilha.CreateRow(intLinha)
            For intColuna As Integer = 0 To pLinhas(intLinha).Length - 1
                If TypeOf pLinhas(intLinha)(intColuna) Is Double Then rowLinha.CreateCell(intColuna).SetCellValue(CDbl(pLinhas(intLinha)(intColuna))) Else rowLinha.CreateCell(intColuna).SetCellValue(CStr(pLinhas(intLinha)(intColuna)))
            Next
        Next
        Using fsArquivo As IO.FileStream = IO.File.Create(pArquivo)
            wbPlanilha.Write(fsArquivo)
        End Using
    End Sub

    <Fact>
    Public Sub ImportaMedidores_DaTelaDeTestesGravaOsNumerosNovos()
        Dim strMedidor As String = "`" & classPrincipal.strBD_Medicao & "`.`medidor`"
        Dim strArquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "partn_12000.xls")
        ' The LIKE pattern covers the three numbers used here, PN12010 to PN12012.
        Executar("DELETE FROM " & strMedidor & " WHERE `numero` LIKE 'PN1201%'")
        Executar("INSERT INTO " & strMedidor & " (`id`, `numero`, `modelo`) VALUES (12012, 'PN12012', 'ANTIGO')")
        Dim frmTeste As New frmTestes
        frmTeste.Show()
        Try
            frmTeste.Button23.PerformClick()
            Dim frm As frmImportaMedidores = Application.OpenForms.OfType(Of frmImportaMedidores).Single
            GravarPlanilha(strArquivo, {"numero", "cor"}, {"PN12010", "azul"})
            frm.txtArquivo.Text = strArquivo
            ' A header naming a column the meter table lacks rejects the whole file.
            Assert.Equal("A coluna ""cor"" da planilha não existe na tabela de medidores!|", ResponderMensagens(Sub() frm.btImportar.PerformClick()))
            ' PN12012 already exists, so of the three rows only two are new.
            GravarPlanilha(strArquivo, {"numero", "modelo", "const_kwh"}, {"PN12010", "M1", 1.5}, {"PN12011", "M2", 2.0}, {"PN12012", "NOVO", 1.0})
            Assert.Equal("2 medidor(es) importado(s)." & vbNewLine & "1 já cadastrado(s).|", ResponderMensagens(Sub() frm.btImportar.PerformClick()))
            ' PN12012 keeps its model ANTIGO, so existing meters are left as they were. The
            ' constants print as stored, 1.5 and 2.
            Assert.Equal("PN12010 M1 1.5,PN12011 M2 2,PN12012 ANTIGO 1", Valor("SELECT GROUP_CONCAT(CONCAT(`numero`, ' ', `modelo`, ' ', `const_kwh`) ORDER BY `numero`) FROM " & strMedidor & " WHERE `numero` LIKE 'PN1201%'"))
        Finally
            frmTeste.Close()
            Executar("DELETE FROM " & strMedidor & " WHERE `numero` LIKE 'PN1201%'")
            IO.File.Delete(strArquivo)
        End Try
    End Sub

    <Fact>
    Public Sub SolicitacaoMedidor_ContaAsOrdensAbertasQueInstalamMedidor()
        Executar("DELETE FROM `os` WHERE `id_uc` = 12040")
        ' There are four orders on the same unit. Two are open with service 30.01 and 30.10. One
        ' 30.10 is already concluded. One open order has service 30.03.
        Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `tipo_fase`, `data`, `data_conclusao`) VALUES " &
                 "(12040, 1, 12040, '30.01', 'MONO', NOW(), NULL), (12040, 2, 12040, '30.10', 'TRI', NOW(), NULL), (12040, 3, 12040, '30.10', 'TRI', NOW(), NOW()), (12040, 4, 12040, '30.03', 'MONO', NOW(), NULL)")
        Dim frm As New frmSolicitacaoMedidor
        frm.Show()
        Try
            ' A start date after the end date is refused before any search.
            frm.dtpInicio.Value = Today.AddDays(1)
            Assert.Equal("A data inicial não pode ser maior que a data final!|", ResponderMensagens(Sub() frm.btPesquisar.PerformClick()))
            frm.dtpInicio.Value = Today
            frm.btPesquisar.PerformClick()
            Dim strOrdens = frm.dgvOrdens.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells("UC").Value.ToString = "12040").Select(Function(r) r.Cells("Serviço").Value & " " & r.Cells("Fase").Value)
            ' Only the open 30.01 and 30.10 orders are listed. The output is sorted so the grid's
            ' row order does not matter.
            Assert.Equal("30.01 MONO|30.10 TRI", String.Join("|", strOrdens.OrderBy(Function(s) s)))
        Finally
            frm.Close()
            Executar("DELETE FROM `os` WHERE `id_uc` = 12040")
        End Try
    End Sub

    ''' <summary>As linhas 12100 das tentativas da tela de testes; pCriar: cria de novo.</summary>
    Private Shared Sub LinhasTelaDeTestes(ByVal pCriar As Boolean)
        ' Deleting always comes first, so a run that stopped before its cleanup does not break the
        ' INSERTs. With pCriar False, the method only cleans up.
        For Each strTabela As String In {"consumidor", "uc", "reclamante", "uc_nova_ligacao"}
            Executar("DELETE FROM `" & strTabela & "` WHERE `id` = 12100")
        Next
        Executar("DELETE FROM `convenios_taxas_diversos` WHERE `id_uc` = 12100 OR `id_codigo` IN ('12101', '12102')")
        Executar("DELETE FROM `os` WHERE `id` = 12100")
        Executar("DELETE FROM `ordem_servico_agrupamento` WHERE `protocolo_mae` = 12100")
        Executar("DELETE FROM `" & classPrincipal.strBD_Medicao & "`.`tipo_padrao_medicao` WHERE `id` = 12100")
        ' The capital-share settings are removed as well, so the plain INSERT in the capital-share
        ' test does not meet existing keys.
        Executar("DELETE FROM `configuracoes` WHERE `nome` IN ('cooperativa.CapitalSocial.Geração.Fatwin.codigo', 'cooperativa.CapitalSocial.Distribuição.Fatwin.codigo', " &
                 "'cooperativa.CapitalSocial.Geração.PF', 'cooperativa.CapitalSocial.Distribuição.PF', 'cooperativa.CapitalSocial.Geração.PJ')")
        If Not pCriar Then Exit Sub
        Executar("INSERT INTO `consumidor` (`id`, `nome`, `cpf_cnpj`, `matricula`, `data_cadastro`) VALUES (12100, 'PARTN SOCIO', '121.000.000-00', 12100, NOW())")
        Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `situacao`, `rota`, `sequencia`, `numero_medidor`, `tipo`) VALUES (12100, 12100, 'PARTN UC 12100', '01201212100', 'L', '0012', 1, 'PN12100', 'F')")
        Executar("INSERT INTO `reclamante` (`id`, `nome`, `cpf_cnpj`, `cidade`) VALUES (12100, 'PARTN RECLAMANTE', '121.000.000-01', 'CIDADE N')")
        Executar("INSERT INTO `uc_nova_ligacao` (`id`, `nome`, `doacao`, `protocolo`) VALUES (12100, 'PARTN DOADOR', 'S', 12100)")
        Executar("INSERT INTO `convenios_taxas_diversos` (`id_uc`, `id_codigo`, `descricao`, `valor`) VALUES (12100, '903012100', 'PARTN CONVENIO', 25.5)")
        ' The order 12100-1 is the one the damage-claim button opens further on.
        Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_consumidor`, `id_class_comercial`, `solicitante`, `data`) VALUES (12100, 1, 12100, 12100, '20.08', 'PARTN SOLICITANTE', NOW())")
        Executar("INSERT INTO `" & classPrincipal.strBD_Medicao & "`.`tipo_padrao_medicao` (`id`, `descricao`) VALUES (12100, 'PARTN PADRAO')")
        ' Two orders are grouped under 12100-1, which the grouping grid reports as 2.
        Executar("INSERT INTO `ordem_servico_agrupamento` (`protocolo_mae`, `sub_mae`, `protocolo_agrupado`, `sub_agrupado`) VALUES (12100, 1, 12101, 1), (12100, 1, 12102, 1)")
    End Sub

    ''' <summary>O texto do relatório aberto por último (pTitulo), que fecha.</summary>
    Private Shared Function TextoRelatorio(ByVal pTitulo As String) As String
        ' Open forms are listed in opening order, so Last is the most recent report. Its title
        ' must match pTitulo.
        Dim frmRel As Apoio.UI.frmRelatorio = Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last
        Assert.Equal(pTitulo, frmRel.Text)
        Dim strArquivo As String = IO.Path.GetTempFileName
        ' The report is exported as plain text to a temporary file. The file is read and deleted
        ' before returning.
        frmRel.cryRpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Text, strArquivo)
        frmRel.Close()
        Dim strTexto As String = IO.File.ReadAllText(strArquivo)
        IO.File.Delete(strArquivo)
        Return strTexto
    End Function

    <Fact>
    Public Sub TelaDeTestes_ImprimePesquisaEAbreAsTelasDosSeusBotoes()
        LinhasTelaDeTestes(True)
        Dim oPrincipal As New frmPrincipal
        ' The screen is opened through the main form's menu item, not created directly.
        Dim frm As frmTestes = CadastroTests.Abrir(Of frmTestes)(oPrincipal, oPrincipal.TestesToolStripMenuItem)
        Try
            Assert.Equal("|", frm.tsslblPerc.Text & "|" & frm.tsslblInfo.Text)
            ' Button25 shows DateAndTime.Timer, the seconds since midnight. If the clock reads
            ' 36000.5, the number shown must lie between 35940.5 and 36000.5.
            Assert.InRange(CDbl(ResponderMensagens(Sub() frm.Button25.PerformClick()).TrimEnd("|"c)), DateAndTime.Timer - 60, DateAndTime.Timer)

            frm.Button26.PerformClick()
            Assert.Contains("PARTN DOADOR", TextoRelatorio("Termo de Doação de Materiais"))
            frm.Button27.PerformClick()
            ' The regex expects the unit's zlc and member name, the agreement value 25,50 with a
            ' comma decimal, then its code and description, each followed by " | ".
            Assert.Matches("01201212100 \| PARTN SOCIO .*\| 25,50 \|.*903012100 \| PARTN CONVENIO", TextoRelatorio("PEDIDO DE AUTORIZAÇÃO"))
            ' Imp UC está desabilitado no designer: roda o que o botão faz.
            Dim metImpUC As Reflection.MethodInfo = GetType(frmTestes).GetMethod("Button11_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            frm.txtCodigoUC.Text = "12199"
            Assert.Equal("Sem registros para imprimir!|", ResponderMensagens(Sub() metImpUC.Invoke(frm, {frm.Button11, EventArgs.Empty})))
            frm.txtCodigoUC.Text = "12100"
            ' Reflection calls the handler exactly as the disabled button would, with the button
            ' as sender.
            metImpUC.Invoke(frm, {frm.Button11, EventArgs.Empty})
            Assert.Contains("PARTN UC 12100", TextoRelatorio("Unidade Consumidora 12100"))

            ' A pesquisa com UNION lista consumidores e reclamantes e devolve o escolhido.
            frm.Button29.PerformClick()
            Dim frmPesquisa As Apoio.UI.frmPesquisaSimples = frm.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples).Single
            ' The criterion is the shared prefix of both CPFs, ending in -00 and -01, so it
            ' matches the member and the claimant.
            frmPesquisa.txtCriterios.Text = "121.000.000-0"
            frmPesquisa.btPesquisar.PerformClick()
            ' Cells 1, 12 and 10 give the name, a type letter (R for claimant, C for consumer) and
            ' the city. The member has no city, hence the trailing space.
            Assert.Equal("PARTN RECLAMANTE R CIDADE N|PARTN SOCIO C ", String.Join("|", frmPesquisa.dtgResultado.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & " " & r.Cells(12).Value & " " & r.Cells(10).Value)))
            frmPesquisa.dtgResultado.CurrentCell = frmPesquisa.dtgResultado.Rows(0).Cells(0)
            Assert.Equal("Reclamante 12100 - PARTN RECLAMANTE - 121.000.000-01|", ResponderMensagens(Sub()
                                                                                                      ' DoEvents lets the chosen result be processed
                                                                                                      ' before the helper's timer is disposed. The box it
                                                                                                      ' raises is then answered and recorded.
                                                                                                      frmPesquisa.RetornarResultado()
                                                                                                      Application.DoEvents()
                                                                                                  End Sub))

            ' temp_agrupa e Imp Padronizacao mostram as suas linhas numa janela de resultado.
            Dim dgvResultado = Function(pBotao As Button) As DataGridView
                                   ' Each button opens a new result window, so the newest one is
                                   ' read. Only its first tab's grid is used.
                                   pBotao.PerformClick()
                                   Return Application.OpenForms.OfType(Of Apoio.UI.frmResultado).Last.tabResultado.TabPages(0).Controls.OfType(Of DataGridView).Single
                               End Function
            Assert.Equal("2", dgvResultado(frm.Button30).Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("protocolo_mae").Value.ToString = "12100").Cells("agrupadas").Value.ToString)
            Assert.Contains("PARTN PADRAO", dgvResultado(frm.Button28).Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("descricao").Value.ToString))

            ' Novo Dano Elétrico abre a reclamação da ordem informada.
            Assert.Equal("Ordem de serviço 0-0 não localizada.|", ResponderMensagens(Sub() frm.btnNovoDanoEletrico.PerformClick()))
            frm.TextBox1.Text = "12100"
            frm.TextBox2.Text = "1"
            frm.btnNovoDanoEletrico.PerformClick()
            Dim frmDano As frmOrdemServicoVisualizacaoDanoEletrico = Application.OpenForms.OfType(Of frmOrdemServicoVisualizacaoDanoEletrico).Last
            Assert.Equal("PARTN SOLICITANTE", frmDano.txtSolicitante.Text)
        Finally
            ' The forms are copied to a list before disposal, because disposing a form removes it
            ' from Application.OpenForms during the loop.
            For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(t) TypeOf t Is frmOrdemServicoVisualizacaoDanoEletrico OrElse TypeOf t Is Apoio.UI.frmResultado).ToList
                f.Dispose()
            Next
            frm.Close()
            oPrincipal.Dispose()
            LinhasTelaDeTestes(False)
        End Try
    End Sub

    <Fact>
    Public Sub TelaDeTestes_LancaOCapitalSocialEGravaOXmlDeLeitura()
        LinhasTelaDeTestes(True)
        ' The PF amounts are given as 10 and "5,5". The second one must be stored as 5.50. The PJ
        ' amount of 99 should not appear among the expected values.
        Executar("INSERT INTO `configuracoes` (`nome`, `valor`) VALUES ('cooperativa.CapitalSocial.Geração.Fatwin.codigo', '12101'), ('cooperativa.CapitalSocial.Distribuição.Fatwin.codigo', '12102'), " &
                 "('cooperativa.CapitalSocial.Geração.PF', '10'), ('cooperativa.CapitalSocial.Distribuição.PF', '5,5'), ('cooperativa.CapitalSocial.Geração.PJ', '99')")
        Dim strPasta As String = IO.Path.Combine(IO.Path.GetTempPath, "partn_12100")
        IO.Directory.CreateDirectory(strPasta)
        Dim frm As New frmTestes
        frm.Show()
        Try
            ' Cada sócio novo recebe o capital social uma vez, no mês seguinte ao do faturamento.
            Dim datMes As Date = CDate("01/" & classPrincipal.GetConfig("mes.ano.faturamento", "", classPrincipal.strBD_FatWin)).AddMonths(1)
            Assert.Equal("Concluído!|", ResponderMensagens(Sub() frm.btnInsereCapitalSocial.PerformClick()))
            ' A second run must not add more rows. The single line per code checked below shows
            ' the share was charged once.
            ResponderMensagens(Sub() frm.btnInsereCapitalSocial.PerformClick())
            Assert.Equal("12101 10.00 " & Format(datMes, "MM/yyyy") & " " & Format(datMes.AddMonths(1).AddDays(-1), "yyyy-MM-dd") & "|12102 5.50",
                         Valor("SELECT GROUP_CONCAT(CONCAT_WS(' ', `id_codigo`, `valor`, IF(`id_codigo` = '12101', CONCAT_WS(' ', `referencia`, `data_termino`), NULL)) ORDER BY `id_codigo` SEPARATOR '|') FROM `convenios_taxas_diversos` WHERE `id_uc` = 12100 AND `id_codigo` IN ('12101', '12102')"))
            Assert.Equal("100%", frm.tsslblPerc.Text)

            ' O que XML APP Leitura faz depois que a pasta é escolhida.
            Dim metGravar As Reflection.MethodInfo = GetType(frmTestes).GetMethod("GravarXmlAppLeitura", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Calling the private method with the folder skips the folder dialog. The message ends
            ' with the quoted file name.
            Assert.EndsWith("app_leitura.xml"" gravado!|", ResponderMensagens(Sub() metGravar.Invoke(frm, {strPasta})))
            Dim xmlLeitura As New Xml.XmlDocument
            xmlLeitura.Load(IO.Path.Combine(strPasta, "app_leitura.xml"))
            ' The unit's node is chosen by its id child element, and the zlc, route, sequence and
            ' meter number must come out as inserted.
            Assert.Equal("01201212100 0012 1 PN12100", String.Join(" ", {"zlc", "rota", "sequencia", "numero_medidor"}.Select(Function(n) xmlLeitura.SelectSingleNode("/leitura/uc[id='12100']/" & n).InnerText)))
        Finally
            frm.Close()
            LinhasTelaDeTestes(False)
            IO.Directory.Delete(strPasta, True)
        End Try
    End Sub

End Class
