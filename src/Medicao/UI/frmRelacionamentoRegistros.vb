Namespace Global.Medicao.UI

    ''' <summary>
    ''' Relaciona cada unidade consumidora (uc) ao ramal do banco de medição que a atende
    ''' (uc.id_ramal), gravando a auditoria da unidade (uc_auditoria) antes ("O") e depois ("U").
    ''' </summary>
    Public Class frmRelacionamentoRegistros
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New()
            Configurar("Relacionamento Ramal x Unidade Consumidora", "", "uc", "id", "`nome`")
            bolAuditoria = True
            CType(AdicionarCampo("zlc", "Zona/Livro/Conta").Controle, TextBox).ReadOnly = True
            CType(AdicionarCampo("nome", "Nome").Controle, TextBox).ReadOnly = True
            AdicionarCombo("id_ramal", "Ramal", classPrincipal.strBD_Medicao, "ramal", "", True)
            btNovo.Visible = False
            btExcluir.Visible = False
        End Sub

        Protected Overrides Function Validar() As String
            Return IIf(objChave Is Nothing, "Escolha na lista a unidade consumidora.", "")
        End Function

    End Class

End Namespace
