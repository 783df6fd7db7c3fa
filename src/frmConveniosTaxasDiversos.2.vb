Imports System.Data.SqlClient
Imports Apoio.UI
Imports Cep_Selteza
Imports GemBox.Spreadsheet
Imports Medicao.UI
Imports Relatorio.UI
Imports Modulos

Partial Public Class frmConveniosTaxasDiversos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles backslashes and single quotes so that either character is taken literally inside the
    ''' single-quoted MySQL string the value is placed in.
    ''' </summary>
    Private Function EscaparSql(pValor As String) As String
        Return Replace(Replace(pValor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Copies the chosen agreement row and the form's customer fields into a one-row temporary
    ''' table, then shows it as a debit authorization or cancellation request.
    ''' </summary>
    Private Sub ImprimirAutorizacaoDebito(pListView As System.Windows.Forms.ListView, pSelectedIndex As Integer)
        Dim objRPT As New CrystalDecisions.CrystalReports.Engine.ReportDocument,
            Sql As String = "",
            rst As New ADODB.Recordset,
            consulta As String = "",
            sNumeroMedidor As String = "",
            sCodigoDescricao As String = "",
            dMedicao As Double = 0

        Dim dtInicio, dtFim As Date

        Dim sReferencia As String

        ' The table is created with IF NOT EXISTS, so without this drop a row from an earlier
        ' print on the same connection would stay and print too.
        classMySQL.Executar("DROP TEMPORARY TABLE IF EXISTS `temp_convenios` ", True, True, 0)

        consulta = "CREATE TEMPORARY TABLE IF NOT EXISTS `temp_convenios` ( "
        consulta += "`zlc` varchar(255) NULL DEFAULT NULL, "
        consulta += "`nome` varchar(255) NULL DEFAULT NULL, "
        consulta += "`endereco` varchar(255) NULL DEFAULT NULL, "
        consulta += "`numero` varchar(30) NULL DEFAULT NULL, "
        consulta += "`bairro` varchar(255) NULL DEFAULT NULL, "
        consulta += "`complemento` varchar(255) NULL DEFAULT NULL, "
        consulta += "`cidade` varchar(255) NULL DEFAULT NULL, "
        consulta += "`uf` varchar(10) NULL DEFAULT NULL, "
        consulta += "`cep` varchar(255) NULL DEFAULT NULL, "
        consulta += "`cpf_cnpj` varchar(255) NULL DEFAULT NULL, "
        consulta += "`rg` varchar(255) NULL DEFAULT NULL, "
        consulta += "`valor` double NULL DEFAULT NULL, "
        consulta += "`dt_inicio` DATE NULL DEFAULT NULL, "
        consulta += "`dt_fim` DATE NULL DEFAULT NULL, "
        consulta += "`referencia` varchar(255) NULL DEFAULT NULL, "
        consulta += "`situacao` varchar(255) NULL DEFAULT NULL, "
        consulta += "`codigo` varchar(255) NULL DEFAULT NULL, "
        consulta += "`descricao` varchar(255) NULL DEFAULT NULL); "
        classMySQL.Executar(consulta, True, True, 0)

        sCodigoDescricao = pListView.Items(pSelectedIndex).SubItems(1).Text
        ' Removes the "(Cancelado)" and "(Removido)" markers from the list text. The match is
        ' case-sensitive.
        sNumeroMedidor = Replace(Replace(pListView.Items(pSelectedIndex).SubItems(2).Text, "(Cancelado)", "", 1, -1, CompareMethod.Binary), "(Removido)", "", 1, -1, CompareMethod.Binary).Trim
        ' CDbl and CDate use the current culture and throw if the cell text does not parse.
        dMedicao = CDbl(pListView.Items(pSelectedIndex).SubItems(3).Text)
        dtInicio = CDate(pListView.Items(pSelectedIndex).SubItems(4).Text)
        dtFim = CDate(pListView.Items(pSelectedIndex).SubItems(5).Text)
        sReferencia = CStr(pListView.Items(pSelectedIndex).SubItems(6).Text)

        consulta = "INSERT INTO temp_convenios SET "
        consulta += "zlc         = '" & EscaparSql(Me.txtZlc.Text) & "', "
        consulta += "nome        = '" & EscaparSql(Me.txtNomeRazaoSocial.Text) & "', "
        consulta += "endereco    = '" & EscaparSql(Me.txtEndereco.Text) & "', "
        consulta += "numero      = '" & EscaparSql(Me.txtNumero.Text) & "', "
        consulta += "bairro      = '" & EscaparSql(Me.txtBairro.Text) & "', "
        consulta += "complemento = '" & EscaparSql(Me.txtComplemento.Text) & "', "
        consulta += "cidade      = '" & EscaparSql(Me.txtMunicipio.Text) & "', "
        consulta += "uf          = '" & EscaparSql(Me.txtUf.Text) & "', "
        consulta += "cep         = '" & EscaparSql(Me.txtCep.Text) & "', "
        consulta += "cpf_cnpj    = '" & EscaparSql(Me.txtCpfCnpj.Text) & "',"
        consulta += "rg          = '" & EscaparSql(Me.txtRg.Text) & "', "
        ' CStr follows the current culture. A decimal comma is changed to a dot for MySQL, so
        ' 1234,5 becomes 1234.5.
        consulta += "valor       = '" & Replace(CStr(dMedicao), ",", ".") & "', "
        consulta += "dt_inicio   = '" & Format(dtInicio, "yyyy-MM-dd") & "', "
        consulta += "dt_fim      = '" & Format(dtFim, "yyyy-MM-dd") & "', "
        consulta += "referencia  = '" & EscaparSql(sReferencia) & "', "
        ' An OrangeRed row means a removed agreement. The same colour test picks the report header
        ' and locks the menu when the row is selected, so all three must change together.
        If pListView.Items(pSelectedIndex).BackColor = Color.OrangeRed Then
            consulta += "situacao    = 'Removido', "
        Else
            consulta += "situacao    = 'Novo', "
        End If
        consulta += "codigo      = '" & EscaparSql(sCodigoDescricao) & "', "
        consulta += "descricao   = '" & EscaparSql(sNumeroMedidor) & "' "
        classMySQL.Executar(consulta, True, True, 0)

        consulta = "SELECT * "
        consulta += "FROM `temp_convenios` "

        If classMySQL.Consultar(consulta, rst, True, True) Then
            ' If the select returns no rows, nothing is shown.
            If rst.RecordCount > 0 Then

                Try
                    objRPT.Load(My.Application.Info.DirectoryPath & "\rel\AutorizacaoDebito.rpt")
                Catch exp As Exception
                    MsgBox("Não foi possível localizar o arquivo `\rel\AutorizacaoDebito.rpt`!", MsgBoxStyle.Critical)
                    Return
                End Try

                objRPT.SetDataSource(rst)

                If pListView.Items(pSelectedIndex).BackColor = Color.OrangeRed Then
                    ' The name must match the subreport embedded in AutorizacaoDebito.rpt.
                    objRPT.Subreports.Item("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("PEDIDO DE CANCELAMENTO DE DÉBITO", "", ""))
                Else
                    objRPT.Subreports.Item("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("PEDIDO DE AUTORIZAÇÃO DE DÉBITO", "", ""))
                End If

                objRPT.SetParameterValue("pNomeEmpresa", modPrincipal.BuscarDadosEmpresa("razao_social"))

                With New Apoio.UI.frmRelatorio
                    .Text = "PEDIDO DE AUTORIZAÇÃO"
                    .cryRpt = objRPT
                    .Show(Me)
                End With

            End If

            rst.Close()
        End If
    End Sub

    Private Sub btImprimir_Click(sender As System.Object, e As System.EventArgs)

        If tabPrincipal.SelectedTab.Name = "tabConvenios" Then

            ' Only the first selected row is printed.
            If lvConvenios.SelectedItems.Count > 0 Then
                ImprimirAutorizacaoDebito(lvConvenios, lvConvenios.SelectedItems(0).Index)
            End If

        End If


    End Sub

    ''' <summary>
    ''' This also runs on Click, so clicking the row that is already selected refills the fields.
    ''' </summary>
    Private Sub lvConvenios_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lvConvenios.SelectedIndexChanged, lvConvenios.Click

        ' The default start date follows the database clock, not the workstation clock.
        Dim dataHoraAtual As Date = classPrincipal.GetDataHoraMySQL()

        ' Fields are filled only when exactly one row is selected. With none selected, they are
        ' reset to defaults for a new entry.
        If lvConvenios.SelectedItems.Count = 1 Then

            Me.txtCodigoConvenio.Text = Me.lvConvenios.SelectedItems(0).SubItems(0).Text
            ' The trailing " - " keeps code 1 from matching an entry such as "12 - ...".
            ' FindString returns -1 when nothing matches, which clears the combo.
            Me.cmbConvenios.SelectedIndex = Me.cmbConvenios.FindString(Me.lvConvenios.SelectedItems(0).SubItems(1).Text & " - ")
            Me.txtValorConvenio.Text = Me.lvConvenios.SelectedItems(0).SubItems(3).Text
            Me.dtpInicioConvenio.Value = Convert.ToDateTime(Me.lvConvenios.SelectedItems(0).SubItems(4).Text)
            Me.dtpTerminoConvenio.Value = Convert.ToDateTime(Me.lvConvenios.SelectedItems(0).SubItems(5).Text)
            Me.txtReferenciaConvenio.Text = Me.lvConvenios.SelectedItems(0).SubItems(6).Text

            ' Removed agreements cannot be edited from the toolbar.
            If lvConvenios.SelectedItems(0).BackColor = Color.OrangeRed Then
                Me.menuConvenios.Enabled = False
            Else
                Me.menuConvenios.Enabled = True
            End If

        Else

            Me.txtCodigoConvenio.Clear()
            Me.cmbConvenios.SelectedIndex = -1
            Me.txtValorConvenio.Text = "0,00"
            ' Starts on the first day of the server's current month. A server date of the 17th of
            ' March gives the 1st of March.
            Me.dtpInicioConvenio.Value = DateSerial(dataHoraAtual.Year, dataHoraAtual.Month, 1)
            Me.dtpTerminoConvenio.Value = DateSerial(2050, 12, 31)
            Me.txtReferenciaConvenio.Clear()
            Me.menuConvenios.Enabled = True

        End If
    End Sub

End Class
