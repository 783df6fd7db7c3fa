Namespace Global.Medicao.UI

    ''' <summary>
    ''' Cadastro dos transformadores (transformador do banco de medição), que os medidores
    ''' escolhem; aberto com pId, mostra esse transformador.
    ''' </summary>
    Public Class frmCadastroTransformador
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pId As Integer)
            Configurar("Cadastro de Transformadores", classPrincipal.strBD_Medicao, "transformador", "id", "`descricao`")
            If pId <> 0 Then objChave = pId
            AdicionarCampo("numero", "Número", True)
            AdicionarCampo("descricao", "Descrição", True)
            AdicionarCampo("potencia", "Potência (kVA)", False, "N")
            AdicionarCombo("situacao", "Situação", classPrincipal.strBD_Medicao, "situacao", "", False, "descricao", "sigla")
        End Sub

    End Class

End Namespace
