Namespace Global.Cadastro.UI

    ''' <summary>Cadastro das rotas de leitura (rota).</summary>
    Public Class frmCadastroRota
        Inherits frmCadastroPadrao

        Public Sub New()
            ' Binds the form to the `rota` table; the one field added maps column descricao under
            ' the label Descrição.
            Configurar("Cadastro de Rotas", "", "rota")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
