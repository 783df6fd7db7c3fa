Namespace Global.Medicao.UI

    ''' <summary>
    ''' Medidores instalados e retirados no período: os movimentos que as conclusões das ordens de
    ''' serviço gravam em rel_medidores (quantidade negativa é retirada), com o número do medidor.
    ''' </summary>
    Public Class frmRelMedidoresInstaladosRetirados
        Inherits Cadastro.UI.frmCadastroPadrao

        ''' <summary>
        ''' On day 15, AddDays(1 - 15) moves back 14 days to day 1, so the start defaults to the
        ''' first of the current month.
        ''' </summary>
        Friend dtpInicio As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Value = Today.AddDays(1 - Today.Day)}
        Friend dtpFim As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Value = Today}
        Friend cmbMovimento As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Friend WithEvents btPesquisar As New Button With {.Text = "Pesquisar"}

        Public Sub New()
            ' No database is given, and SQLLista leaves rel_medidores unqualified, qualifying only
            ' medidor with the medição database.
            Configurar("Medidores Instalados e Retirados", "", "rel_medidores", "Data")
            AdicionarControle("De", dtpInicio)
            AdicionarControle("Até", dtpFim)
            cmbMovimento.Items.AddRange({"Instalados e retirados", "Instalados", "Retirados"})
            cmbMovimento.SelectedIndex = 0
            AdicionarControle("Movimento", cmbMovimento)
            AdicionarControle("", btPesquisar)
            ModoRelatorio("RelMedidoresInstaladosRetirados")
            ' SQLLista always appends strFiltro after WHERE. Filtrar runs here so the filter and
            ' its values exist before any listing.
            Filtrar()
        End Sub

        Protected Overrides Function SQLLista() As String
            ' The LEFT JOIN keeps movements whose id_medidor matches no medidor, with Medidor
            ' null. Any quantity not below zero, including 0, shows as Instalado, although the
            ' Instalados filter takes only quantities above 0.
            Return "SELECT `rm`.`data` AS `Data`, IF(`rm`.`quantidade` < 0, 'Retirado', 'Instalado') AS `Movimento`, `rm`.`id` AS `Protocolo`, `rm`.`id_uc` AS `UC`, " &
                   "`med`.`numero` AS `Medidor`, `rm`.`tipo_medidor` AS `Tipo`, `rm`.`tipo_fase` AS `Fase`, `rm`.`descr_class_comercial` AS `Serviço` " &
                   "FROM `rel_medidores` `rm` LEFT JOIN `" & classPrincipal.strBD_Medicao & "`.`medidor` `med` ON `med`.`id` = `rm`.`id_medidor` WHERE " & strFiltro & " ORDER BY `rm`.`data`"
        End Function

        Private Sub Filtrar()
            ' Choose is 1-based, so combo indices 0, 1 and 2 map to no condition, positive
            ' quantities and negative quantities.
            strFiltro = "`rm`.`data` >= ? AND `rm`.`data` < ?" & Choose(cmbMovimento.SelectedIndex + 1, "", " AND `rm`.`quantidade` > 0", " AND `rm`.`quantidade` < 0")
            ' The end bound is the day after dtpFim, used with <. A range from the 1st to the 15th
            ' therefore takes data >= day 1 and < day 16, including any time on the 15th.
            objFiltroValores = {dtpInicio.Value.Date, dtpFim.Value.Date.AddDays(1)}
        End Sub

        Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisar.Click
            ' Only the dates are compared, so the same day with different times passes.
            If dtpFim.Value.Date < dtpInicio.Value.Date Then
                MessageBox.Show("A data final é anterior à inicial.", classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Filtrar must run before Listar so the list uses the current dates and movement
            ' choice.
            Filtrar()
            Listar()
        End Sub

    End Class

End Namespace
