' Routes the main form's menu items and toolbar buttons to the registration, report, tool and
' commercial service screens, and polls the database for pending ombudsman forwards. Most handlers
' build a new form on every click and show it modeless with the main form as owner, so repeated
' clicks open separate copies. Several toolbar buttons call PerformClick on a menu item, so the
' button and the menu item share one handler. The project control and ombudsman control entries
' instead reuse one existing form object, showing, restoring or raising it. The notification timer
' queries MySQL and keeps the popup it opens in the ifrmNotificacao field, so later ticks can tell
' whether one is already on screen.
Imports ADODB
Imports Modulos

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'DECLARAÇÕES DE COMPONENTES DO MENU'

    'FIM DECLARAÇÕES DE COMPONENTES DO MENU'

    'DECLARAÇÕES DE SUB-PROCEDIMENTOS DO MENU'

    Private Sub MenuRelatoriosIndicadoresReligacoesUrgencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRelatoriosIndicadoresReligacoesUrgencia.Click
        ' Passing TipoOS.ReligacaoUrgencia to the constructor makes this indicators form work on
        ' urgent reconnection orders; the form class takes the order type as a constructor
        ' argument.
        Dim frmISavoasurgente As New frmRelatorioIndicadores3001e300202(frmRelatorioIndicadores3001e300202.TipoOS.ReligacaoUrgencia)
        ' Show(Me) is modeless and makes the main form the owner, so the report stays above the
        ' main window and is minimized and closed with it; the handler returns at once without
        ' waiting for the report.
        frmISavoasurgente.Show(Me)
    End Sub

    Private Sub NacionalidadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NacionalidadeToolStripMenuItem.Click
        ' A new instance is created on each click, so choosing the menu twice gives two
        ' independent nationality registration windows.
        Dim u As New Cadastro.UI.frmCadastroNacionalidade
        u.Show(Me)
    End Sub

    Private Sub AtendimentoComercialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AtendimentoComercialToolStripMenuItem.Click
        Dim nr As New frmRelatorioAnexo3QualidadeAtendimento
        nr.Show(Me)
    End Sub

    Private Sub MenuRelatoriosCadastrosAdesaoConvenios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRelatoriosCadastrosAdesaoConvenios.Click
        Dim nr As New frmRelAdesaoConvenio
        nr.Show(Me)
    End Sub

    Private Sub MenuCadastroTransferenciaLogradouro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastroTransferenciaLogradouro.Click
        Dim frmISTF As New frmFerramentasTransferenciaEndereco
        frmISTF.Show(Me)
    End Sub

    Private Sub RessarcimentoDanosElétricosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RessarcimentoDanosElétricosToolStripMenuItem.Click
        Dim ifrmISRDE As New frmRelRessarcimento
        ifrmISRDE.Show(Me)
    End Sub

    Private Sub MuncípioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MuncípioToolStripMenuItem.Click
        ' The Município, Distrito, Bairro and Rua items each open their own address registration
        ' form from Cadastro.UI, always as a new window.
        Dim frmICM As New Cadastro.UI.frmCadastroLograCidade
        frmICM.Show(Me)
    End Sub

    Private Sub DistritoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistritoToolStripMenuItem.Click
        Dim frmICD As New Cadastro.UI.frmCadastroLograDistrito
        frmICD.Show(Me)
    End Sub

    Private Sub BairroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BairroToolStripMenuItem.Click
        Dim frmICB As New Cadastro.UI.frmCadastroLograBairro
        frmICB.Show(Me)
    End Sub

    Private Sub RuaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RuaToolStripMenuItem.Click
        Dim frmICR As New Cadastro.UI.frmCadastroLograRua
        frmICR.Show(Me)
    End Sub

    ''' <summary>
    ''' This item and ReligaçãoAutomáticaToolStripMenuItem both open frmReligacaoAutomatica; the
    ''' toolbar button btReligacaoAutomatica forwards to the other item, not this one.
    ''' </summary>
    Private Sub AutoreligaçãoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AutoreligaçãoToolStripMenuItem.Click
        Dim IFrmReligA As New frmReligacaoAutomatica
        IFrmReligA.Show(Me)
    End Sub

    Private Sub ReligaçãoAutomáticaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReligaçãoAutomáticaToolStripMenuItem.Click
        Dim IFrmReligA As New frmReligacaoAutomatica
        IFrmReligA.Show(Me)
    End Sub

    Private Sub SuspensaoAutomaticaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuspensaoAutomaticaToolStripMenuItem.Click
        Dim IFrmSuspenA As New frmSuspencaoAutomatica
        IFrmSuspenA.Show(Me)
    End Sub

    Private Sub MenuFerramentasSolicitacaoMedidores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFerramentasSolicitacaoMedidores.Click
        Dim ifrmSM As New frmSolicitacaoMedidor
        ifrmSM.Show(Me)
    End Sub

    Private Sub LocalVotacaoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocalVotacaoToolStripMenuItem.Click
        ' The constructor always receives 0 and 0 from this menu item.
        Dim frmLV As New Cadastro.UI.frmCadastroLocalVotacao(0, 0)
        frmLV.Show(Me)
    End Sub

    Private Sub TransformadorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransformadorToolStripMenuItem.Click
        ' The transformer registration is always opened with 0 as its constructor argument from
        ' this menu.
        Dim frmICDT As New Medicao.UI.frmCadastroTransformador(0)
        frmICDT.Show(Me)
    End Sub

    Private Sub MedidoresLidadosDesligadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MedidoresLidadosDesligadosToolStripMenuItem.Click
        Dim frmIRMINR As New Medicao.UI.frmRelMedidoresInstaladosRetirados
        frmIRMINR.Show(Me)
    End Sub

    Private Sub btControleProjeto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btControleProjeto.Click
        ' PerformClick raises the menu item's Click event, so the button goes through the same
        ' show, restore or raise logic as the menu entry below instead of repeating it.
        MenuAtendimentoComercialControleDeProjetos.PerformClick()
    End Sub

    Private Sub ControleDeProjetosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAtendimentoComercialControleDeProjetos.Click
        ' frmControleProjeto is used directly, not created with New, so the menu item and the
        ' button share one window; a click shows it, restores it or raises it, and never opens a
        ' second copy.
        If frmControleProjeto.Visible Then
            If frmControleProjeto.WindowState = FormWindowState.Minimized Then
                ' A minimized window is restored to Maximized, not to its earlier Normal size.
                frmControleProjeto.WindowState = FormWindowState.Maximized
            Else
                ' The window is already visible and not minimized, so it is only moved in front of
                ' other windows and its size and position are kept.
                frmControleProjeto.BringToFront()
            End If
        Else
            ' The window is not visible yet, so it is shown modeless with the main form as owner.
            frmControleProjeto.Show(Me)
        End If
    End Sub

    Private Sub MenuAjudaVisualizaHistoricoAtualizacoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAjudaVisualizaHistoricoAtualizacoes.Click
        Dim nr As New frmAjudaVisualizaHistoricoAtualizacao
        nr.Show(Me)
    End Sub

    Private Sub MenuAtendimentoComercialControleDeOuvidoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAtendimentoComercialControleDeOuvidoria.Click
        ' Follows the same pattern as project control, applied to the single frmControleOuvidoria
        ' object shared with btControleOuvidoria.
        If frmControleOuvidoria.Visible Then
            If frmControleOuvidoria.WindowState = FormWindowState.Minimized Then
                frmControleOuvidoria.WindowState = FormWindowState.Maximized
            Else
                frmControleOuvidoria.BringToFront()
            End If
        Else
            frmControleOuvidoria.Show(Me)
        End If
    End Sub

    Private Sub btControleOuvidoria_Click(sender As System.Object, e As System.EventArgs) Handles btControleOuvidoria.Click
        MenuAtendimentoComercialControleDeOuvidoria.PerformClick()
    End Sub

    ''' <summary>
    ''' On each tick, checks whether the logged-in user has ombudsman forwards waiting and opens a
    ''' notification popup when none is on screen.
    ''' </summary>
    Private Sub TimerNotificacao_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerNotificacaoOuvidoria.Tick
        Dim notificar As Boolean = False
        ' The cut-off time comes from classPrincipal.GetDataHoraMySQL rather than from Now, and is
        ' used below to decide which forwards are already due.
        Dim dataHora As Date = classPrincipal.GetDataHoraMySQL
        Dim sqlNotificar As String = ""
        Dim rsNotificar As Recordset = New Recordset
        ' With no database name configured, the whole check is skipped and no popup can appear.
        ' The name is also prefixed to each of the three tables the query reads.
        If classPrincipal.mySqlDataBase <> "" Then
            sqlNotificar = "SELECT `ouvidoria`.`id`, " & vbCrLf
            sqlNotificar += "      `ouvidoria`.`protocolo`,  " & vbCrLf
            sqlNotificar += "      `ouvidoria`.`protocolo_sub`,  " & vbCrLf
            sqlNotificar += "      `ouvidoria`.`descricao_classificacao_comercial`, " & vbCrLf
            sqlNotificar += "      `ouvidoria_encaminhamento`.`id` `id_encaminhamento`, " & vbCrLf
            sqlNotificar += "      `ouvidoria_encaminhamento`.`descricao_ouvidoria_usuario` " & vbCrLf
            sqlNotificar += "  FROM " & classPrincipal.mySqlDataBase & ".`ouvidoria_encaminhamento`, " & vbCrLf
            sqlNotificar += "       " & classPrincipal.mySqlDataBase & ".`ouvidoria_controle`, " & vbCrLf
            sqlNotificar += "       " & classPrincipal.mySqlDataBase & ".`ouvidoria` " & vbCrLf
            ' The three tables are joined in the WHERE clause: a forward matches a control row by
            ' both the control id and the ombudsman id, and the control row points to the
            ' ombudsman case.
            sqlNotificar += " WHERE `ouvidoria_controle`.`id` = `ouvidoria_encaminhamento`.`id_ouvidoria_controle` " & vbCrLf
            sqlNotificar += "   AND `ouvidoria_controle`.`id_ouvidoria` = `ouvidoria_encaminhamento`.`id_ouvidoria_controle_ouvidoria` " & vbCrLf
            sqlNotificar += "   AND `ouvidoria`.`id` = `ouvidoria_controle`.`id_ouvidoria` " & vbCrLf
            ' Only cases whose status_enc is 'PE' and whose forward is addressed to the current
            ' user's id count.
            sqlNotificar += "   AND `ouvidoria`.`status_enc` = 'PE' " & vbCrLf
            ' This piece has no vbCrLf, but its trailing space keeps the next AND separate in the
            ' SQL text.
            sqlNotificar += "   AND `ouvidoria_encaminhamento`.`id_ouvidoria_usuario` = " & classPrincipal.usuario.id & " "
            ' A forward with no data_notificacao is due at once; one with a value is due once that
            ' time is reached. Example: with dataHora at 14:05:00, a row at 14:00:00 matches and a
            ' row at 14:30:00 is left out until a tick at or after 14:30:00. The 24-hour
            ' yyyy-MM-dd HH:mm:ss format keeps the literal comparable as a datetime text.
            sqlNotificar += "   AND (`ouvidoria_encaminhamento`.`data_notificacao` IS NULL OR `ouvidoria_encaminhamento`.`data_notificacao` <= '" & Format(dataHora, "yyyy-MM-dd HH:mm:ss") & "') "
            ' If Consultar returns False, nothing is read and notificar stays False, so this tick
            ' shows no popup.
            If classMySQL.Consultar(sqlNotificar, rsNotificar, True, True) Then
                ' RecordCount is read only on an open recordset; a recordset that is not open is
                ' neither counted nor closed.
                If rsNotificar.State = ADODB.ObjectStateEnum.adStateOpen Then
                    ' Only the count is used: one matching row is enough, and the row values are
                    ' not read here.
                    If rsNotificar.RecordCount > 0 Then
                        ' Before the first notification the field is Nothing, and a new one is shown.
                        If ifrmNotificacao IsNot Nothing AndAlso ifrmNotificacao.Name = "frmNotificacaoOuvidoria" Then
                            ' An ombudsman popup already exists, so it is raised; the visibility
                            ' check below still decides whether a replacement is needed.
                            ifrmNotificacao.BringToFront()
                        Else
                            ' The field holds another kind of notification form, so a new
                            ' ombudsman popup is requested.
                            notificar = True
                        End If
                        ' Even an existing ombudsman popup is replaced once it is no longer
                        ' visible. Example: if the popup is on screen, notificar stays False; if
                        ' the user closed it and rows are still due, a new one is created on this
                        ' tick.
                        If ifrmNotificacao Is Nothing OrElse Not ifrmNotificacao.Visible Then
                            notificar = True
                        End If
                    End If

                    ' Closing happens only inside the open-state branch, which matches the check
                    ' above.
                    rsNotificar.Close()
                End If
            End If
            rsNotificar = Nothing
            ' The popup is created only after the recordset is released. The new instance replaces
            ' the reference in ifrmNotificacao, so later ticks test this one.
            If notificar Then
                ' The main form is passed to the popup's constructor; Show() itself is called
                ' without an owner.
                ifrmNotificacao = New classNotificacaoOuvidoria(Me)
                ifrmNotificacao.Show()
            End If
        End If
    End Sub

    Private Sub RelatorioControleAtendimentosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RelatorioControleAtendimentosToolStripMenuItem.Click
        Dim frmRCA As New frmRelatorioControleAtendimentos(True)
        frmRCA.Show(Me)
    End Sub

    Private Sub ModelosCartasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelosCartasToolStripMenuItem.Click
        Dim frmCMC As New Cadastro.UI.frmCadastroModeloCarta
        frmCMC.Show(Me)
    End Sub

    Private Sub btRegistroEntrega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRegistroEntrega.Click
        Dim frmRE As New frmAtendimentoComercialRegistroEntrega
        frmRE.Show(Me)
    End Sub

    Private Sub MenuRelatoriosIndicadoresGerenciais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRelatoriosIndicadoresGerenciais.Click
        Dim frmIG As New frmGeraIndicadoresGerenciais
        frmIG.Show(Me)
    End Sub


    Private Sub MenuFerramentasRamalRelacionamentoGIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFerramentasRamalRelacionamentoGIS.Click
        Dim frmX As New Medicao.UI.frmRelacionamentoSGD
        frmX.Show(Me)
    End Sub

    Private Sub MenuFerramentasRamalRelacionamentoRegistros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFerramentasRamalRelacionamentoRegistros.Click
        Dim frmX As New Medicao.UI.frmRelacionamentoRegistros
        frmX.Show(Me)
    End Sub

    Private Sub MenuFerramentasRamalImportacaoGIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFerramentasRamalImportacaoGIS.Click
        Dim frmX As New Medicao.UI.frmImportaRamalSGD
        frmX.Show(Me)
    End Sub

    Private Sub MedidoresInstaladosERetiradosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MedidoresInstaladosERetiradosToolStripMenuItem.Click
        Dim frmRI As New frmRelMedidores
        frmRI.Show(Me)
    End Sub

    Private Sub MenuRelatoriosIndicadoresAneelExportaAntendimentos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRelatoriosIndicadoresAneelExportaAntendimentos.Click
        Dim frmG As New frmAneelGerarAtendimentos
        frmG.Show(Me)
    End Sub

    Private Sub MenuAtendimentoComercialSuspendeFornecimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAtendimentoComercialSuspendeFornecimento.Click
        ' Opens the cut registration screen as a new modeless window each time.
        Dim frmRC As New frmRegistraCorte
        frmRC.Show(Me)
    End Sub

    Private Sub EstornaOrdensServiçosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EstornaOrdensServiçosToolStripMenuItem.Click
        ' Only the login is uppercased, so "admin" or "Suporte" also pass. Or evaluates both
        ' comparisons on every call.
        If classPrincipal.usuario.login.ToUpper = "ADMIN" Or classPrincipal.usuario.login.ToUpper = "SUPORTE" Then
            Dim Estorno As New frmOrdensServicosEstorno
            Estorno.Show(Me)
        ElseIf classPrincipal.usuario.tipoAcesso = "Administrador" Then
            Dim Estorno As New frmOrdensServicosEstorno
            Estorno.Show(Me)
        Else
            ' Anyone else only sees this message, and the reversal form is never created.
            MessageBox.Show("Apenas Administradores do Sistema podem Estornar Ordens de Serviço!", "MelreLia", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub OSAtendimentoComercialProtocoloToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OSAtendimentoComercialProtocoloToolStripMenuItem.Click
        Dim frmCCO As New frmRelOSAtendimentoComercial
        frmCCO.Show(Me)
    End Sub

    Private Sub ReclamaçõesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReclamaçõesToolStripMenuItem.Click
        Dim frmCCO As New frmPACReclamacoes
        frmCCO.Show(Me)
    End Sub

    Private Sub LigaçõesReligaçõesEDesligamentosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LigaçõesReligaçõesEDesligamentosToolStripMenuItem.Click
        Dim frmCCO As New frmPacLigReligDeslig
        frmCCO.Show(Me)
    End Sub

    Private Sub EspelhoDaTabelaMedidorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EspelhoDaTabelaMedidorToolStripMenuItem.Click
        Dim frmCCO As New frmEspelhoTabelaMedidor
        frmCCO.Show(Me)
    End Sub

    Private Sub MenuCadastrosDanoEletricosEquipamentosFamilia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuCadastrosDanoEletricosEquipamentosFamilia.Click
        Dim IFCDEEF As New Cadastro.UI.frmCadastroDanEleEqFamilia
        IFCDEEF.Show(Me)
    End Sub

    Private Sub MenuAtendimentoComercialControleParcelamentos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuAtendimentoComercialControleParcelamentos.Click
        Dim icntrlparc As New frmControle_Parcelamentos
        icntrlparc.Show(Me)
    End Sub

    Private Sub MenuCadastrosMedicao_TipoPadraoMedicao_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuCadastrosMedicao_TipoPadraoMedicao.Click
        Dim frmISTPM As New Medicao.UI.frmCadastroTipoPadraoMedicao
        frmISTPM.Show(Me)
    End Sub

    Private Sub btSuspensaoAutomatica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSuspensaoAutomatica.Click
        ' The toolbar button reuses the menu item's handler through PerformClick, so both open
        ' frmSuspencaoAutomatica the same way.
        SuspensaoAutomaticaToolStripMenuItem.PerformClick()
    End Sub

    Private Sub btReligacaoAutomatica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btReligacaoAutomatica.Click
        ' Forwards to the ReligaçãoAutomática item, not the Autoreligação one, although both open
        ' the same form.
        ReligaçãoAutomáticaToolStripMenuItem.PerformClick()
    End Sub

    Private Sub PesquisaSóciosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesquisaSóciosToolStripMenuItem.Click
        Dim frmPS As New frmPesquisaSocio
        frmPS.Show(Me)
    End Sub

    Private Sub FolhaDeVotaçãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolhaDeVotaçãoToolStripMenuItem.Click
        Dim frm As New frmRelSocioVotacao
        frm.Show(Me)
    End Sub

    Private Sub FichaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FichaToolStripMenuItem.Click
        Dim frm As New frmRelFichaSocio
        frm.Show(Me)
    End Sub

    Private Sub ParcelamentoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ParcelamentoToolStripMenuItem.Click
        Dim IFRB As New frmRelatorioParcelamento
        IFRB.Show(Me)
    End Sub


    Private Sub frmPrincipal_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles Me.Invalidated
    End Sub

    Private Sub MotivoDeCausasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MotivoDeCausasToolStripMenuItem.Click
        Dim frmC As New Cadastro.UI.FrmCadastroMotivoCausas
        frmC.Show(Me)

    End Sub

    Private Sub btReimprimeProtocolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btReimprimeProtocolo.Click
        ' The reprint button opens the same report form as the OS Atendimento Comercial Protocolo
        ' menu item, as a separate instance.
        Dim frmCCO As New frmRelOSAtendimentoComercial
        frmCCO.Show(Me)
    End Sub

    Private Sub IndgerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndgerToolStripMenuItem1.Click
        Dim frmS As New frmGeraIndGer_SAC
        frmS.Show(Me)
    End Sub

    Private Sub menuCadastroDrpDrcToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuCadastroDrpDrcToolStripMenuItem1.Click
        Dim frmCDDRP As New frmCadastroUC_DRP_DRC
        frmCDDRP.Show(Me)

    End Sub

    Private Sub menuCalculoDrpDrcToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuCalculoDrpDrcToolStripMenuItem1.Click
        Dim frmCalcDRP As New FrmCalculoDRP_DRC
        frmCalcDRP.Show(Me)
    End Sub

    Private Sub menuFechamentoDrpDrcToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuFechamentoDrpDrcToolStripMenuItem1.Click
        Dim frmFechDRPDRC As New FrmFechamentoDrpDrc
        frmFechDRPDRC.Show(Me)
    End Sub

    Private Sub menuMetasDrpDrcToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuMetasDrpDrcToolStripMenuItem1.Click
        Dim Frms As New frmCadastroMetas_DRP_DRC
        Frms.Show(Me)
    End Sub

    Private Sub ConsultaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ConsultaToolStripMenuItem.Click
        Dim frmSol As New FrmConsultaDRP_DRC
        frmSol.Show(Me)
    End Sub

    Private Sub PostosDeAtendimentoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PostosDeAtendimentoToolStripMenuItem.Click
        Dim frmCadPosto As New Cadastro.UI.FrmCadastroPostoAtendimento
        frmCadPosto.Show(Me)
    End Sub

    Private Sub SetoresToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SetoresToolStripMenuItem.Click
        Dim frmCadSetor As New Cadastro.UI.FrmCadastroSetores
        frmCadSetor.Show(Me)
    End Sub

    Private Sub btControleParcelamento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btControleParcelamento.Click
        ' Unlike the other toolbar buttons, this one builds its own frmControle_Parcelamentos
        ' instead of going through MenuAtendimentoComercialControleParcelamentos, with the same
        ' result.
        Dim Frmobj As New frmControle_Parcelamentos
        Frmobj.Show(Me)
    End Sub

    Private Sub menuHistoricoConsumoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuHistoricoConsumoToolStripMenuItem.Click
        Dim Frmobj As New FrmRelParametrosHistoricoUC
        Frmobj.Show(Me)
    End Sub

    Private Sub ConverterFatwinToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ConverterFatwinToolStripMenuItem.Click
        Dim Frmobj As New frmConverteFatwin
        Frmobj.Show(Me)
    End Sub

    Private Sub UCsCortadasToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UCsCortadasToolStripMenuItem.Click
        Dim Frmobj As New frmRelUCsCortadas
        Frmobj.Show(Me)
    End Sub

    Private Sub AssociadosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AssociadosToolStripMenuItem.Click
        Dim Frmobj As New frmAssociados
        Frmobj.Show(Me)
    End Sub

    Private Sub btControleParticipacaoFinanceira_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btControleParticipacaoFinanceira.Click
        ' The main form is passed both to the constructor, as its last argument, and as the owner
        ' in Show.
        Dim frmPF As New frmParticipacaoFinanceiraConsumidor(0, 0, "teste", "teste", Me)
        frmPF.Show(Me)

    End Sub

    Private Sub mnuLimitesDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLimitesDec.Click
        Dim frmLD As New Cadastro.UI.frmCadastroLimitesDecFec
        ' ShowDialog makes this limits registration modal: the main form is blocked, and the call
        ' returns only after the dialog closes, unlike the Show calls elsewhere in this class.
        frmLD.ShowDialog(Me)
    End Sub

    Private Sub mnuLimitesDIC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLimitesDIC.Click
        Dim frmLD As New Cadastro.UI.frmCadastroLimitesDicFic
        ' The DIC/FIC limits registration is opened modally in the same way, blocking the main
        ' form until it closes.
        frmLD.ShowDialog(Me)
    End Sub

    Private Sub Exportacao_DEC_FEC_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exportacao_DEC_FEC_ToolStripMenuItem.Click
        Dim frmED As New frmExportacaoManobras
        frmED.Show(Me)
    End Sub

    Private Sub btnCadastroMMGD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCadastroMMGD.Click
        Dim frmMD As New frmMMGD
        frmMD.Show(Me)
    End Sub

    'FIM DECLARAÇÕES DE SUB-PROCEDIMENTOS DO MENU'

End Class
