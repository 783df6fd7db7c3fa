Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos feriados (feriado), que os prazos das ordens de serviço pulam (classPrincipal.VerificaFeriado).</summary>
    Public Class frmCadastroFeriado
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Feriados", "", "feriado", "id", "`data`")
            AdicionarCampo("data", "Data", True, "D")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
