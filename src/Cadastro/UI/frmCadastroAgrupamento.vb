Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos agrupamentos (agrupamento) a que as unidades consumidoras pertencem (uc.id_agrupamento).</summary>
    Public Class frmCadastroAgrupamento
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Agrupamentos", "", "agrupamento")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
