Namespace Global.Cadastro.UI

    ''' <summary>Cadastro das famílias de equipamentos (dano_eletrico_equipamento_familia) das reclamações de dano elétrico.</summary>
    Public Class frmCadastroDanEleEqFamilia
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Famílias de Equipamentos (Dano Elétrico)", "", "dano_eletrico_equipamento_familia", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
