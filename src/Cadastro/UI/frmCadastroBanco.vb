Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos bancos (banco), que o relatório de bancos e as telas de parcelamento e faturas listam.</summary>
    Public Class frmCadastroBanco
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Bancos", "", "banco")
            AdicionarCampo("descricao", "Descrição", True)
            AdicionarCampo("codigo_febraban", "Código Febraban")
        End Sub

    End Class

End Namespace
