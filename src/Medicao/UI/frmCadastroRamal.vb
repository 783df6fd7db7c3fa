Namespace Global.Medicao.UI

    ''' <summary>
    ''' Cadastro dos ramais (ramal do banco de medição pBancoMedicao), que as conclusões das ordens
    ''' de serviço pesquisam (modPesquisa.PesquisarRamal). Cada alteração grava a auditoria
    ''' (ramal_auditoria) da linha antes ("O") e depois ("U").
    ''' </summary>
    Public Class frmCadastroRamal
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String, ByVal pBancoAlmox As String, ByVal pBancoVida As String, ByVal pBancoDados As String, ByVal pForm As Form)
            Configurar("Cadastro de Ramais", pBancoMedicao, "ramal")
            bolAuditoria = True
            AdicionarCampo("descricao", "Descrição", True)
            AdicionarCombo("id_almox", "Material", pBancoMedicao, "material", "descricao_almox", True)
            AdicionarCombo("descricao_formacao", "Formação", pBancoMedicao, "formacao", "", False, "descricao", "descricao")
            AdicionarCampo("fase_a", "Fase A", False, "B")
            AdicionarCampo("fase_b", "Fase B", False, "B")
            AdicionarCampo("fase_c", "Fase C", False, "B")
            AdicionarCampo("fase_n", "Neutro", False, "B")
            AdicionarLista("tipo_ligacao", "Tipo de Ligação (A aérea, S subterrânea)", True, "A", "S")
            AdicionarCombo("situacao", "Situação", pBancoMedicao, "situacao", "", False, "descricao", "sigla")
            AdicionarCampo("ativo", "Ativo", False, "B")
        End Sub

    End Class

End Namespace
