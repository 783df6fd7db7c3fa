Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos arquivos HTML (caminho_html_informacao) que a tela de informações mostra para cada classificação comercial.</summary>
    Public Class frmCadastroCaminhoHtmlInformacao
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Caminho dos HTML de Informações", "", "caminho_html_informacao", "id", "`id_class_comercial`")
            AdicionarCampo("id_class_comercial", "Classificação Comercial", True)
            AdicionarCampo("descricao", "Descrição")
            AdicionarCampo("caminho", "Caminho do Arquivo", True)
        End Sub

    End Class

End Namespace
