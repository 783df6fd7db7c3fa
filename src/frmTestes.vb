' A test form whose buttons each open another form, print a Crystal report or run a one-off data
' job. The reports share one path: a query through classMySQL.ExecutarParametros, a warning and
' exit when nothing comes back, loading the .rpt from the rel folder beside the executable,
' binding the recordset and the header subreport, then handing the ReportDocument to frmRelatorio.
' The status strip (pgb, tsslblPerc, tsslblInfo) is shared: the Load/Leave handler resets it and
' the share-capital job advances it through BarraProgresso. Button29's search returns its choice
' through the public LocalizarConsumidor.
Imports ADODB
Imports Apoio.UI
Imports Veiculos.UI
Imports Apoio
Imports Modulos
Imports GemBox.Spreadsheet
Imports System.Xml.Serialization
Imports Cadastro.UI
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Cep_Nss
Imports System.Data.SqlClient
Imports MelreLia.Modulos.Objetos

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTestes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read once, when the form is constructed, from the configuration key bd.utilizar.fatwin, with
    ''' an empty string as the default.
    ''' </summary>
    Dim Utilizar_fatwin As String = Modulos.classPrincipal.GetConfig("bd.utilizar.fatwin", Nothing, "", "")

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the designer components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button34 As Button

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Dim frm As New frmImportaMedidores
        frm.Show(Me)
    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Dim frm As New frmEnvioEmail("Teste", "Teste de envio de e-mail.", "")
        frm.Show(Me)
    End Sub

    Private Sub btnNovoDanoEletricoSolicitacao_Click(sender As Object, e As EventArgs) Handles btnNovoDanoEletricoSolicitacao.Click
        Dim frm As New frmNovoDanoEletricoSolicitacao
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' With no processing under way the status strip is cleared (the designer leaves it at "100%").
    ''' </summary>
    Private Sub frmTestes_Load(sender As Object, e As EventArgs) Handles Me.Load, Me.Leave
        ' Because Leave is handled too, any progress left by the share-capital job is cleared when
        ' focus leaves the form.
        pgb.Value = pgb.Minimum
        tsslblPerc.Text = ""
        tsslblInfo.Text = ""
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Val reads only the leading number of the text, so "12a" gives 12 and non-numeric text
        ' gives 0.
        Dim rsUC As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `uc` WHERE `id` = ?", Val(txtCodigoUC.Text))
        If rsUC.RecordCount = 0 Then
            MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim r As New ReportDocument
        Try
            r.Load(My.Application.Info.DirectoryPath & "\rel\UnidadeConsumidora.rpt")
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `UnidadeConsumidora.rpt`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        r.SetDataSource(rsUC)
        ' The header subreport is found by its name in the template and fed a title and a line
        ' holding the unit's id.
        r.Subreports("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("Unidade Consumidora", "Código: " & rsUC("id").Value))
        Dim frm As New Apoio.UI.frmRelatorio
        frm.Text = "Unidade Consumidora " & rsUC("id").Value
        frm.cryRpt = r
        frm.Show(Me)
    End Sub

    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        ' Timer: the seconds since midnight.
        MsgBox(Math.Round(DateAndTime.Timer, 2), MsgBoxStyle.OkOnly)
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        ' The term of the latest new connection that accepted the donation (Button13 prints a fixed one).
        Dim rsC As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT nome, cpf_cnpj cpf, rg, endereco, cidade, bairro, cep, telefone, protocolo FROM uc_nova_ligacao WHERE doacao = ? ORDER BY id DESC LIMIT 1", "S")
        If rsC.RecordCount = 0 Then
            MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim r As New ReportDocument
        Try
            r.Load(My.Application.Info.DirectoryPath & "\rel\TermoDoacao_Selritra.rpt")
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `TermoDoacao_Selritra.rpt`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' This template's header is taken by index, as its first subreport, not by name as in
        ' Button11 and Button27.
        r.Subreports(0).SetDataSource(classPrincipal.GetCabecalhoRelatorio("30.01 - Nova Ligação", "Protocolo: " & rsC("protocolo").Value))
        r.SetDataSource(rsC)
        Dim frm As New Apoio.UI.frmRelatorio
        frm.Text = "Termo de Doação de Materiais"
        frm.cryRpt = r
        frm.Show(Me)
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        ' The debit authorization of the latest agreement, with its unit and consumer.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT u.zlc, c.nome, u.endereco, u.numero, u.bairro, u.complemento, u.cidade, u.uf, u.cep, c.cpf_cnpj, c.rg, t.valor, " &
                                                                   "t.data_inicio AS dt_inicio, t.data_termino AS dt_fim, t.referencia, t.situacao, t.id_codigo AS codigo, t.descricao " &
                                                                   "FROM convenios_taxas_diversos t LEFT JOIN uc u ON u.id = t.id_uc LEFT JOIN consumidor c ON c.id = u.id_consumidor " &
                                                                   "WHERE t.id_codigo LIKE ? ORDER BY t.id DESC LIMIT 1", "9030%")
        If rst.RecordCount = 0 Then
            MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim objRPT As New ReportDocument
        Try
            objRPT.Load(My.Application.Info.DirectoryPath & "\rel\AutorizacaoDebito.rpt")
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `\rel\AutorizacaoDebito.rpt`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        objRPT.SetDataSource(rst)
        objRPT.Subreports.Item("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("PEDIDO DE AUTORIZAÇÃO DE DÉBITO", "", ""))
        ' The report parameter pNomeEmpresa gets the company's razao_social. It is set after
        ' loading, because the template must be loaded first.
        objRPT.SetParameterValue("pNomeEmpresa", modPrincipal.BuscarDadosEmpresa("razao_social"))
        Dim frm As New Apoio.UI.frmRelatorio
        frm.Text = "PEDIDO DE AUTORIZAÇÃO"
        frm.cryRpt = objRPT
        frm.Show(Me)
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        ' One tab name and one query go in as arrays of one element each. The database name comes
        ' from classPrincipal.strBD_Medicao and is joined into the SQL text.
        Dim novo As New Apoio.UI.frmResultado("Padronização", {"Padrões de Medição"}, {"SELECT `id`, `descricao`, `ativo` FROM `" & classPrincipal.strBD_Medicao & "`.`tipo_padrao_medicao` ORDER BY `descricao`"}, 800, 600, FormWindowState.Normal)
        novo.Show(Me)
    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        ' Me and the method name are passed so the search can call LocalizarConsumidor on this
        ' form, covering both the consumidor and reclamante tables.
        Cadastro.UI.modPesquisaUnion.PesquisarConsumidorReclamante(Me, "LocalizarConsumidor", "consumidor", "reclamante", "", "", Nothing)
    End Sub

    ''' <summary>
    ''' Called by Button29's search (by name, hence Public) with the chosen row.
    ''' </summary>
    Public Sub LocalizarConsumidor(pId As Object, pNome As Object, pCpfCnpj As Object, pRg As Object, pMatricula As Object, pEndereco As Object, pNumero As Object, pCep As Object, pBairro As Object, pDistrito As Object, pMunicipio As Object, pUf As Object, pTipo As Object)
        ' IIf evaluates both branches. With pTipo "R", id 5 and name "Ana", the message begins
        ' "Reclamante 5 - Ana"; any other pTipo gives "Consumidor".
        MsgBox(IIf(pTipo = "R", "Reclamante ", "Consumidor ") & pId & " - " & pNome & " - " & pCpfCnpj, MsgBoxStyle.Information)
    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        ' temp_agrupa: the grouped orders counted by mother order, in a temporary table of the connection.
        classMySQL.Executar("DROP TEMPORARY TABLE IF EXISTS `temp_agrupa`", True, True, 0)
        ' A MySQL temporary table exists only in the session that created it, so the listing below
        ' sees it only if it runs on that same session.
        classMySQL.Executar("CREATE TEMPORARY TABLE `temp_agrupa` SELECT `protocolo_mae`, `sub_mae`, COUNT(*) AS `agrupadas` FROM `ordem_servico_agrupamento` GROUP BY `protocolo_mae`, `sub_mae`", True, True, 0)
        Dim novo As New Apoio.UI.frmResultado("temp_agrupa", {"Agrupamentos"}, {"SELECT * FROM `temp_agrupa` ORDER BY `protocolo_mae`, `sub_mae`"}, 800, 600, FormWindowState.Normal)
        novo.Show(Me)
    End Sub

    Private Sub btnInsereCapitalSocial_Click(sender As Object, e As EventArgs) Handles btnInsereCapitalSocial.Click
        ' The share capital of the new members' units that don't have it charged yet.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `u`.`id`, `u`.`id_consumidor`, `c`.`consreg_fatwin` FROM `uc` `u` INNER JOIN `consumidor` `c` ON `c`.`id` = `u`.`id_consumidor` ORDER BY `u`.`id`")
        ' Starts the bar at 0 with the recordset's row count as the total. Every unit with a
        ' consumer is read, in id order.
        BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, rst.RecordCount)
        Do Until rst.EOF
            ' Appending "" turns a Null consreg_fatwin into an empty string, which Val reads as 0.
            If VerificaSeFoiGeradoCapitalSocial(rst("id_consumidor").Value, Val(rst("consreg_fatwin").Value & "")) Then
                ' A failed insert only shows a message; the loop goes on to the next unit.
                If Not InserirTaxaSocio(rst("id").Value, 0, 0) Then MsgBox("Ocorreu um erro ao lançar o capital social da unidade '" & rst("id").Value & "'!", MsgBoxStyle.Critical)
            End If
            ' Advances after every row, whatever the outcome, so the bar reaches the total given
            ' above.
            BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1)
            rst.MoveNext()
        Loop
        MsgBox("Concluído!", MsgBoxStyle.Information)
    End Sub

    Private Sub btnNovoDanoEletrico_Click(sender As Object, e As EventArgs) Handles btnNovoDanoEletrico.Click
        ' The electrical-damage claim of the order in TextBox1 (protocol) and TextBox2 (sub-protocol), as Button34.
        Dim frm As New frmOrdemServicoVisualizacaoDanoEletrico(Val(TextBox1.Text), Val(TextBox2.Text))
        frm.Show(Me)
    End Sub

    Private Sub btn_xml_app_leitura_Click(sender As Object, e As EventArgs) Handles btn_xml_app_leitura.Click
        ' Cancelling the folder dialog writes nothing.
        If sfd.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        GravarXmlAppLeitura(sfd.SelectedPath)
    End Sub

    ''' <summary>
    ''' Writes app_leitura.xml into pPasta: the connected units in reading order (route and sequence),
    ''' each with its meter.
    ''' </summary>
    Private Sub GravarXmlAppLeitura(ByVal pPasta As String)
        ' Only units with situacao "L" are exported. id breaks ties of route and sequence, so the
        ' order is fixed.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `id`, `zlc`, `nome`, `endereco`, `numero`, `complemento`, `bairro`, `cidade`, `rota`, `sequencia`, `numero_medidor` FROM `uc` WHERE `situacao` = ? ORDER BY `rota`, `sequencia`, `id`", "L")
        ' XmlWriter.Create overwrites an existing app_leitura.xml in that folder.
        Dim strArquivo As String = IO.Path.Combine(pPasta, "app_leitura.xml")
        Using xw As Xml.XmlWriter = Xml.XmlWriter.Create(strArquivo, New Xml.XmlWriterSettings With {.Indent = True})
            xw.WriteStartElement("leitura")
            Do Until rst.EOF
                xw.WriteStartElement("uc")
                ' Each column becomes a child element named after it, so the XML layout follows
                ' the SELECT list. Appending "" turns Null values into empty elements.
                For i As Integer = 0 To rst.Fields.Count - 1
                    xw.WriteElementString(rst.Fields(i).Name, rst.Fields(i).Value & "")
                Next
                xw.WriteEndElement()
                rst.MoveNext()
            Loop
            ' Closes the root element; the end of Using then flushes and closes the file before
            ' the message appears.
            xw.WriteEndElement()
        End Using
        MsgBox("Arquivo """ & strArquivo & """ gravado!", MsgBoxStyle.Information)
    End Sub
End Class
