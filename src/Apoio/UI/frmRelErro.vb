Namespace Global.Apoio.UI

    ''' <summary>
    ''' Rastreamento de erros: as linhas do log de erros (log_erro, que classPrincipal.GravaErro
    ''' escreve) do período escolhido, as mais novas primeiro.
    ''' </summary>
    Public Class frmRelErro
        Inherits Cadastro.UI.frmCadastroPadrao

        ''' <summary>
        ''' Read-only listing of log_erro, filtered by a date range that defaults to the last 30
        ''' days. Filtrar turns the two dates into a parameterized filter, and the button applies it
        ''' and reloads the list.
        ''' </summary>
        Friend dtpInicio As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Value = Today.AddDays(-30)}
        Friend dtpFim As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Value = Today}
        Friend WithEvents btPesquisar As New Button With {.Text = "Pesquisar"}

        Public Sub New()
            Configurar("Rastreamento de Erros", classPrincipal.strBD_MelreLia, "log_erro", "id", "`data_hora` DESC")
            AdicionarControle("De", dtpInicio)
            AdicionarControle("Até", dtpFim)
            AdicionarControle("", btPesquisar)
            AdicionarCampo("data_hora", "Data/Hora")
            AdicionarCampo("id_usuario", "Usuário")
            AdicionarCampo("sistema", "Sistema")
            AdicionarCampo("descricao", "Descrição", False, "M")
            AdicionarCampo("comando_sql", "Comando SQL", False, "M")
            ' Every field here is a TextBox, so each is made read-only for consultation.
            For Each cmpCampo As clsCampo In lstCampos
                CType(cmpCampo.Controle, TextBox).ReadOnly = True
            Next
            ModoRelatorio("")
            ' Sets the filter before the first listing, so it starts with the default range.
            Filtrar()
        End Sub

        Private Sub Filtrar()
            strFiltro = "`data_hora` >= ? AND `data_hora` < ?"
            ' The end date plus one day, compared with "<", includes the whole last day. An end of
            ' the 10th becomes < the 11th 00:00, and .Date removes the picker's time of day.
            objFiltroValores = {dtpInicio.Value.Date, dtpFim.Value.Date.AddDays(1)}
        End Sub

        Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisar.Click
            Filtrar()
            Listar()
        End Sub

    End Class

End Namespace
