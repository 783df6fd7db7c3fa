Namespace Global.Cadastro.UI

    ''' <summary>
    ''' Cadastro dos tipos de atendimento: as classificações comerciais (classificacao_comercial) que
    ''' o atendimento comercial registra (10.xx informações, 20.xx reclamações, 30.xx serviços, 200.xx
    ''' urgências), com os prazos, o setor e as marcas que as ordens de serviço e os relatórios leem.
    ''' </summary>
    Public Class frmCadastroTipoAtendimento
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Tipos de Atendimento", "", "classificacao_comercial")
            AdicionarCampo("id", "Código", True)
            AdicionarCampo("descricao", "Descrição", True)
            AdicionarCampo("prazo_urbano", "Prazo Urbano", False, "N")
            AdicionarCampo("prazo_rural", "Prazo Rural", False, "N")
            AdicionarLista("unidade", "Unidade do Prazo", False, "dias", "horas")
            AdicionarCampo("prazo_uteis", "Prazo em Dias Úteis", False, "B")
            AdicionarCombo("id_setor", "Setor", "", "setor_clas_comercial", "ds_setor")
            AdicionarCampo("ouvidoria", "Ouvidoria", False, "B")
            AdicionarCampo("anexoi", "Anexo I", False, "B")
            AdicionarCampo("calc_der_fer", "Calcula DER/FER", False, "B")
            AdicionarCampo("controle_movimentacao", "Controle de Movimentação", False, "B")
            AdicionarCampo("cod_baixa", "Conclusão Liberada", False, "B")
            AdicionarCampo("imprime_os_automatica", "Imprime OS Automática", False, "B")
            AdicionarCampo("imprime_aviso_automatico", "Imprime Aviso Automático", False, "B")
            AdicionarCampo("id_fatwin", "Código no Faturamento")
            AdicionarCampo("historico", "Histórico", False, "M")
        End Sub

    End Class

End Namespace
