Imports Xunit

Public Class PesquisaTests

    ''' <summary>Formulário de origem: recebe, pelo nome, a linha escolhida na pesquisa.</summary>
    Public Class FormOrigem
        Inherits System.Windows.Forms.Form
        ''' <summary>
        ''' The callback stores the returned id here, so the test can read what the search handed
        ''' back.
        ''' </summary>
        Public IdRecebido As Integer
        ''' <summary>
        ''' The search receives this method only by its name as a string and calls it on the origin
        ''' form with the chosen id; the unit and participation tests pass the same name.
        ''' </summary>
        Public Sub LocalizarVeiculo(ByVal pIdVeiculo As Integer)
            IdRecebido = pIdVeiculo
        End Sub
    End Class

    <Fact>
    Public Sub PesquisarVeiculo_ListaSoOsAtivosEDevolveOEscolhido()
        ' Two vehicles share the "PARTB" prefix, one active and one inactive; the extra condition
        ' `ativo` = 1 must leave out the inactive one.
        Assert.True(Modulos.classMySQL.Executar("REPLACE INTO `" & Modulos.classPrincipal.strBD_Veiculos & "`.`veiculo` (`id`, `descricao`, `placa`, `ativo`) " &
                                                "VALUES (9001, 'PARTB ATIVO', 'PTB0001', 1), (9002, 'PARTB INATIVO', 'PTB0002', 0)", False, False))
        Dim frmOrigem As New FormOrigem
        frmOrigem.Show()
        ' The condition is passed as a raw SQL fragment with backtick-quoted column names.
        MelreLia.modPesquisa.PesquisarVeiculo(frmOrigem, "LocalizarVeiculo", "`ativo` = 1")
        Dim frmPesquisa = frmOrigem.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples)().Single()

        ' The lowercase criterion still finds "PARTB ATIVO", and the plate is read from column 2.
        frmPesquisa.txtCriterios.Text = "partb"
        frmPesquisa.btPesquisar.PerformClick()
        Assert.Equal(1, frmPesquisa.dtgResultado.RowCount)
        Assert.Equal("PTB0001", frmPesquisa.dtgResultado.Rows(0).Cells(2).Value)

        ' O duplo clique na grade devolve a linha escolhida e fecha a pesquisa.
        GetType(System.Windows.Forms.Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmPesquisa.dtgResultado, {EventArgs.Empty})
        System.Windows.Forms.Application.DoEvents()
        Assert.Equal(9001, frmOrigem.IdRecebido)
        Assert.True(frmPesquisa.IsDisposed)
        frmOrigem.Close()
    End Sub

    <Fact>
    Public Sub PesquisarUCcomMedidor_ListaCadaUnidadeUmaVez()
        ' The unit has a meter and an address id, and two street rows exist, so a search by meter
        ' number must still give one row for the unit.
        Assert.True(Modulos.classMySQL.Executar("REPLACE INTO `uc` (`id`, `nome`, `id_medidor`, `id_endereco`) VALUES (39500, 'PARTB UC', 39500, 39500)", False, False))
        Assert.True(Modulos.classMySQL.Executar("REPLACE INTO `" & Modulos.classPrincipal.strBD_Medicao & "`.`medidor` (`id`, `numero`) VALUES (39500, '395001')", False, False))
        Assert.True(Modulos.classMySQL.Executar("REPLACE INTO `logra_rua` (`id`, `descricao`) VALUES (39500, 'PARTB RUA A'), (39501, 'PARTB RUA B')", False, False))
        Dim frmOrigem As New FormOrigem
        frmOrigem.Show()
        ' The filter limits the search to unit 39500, so rows from other data cannot change the
        ' count.
        MelreLia.modPesquisa.PesquisarUCcomMedidor(frmOrigem, "LocalizarVeiculo", "`uc`.`id` = 39500")
        Dim frmPesquisa = frmOrigem.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples)().Single()

        frmPesquisa.txtCriterios.Text = "395001"
        frmPesquisa.btPesquisar.PerformClick()
        Assert.Equal(1, frmPesquisa.dtgResultado.RowCount)
        frmOrigem.Close()
    End Sub

    <Fact>
    Public Sub PesquisarParticipacao_ListaONomeDoConsumidor()
        Assert.True(Modulos.classMySQL.Executar("REPLACE INTO `consumidor` (`id`, `nome`) VALUES (39500, 'PARTB CONSUMIDOR')", False, False))
        ' The participation is linked to consumer 39500, and the result must show that consumer's
        ' name in column 3.
        Assert.True(Modulos.classMySQL.Executar("REPLACE INTO `" & Modulos.classPrincipal.strBD_Vida & "`.`participacao_financeira` (`id`, `num_protocolo`, `consumidor`) VALUES (39500, '395001', 39500)", False, False))
        Dim frmOrigem As New FormOrigem
        frmOrigem.Show()
        MelreLia.modPesquisa.PesquisarParticipacao(frmOrigem, "LocalizarVeiculo", Modulos.classPrincipal.strBD_Vida)
        Dim frmPesquisa = frmOrigem.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples)().Single()

        frmPesquisa.txtCriterios.Text = "395001"
        CadastroTests.ComDialogos(Sub() frmPesquisa.btPesquisar.PerformClick())
        Assert.Equal("PARTB CONSUMIDOR", frmPesquisa.dtgResultado.Rows(0).Cells(3).Value)
        frmOrigem.Close()
    End Sub

End Class
