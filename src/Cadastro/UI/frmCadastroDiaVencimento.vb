Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos dias de vencimento (dia_vencimento) que as telas de ligação e transferência oferecem.</summary>
    Public Class frmCadastroDiaVencimento
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Dias de Vencimento", "", "dia_vencimento", "id", "`dia`")
            AdicionarCampo("dia", "Dia", True, "N")
        End Sub

    End Class

End Namespace
