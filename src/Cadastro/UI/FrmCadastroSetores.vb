Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos setores das classificações comerciais (setor_clas_comercial): os botões de setor da lista de ordens de serviço.</summary>
    Public Class FrmCadastroSetores
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Setores", "", "setor_clas_comercial", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
