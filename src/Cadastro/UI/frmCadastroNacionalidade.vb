Namespace Global.Cadastro.UI

    ''' <summary>Cadastro das nacionalidades (nacionalidade) dos consumidores.</summary>
    Public Class frmCadastroNacionalidade
        Inherits frmCadastroPadrao

        ''' <summary>
        ''' The only field is the description. The id is not a field, so the base screen takes the
        ''' key of a new row from GetLastInsertID.
        ''' </summary>
        Public Sub New()
            Configurar("Cadastro de Nacionalidades", "", "nacionalidade", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
