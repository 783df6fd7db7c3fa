Namespace Global.Medicao.UI

    ''' <summary>
    ''' Saldo de medidores: por tipo de medidor (todos ou o escolhido), quantos medidores do banco de
    ''' medição estão vagos (situação V, o saldo em estoque), instalados (I) e em outras situações.
    ''' </summary>
    Public Class frmRelSaldoMedidor
        Inherits Cadastro.UI.frmCadastroPadrao

        Friend cmbTipoMedidor As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Friend WithEvents btPesquisar As New Button With {.Text = "Pesquisar"}

        Public Sub New()
            Configurar("Saldo de Medidores", classPrincipal.strBD_Medicao, "medidor", "Tipo de Medidor")
            AdicionarControle("Tipo de Medidor (vazio = todos)", cmbTipoMedidor)
            AdicionarControle("", btPesquisar)
            ModoRelatorio("RelSaldoMedidor")
        End Sub

        Private Sub frmRelSaldoMedidor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' The combo lists tipo_medidor_almox rows ordered by descricao, filled when the form
            ' loads.
            classPrincipal.CarregaTabelaComboBox(cmbTipoMedidor, "tipo_medidor_almox", "id", "descricao", "", "descricao", "ASC", strBanco, False)
        End Sub

        Protected Overrides Function SQLLista() As String
            ' A MySQL comparison yields 1 or 0, so SUM counts the matches. For situações V, V, I,
            ' null and R: Saldo 2, Instalados 1, Outras 2 (IFNULL counts null as other), Total 5.
            ' Null and '' descriptions group separately, yet both show as ''.
            Return "SELECT IFNULL(`descricao_tipo_medidor`, '') AS `Tipo de Medidor`, SUM(`situacao` = 'V') AS `Saldo (Vagos)`, SUM(`situacao` = 'I') AS `Instalados`, " &
                   "SUM(IFNULL(`situacao`, '') NOT IN ('V', 'I')) AS `Outras Situações`, COUNT(*) AS `Total` FROM " & NomeTabela &
                   IIf(strFiltro = "", "", " WHERE " & strFiltro) & " GROUP BY `descricao_tipo_medidor` ORDER BY `descricao_tipo_medidor`"
        End Function

        Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisar.Click
            ' SelectedIndex -1 means no type was chosen. Both the condition and the parameter
            ' array then go empty, so SQLLista omits WHERE.
            strFiltro = IIf(cmbTipoMedidor.SelectedIndex < 0, "", "`id_tipo_medidor` = ?")
            objFiltroValores = IIf(cmbTipoMedidor.SelectedIndex < 0, New Object() {}, New Object() {classPrincipal.GetValorComboBoxDDS(cmbTipoMedidor, 0)})
            ' strFiltro and objFiltroValores are set before Listar, which builds its SQL from
            ' them.
            Listar()
        End Sub

    End Class

End Namespace
