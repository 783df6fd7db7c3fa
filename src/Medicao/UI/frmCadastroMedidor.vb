Namespace Global.Medicao.UI

    ''' <summary>
    ''' Cadastro dos medidores (medidor do banco de medição pBancoMedicao), que as conclusões das
    ''' ordens de serviço pesquisam (modPesquisa.PesquisarMedidor). Cada alteração grava a auditoria
    ''' (medidor_auditoria) da linha antes ("O") e depois ("U").
    ''' </summary>
    Public Class frmCadastroMedidor
        Inherits Cadastro.UI.frmCadastroPadrao

        ''' <summary>
        ''' pBancoMedicao goes to Configurar and to every combo, so the medidor table and all its
        ''' lookup tables come from that one database.
        ''' </summary>
        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Medidores", pBancoMedicao, "medidor", "id", "`numero`")
            bolAuditoria = True
            AdicionarCampo("numero", "Número", True)
            AdicionarCampo("modelo", "Modelo")
            ' Fabricante and tipo de medidor are stored by id with a descricao_ column named
            ' beside them. frmRelSaldoMedidor filters on id_tipo_medidor but groups and labels by
            ' descricao_tipo_medidor.
            AdicionarCombo("id_fabricante", "Fabricante", pBancoMedicao, "fabricante", "descricao_fabricante", True)
            AdicionarCombo("id_tipo_medidor", "Tipo de Medidor", pBancoMedicao, "tipo_medidor_almox", "descricao_tipo_medidor", True)
            ' The phase type comes from a fixed three-item list, not from a table.
            AdicionarLista("descricao_tipo_fase", "Tipo de Fase", False, "Monofásico", "Bifásico", "Trifásico")
            AdicionarCampo("fase_ligacao", "Fase de Ligação")
            ' These four combos pass "" and "descricao" twice, unlike the id-based ones above. The
            ' column they fill is itself named descricao_..., holding the description rather than
            ' an id.
            AdicionarCombo("descricao_tensao", "Tensão", pBancoMedicao, "tensao", "", False, "descricao", "descricao")
            AdicionarCombo("descricao_corrente", "Corrente", pBancoMedicao, "corrente", "", False, "descricao", "descricao")
            AdicionarCombo("descricao_disjuntor", "Disjuntor", pBancoMedicao, "disjuntor", "", False, "descricao", "descricao")
            AdicionarCombo("descricao_tipo_padrao_medicao", "Padrão de Medição", pBancoMedicao, "tipo_padrao_medicao", "", False, "descricao", "descricao")
            AdicionarCombo("id_transformador", "Transformador", pBancoMedicao, "transformador", "descricao_transformador")
            AdicionarCampo("numero_digitos", "Número de Dígitos", False, "N")
            AdicionarCampo("const_kwh", "Constante kWh", False, "N")
            AdicionarCampo("ultima_leitura_kwh", "Última Leitura kWh", False, "N")
            AdicionarCampo("lacre_medidor", "Lacre do Medidor")
            AdicionarCampo("lacre_caixa", "Lacre da Caixa")
            AdicionarCampo("outros_lacres", "Outros Lacres")
            AdicionarCampo("id_almox", "Código no Almoxarifado", False, "N")
            ' Situação is shown by descricao and kept by sigla. frmRelSaldoMedidor counts the
            ' siglas 'V' and 'I', so those siglas decide its columns.
            AdicionarCombo("situacao", "Situação", pBancoMedicao, "situacao", "", True, "descricao", "sigla")
        End Sub

    End Class

End Namespace
