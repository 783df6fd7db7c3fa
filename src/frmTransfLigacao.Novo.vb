' Form that starts a transfer from a protocol, a commercial classification code and a unit id: the
' constructor stores them, writes a first record, fills the lookup combos and finds the unit,
' while Novo resets the form.
Imports ADODB
Imports Modulos

Partial Public Class frmTransfLigacao
    Inherits System.Windows.Forms.Form

    Private protocolo As String = ""
    Private codigoClassificacaoComercial As String = ""

    Sub New(pProtocolo As String _
            , pCodigoClassificacaoComercial As String _
            , pIdUC As Integer)

        InitializeComponent()

        protocolo = pProtocolo
        codigoClassificacaoComercial = pCodigoClassificacaoComercial
        IdUC = pIdUC

        ' Writes the opening record with action code "I" and zero or empty values for every other
        ' field.
        InserirRegistro(protocolo, codigoClassificacaoComercial, "I", 0, 0, "", 0, "", 0, "", "")

        CarregaComboClasse(cmbClasse, True)
        CarregaVencimento(cmbDiaVencimento, False)
        CarregaComboConjunto()
        CarregaComboTensao()
        CarregaBanco(cmbBanco, "C")
        classPrincipal.CarregaTabelaComboBox(cbAgrupamentos, "agrupamento", "id", "descricao", "", "id", "", "", False)

        ' Runs last, after all the combos are filled.
        LocalizarUC(pIdUC)

    End Sub

    Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
        Novo()
    End Sub

    ''' <summary>
    ''' Clears all fields, then reloads only the class, due-day, set and voltage combos.
    ''' </summary>
    Private Sub Novo()

        LimparForm(Me)
        CarregaComboClasse(cmbClasse, True)
        CarregaVencimento(cmbDiaVencimento, False)
        CarregaComboConjunto()
        CarregaComboTensao()

    End Sub


End Class
