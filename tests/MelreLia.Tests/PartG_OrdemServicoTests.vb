Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' The service-order screens on rows of part G's range (protocols and ids 4000-4999; classes
''' 30.4001 and 20.4001). Needs db/load.sh.
''' </summary>
Public Class PartG_OrdemServicoTests

    Private Shared Sub Sql(ByVal ParamArray pComandos() As String)
        For Each strComando As String In pComandos
            Assert.True(classMySQL.Executar(strComando, False, False), strComando)
        Next
    End Sub

    ''' <summary>Two open orders (4001 on uc 4001, 4002 on reclamante) and one cancelled (4003).</summary>
    Private Shared Sub CriarOrdens()
        Sql("DELETE FROM `os` WHERE `id` BETWEEN 4000 AND 4999",
            "DELETE FROM `os_historico` WHERE `id_atendimento` BETWEEN 4000 AND 4999",
            "REPLACE INTO `classificacao_comercial` (`id`, `descricao`, `prazo_urbano`, `prazo_rural`) VALUES ('30.4001', 'PARTG SERVICO', 5, 10), ('20.4001', 'PARTG RECLAMACAO', 5, 10)",
            "REPLACE INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `endereco`, `cidade`) VALUES (4001, 4001, 'PARTG UC', '00101000001', 'RUA G', 'CIDADE G')",
            "INSERT INTO `os` (`id`, `id_sub`, `id_consumidor`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `nome`, `solicitante`, `historico`, `ti`, `prazo`, `status`, `data`) VALUES " &
            "(4001, 1, 4001, 4001, '30.4001', 'PARTG SERVICO', 'PARTG UM', 'SOL', 'HIST 4001', 'U', 5, 'Incluída', NOW()), " &
            "(4002, 1, 0, 0, '20.4001', 'PARTG RECLAMACAO', 'PARTG DOIS', 'SOL', 'HIST 4002', 'U', 5, 'Incluída', NOW()), " &
            "(4003, 1, 4001, 4001, '30.4001', 'PARTG SERVICO', 'PARTG TRES', 'SOL', 'HIST 4003', 'U', 5, 'Cancelamento', NOW())")
        Sql("UPDATE `os` SET `id_reclamante` = 4002 WHERE `id` = 4002", "UPDATE `os` SET `data_cancelamento` = NOW() WHERE `id` = 4003")
    End Sub

    ''' <summary>The list: open orders only, narrowed by the search words.</summary>
    <Fact>
    Public Sub Pesquisar_ListaAsAbertasFiltradasPeloCriterio()
        CriarOrdens()
        Dim frm As New frmOrdemServico
        frm.Show()
        frm.txtCriterios.Text = "partg"
        frm.Pesquisar()
        Dim dtg As DataGridView = CType(frm.Controls.Find("dtgResultado", True).Single, DataGridView)
        Dim lstProtocolos = dtg.Rows.Cast(Of DataGridViewRow).Select(Function(r) CLng(r.Cells("Protocolo").Value)).OrderBy(Function(p) p).ToList
        Assert.Equal(New Long() {4001, 4002}, lstProtocolos)
        frm.txtCriterios.Text = "partg dois"
        frm.Pesquisar()
        Assert.Equal(1, dtg.RowCount)
        frm.Close()
    End Sub

End Class
