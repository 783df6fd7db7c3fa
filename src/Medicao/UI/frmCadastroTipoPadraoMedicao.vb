Namespace Global.Medicao.UI

    ''' <summary>Cadastro dos tipos de padrão de medição (tipo_padrao_medicao); a conclusão lista os ativos.</summary>
    Public Class frmCadastroTipoPadraoMedicao
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Tipos de Padrão de Medição", classPrincipal.strBD_Medicao, "tipo_padrao_medicao", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
            AdicionarCampo("ativo", "Ativo", False, "B")
        End Sub

    End Class

End Namespace
