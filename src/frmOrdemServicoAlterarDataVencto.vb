' A Windows Forms dialog that changes the invoice due day of one consumer unit inside an
' attendance protocol. The constructor stores the protocol, classification, consumer and unit ids,
' fills the due-day combo and calls InserirRegistro with "I". Load then reads the uc and
' consumidor tables to fill the display fields. Saving needs a chosen day and a solicitant; it
' then calls InserirRegistro with "F", opens a work order for a sub-protocol, writes history,
' audits around an UPDATE of uc.dia_vencimento and concludes the order. The salvo flag blocks
' closing until Save or Cancel sets it.
Imports Modulos
Imports Relatorio.UI
Imports System.Windows.Forms
Imports ADODB
Imports Apoio.UI

Public Class frmOrdemServicoAlterarDataVencto
    Private protocolo As String = ""
    ''' <summary>
    ''' Zero until AbrirOS returns a value in Salvar; history, both audits, ConcluirOS and the
    ''' printout all use it.
    ''' </summary>
    Private subProtocolo As Integer = 0
    Private codigoClassificacaoComercial As String = ""
    Private id_uc As Double = 0.0
    Private id_consumidor As Double = 0.0
    ''' <summary>
    ''' FormClosing cancels every close while this is False; only a confirmed save or Cancel sets
    ''' it.
    ''' </summary>
    Private salvo As Boolean = False
    Private ti As String = ""
    ''' <summary>
    ''' Contact values from the consumidor row; the phone ones keep digits only.
    ''' </summary>
    Private ctrlContatoEmail As String = ""
    Private ctrlContatoTelefone As String = ""
    Private ctrlContatoFax As String = ""
    Private ctrlContatoCelular As String = ""

    Public Sub New(ByVal pProtocolo As String, ByVal pCodigoClassificacaoComercial As String, ByVal pZLC As String, ByVal pCodigoConsumidor As Double, ByVal pCodigoUC As Double, ByVal pTI As String)

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada InitializeComponent().
        protocolo = pProtocolo
        codigoClassificacaoComercial = pCodigoClassificacaoComercial
        ' Prefixes the title with the classification code, so code "123" and title "X" give "123 -
        ' X"; the printed protocol title reuses this text.
        Me.Text = pCodigoClassificacaoComercial & " - " + Me.Text
        id_consumidor = pCodigoConsumidor
        id_uc = pCodigoUC
        ti = pTI

        ' Fills the combo before the form is shown, so the check in btSalvar_Click has items to
        ' choose from.
        CarregaVencimento(cmbDiaVencimento, False)

        ' Runs in the constructor, so this "I" record is written even if the form is never shown;
        ' Save and Cancel each follow with an "F" record.
        InserirRegistro(protocolo, codigoClassificacaoComercial, "I", 0, 0, "", 0, "", 0, "", "")

    End Sub

    Private Sub frmAtendimentoMedidorAfericao_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not salvo Then
            MsgBox("Clique em Salvar ou Cancelar para encerar esse atendimento corretamente.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenção")
            ' Also stops closing from the title bar or the keyboard.
            e.Cancel = True
        End If
    End Sub

    Private Sub frmAtendimentoMedidorAfericao_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        LocalizarUC(id_uc)
    End Sub

    ''' <summary>
    ''' The parameter hides the field of the same name; Load passes the field.
    ''' </summary>
    Private Sub LocalizarUC(ByVal id_uc As Double)
        Dim sql As String = ""
        Dim rst As Recordset = New ADODB.Recordset

        LimparForm(Me)

        sql = "select dia_vencimento,id_consumidor, grupo, fase_ligacao, tipo_fase, grupo, nome, zlc, endereco, cidade, bairro "
        sql &= "from uc "
        sql &= "where id = " & id_uc & " "
        If classMySQL.Consultar(sql, rst, True, True) Then
            ' With no row the fields keep what LimparForm left, and nothing is looked up in
            ' consumidor.
            If rst.RecordCount > 0 Then
                txtProtocolo.Text = protocolo
                txtCodigoConsumidor.Text = rst.Fields("id_consumidor").Value
                ' The current day is kept here and written to history as the previous day on save.
                txtDiaVencto.Text = rst.Fields("dia_vencimento").Value.ToString
                txtCodigoUC.Text = id_uc
                ' Appending "" turns a database Null into an empty string.
                txtNome.Text = rst.Fields("nome").Value & ""
                txtSolicitante.Text = txtNome.Text
                txtEndereco.Text = rst.Fields("endereco").Value & ""
                txtBairro.Text = rst.Fields("bairro").Value & ""
                txtZLC.Text = rst.Fields("zlc").Value & ""
                txtCidade.Text = rst.Fields("cidade").Value & ""
                txtGrupo.Text = rst.Fields("grupo").Value & ""

                Dim rstC As Recordset = New ADODB.Recordset
                sql = "SELECT `email`, `telefone`, `fax`, `celular`, `conta_corrente`, `agencia`, `id_banco` "
                sql &= "FROM `consumidor` "
                ' Uses the consumer id read from the uc row, not the id_consumidor given to the
                ' constructor.
                sql &= "WHERE `id` = " & rst.Fields("id_consumidor").Value & " "
                If classMySQL.Consultar(sql, rstC, True, True) Then
                    txtCelular.Clear()
                    txtEmail.Clear()
                    txtFax.Clear()
                    txtTelefone.Clear()
                    ' Anything other than exactly one row blanks all four contacts.
                    If rstC.RecordCount = 1 Then
                        ctrlContatoCelular = GetNumericFromString(rstC.Fields("celular").Value.ToString)
                        ctrlContatoEmail = Trim(rstC.Fields("email").Value.ToString)
                        ctrlContatoFax = GetNumericFromString(rstC.Fields("fax").Value.ToString)
                        ctrlContatoTelefone = GetNumericFromString(rstC.Fields("telefone").Value.ToString)
                    Else
                        ctrlContatoCelular = ""
                        ctrlContatoEmail = ""
                        ctrlContatoFax = ""
                        ctrlContatoTelefone = ""
                    End If
                    txtCelular.Text = ctrlContatoCelular
                    txtEmail.Text = ctrlContatoEmail
                    txtFax.Text = ctrlContatoFax
                    txtTelefone.Text = ctrlContatoTelefone
                    rstC.Close()
                End If
            End If
            rst.Close()
        End If
    End Sub

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
        ' Index -1 means no day is chosen; the dropdown opens to prompt a choice.
        If cmbDiaVencimento.SelectedIndex = -1 Then
            MsgBox("Selecione o dia de vencimento da fatura!", MsgBoxStyle.Exclamation)
            cmbDiaVencimento.Select()
            cmbDiaVencimento.DroppedDown = True
        Else
            Salvar()
        End If
    End Sub

    Private Sub Salvar()
        ' Only the solicitant is checked; a non-empty message blocks the save.
        Dim strMensagem As String = TestarCampos(New Control() {txtSolicitante})
        If strMensagem.Length > 0 Then
            MsgBox(strMensagem, MsgBoxStyle.Exclamation, "Informação requerida")
        Else

            ' Answering No leaves salvo False, so the form stays open.
            If MsgBox("Deseja salvar os dados?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If

            'Cria um subprotocolo para concluir o protocolo
            InserirRegistro(protocolo, codigoClassificacaoComercial, "F", 0, 0, "", 0, "", 0, "", "")
            Dim strMsgLog As String = ""
            subProtocolo = AbrirOS(protocolo, id_consumidor, codigoClassificacaoComercial, txtSolicitante.Text, txtObs.Text, id_uc, ti, 0, "", 0, "", 0, 0, usuario.id_posto_atendimento, usuario.ds_posto_atendimento, "")
            ' When id_uc is 55 and the consumer is 7, the IIf pair passes 55, 7, 0; when id_uc is
            ' 0 it passes 0, 0, 7.
            GravarHistoricoOs("Vencimento anterior: " & txtDiaVencto.Text & "  " & txtObs.Text, id_uc, IIf(id_uc = 0, 0, id_consumidor), IIf(id_uc = 0, id_consumidor, 0), protocolo, subProtocolo, "0")
            ' The "O" audit runs before the UPDATE and the "U" audit after it, so both sides of
            ' the change are recorded.
            Call SalvarAuditoria("uc", txtCodigoUC.Text, "O", protocolo, subProtocolo, codigoClassificacaoComercial, "")

            strMsgLog = "UPDATE uc SET "
            ' Day 10 and unit 55 give "UPDATE uc SET dia_vencimento = 10 WHERE id = 55 ".
            strMsgLog &= "dia_vencimento = " & cmbDiaVencimento.SelectedItem.ToString() & " "
            strMsgLog &= "WHERE id = " & id_uc & " "
            'Altera o dia de vencimento
            Call classMySQL.Executar(strMsgLog, True, True, 0)

            Call SalvarAuditoria("uc", txtCodigoUC.Text, "U", protocolo, subProtocolo, codigoClassificacaoComercial, "")
            ConcluirOS(protocolo, "Concluída", "Aprovada", subProtocolo)
            ' Set before any Close so FormClosing lets it through.
            salvo = True

            ' When printing is on, this method does not close the form; because salvo is True, the
            ' user can close it freely.
            If GetConfig("atendimento.ImprimeProtocolo", Nothing, "", "") = "S" Then
                Dim frmA As New frmAguarde
                frmA.Show(Me)
                AtendimentoProtocolo(Me, protocolo, subProtocolo, Me.Text & " - Alteração Data de Vencimento para: " & cmbDiaVencimento.Text, "", True, txtSolicitante.Text, GetValorCampoTabela("cpf_cnpj", "consumidor", "id = " & id_consumidor, "", True, ""), "Unidade Consumidora: " & txtNome.Text & " - CPF/CNPJ: " & GetValorCampoTabela("cpf_cnpj", "uc", "id = " & id_uc, "", True, "") & " - Endereço: " & txtEndereco.Text & " - " & txtBairro.Text & " - " & txtCidade.Text & IIf(txtObs.Text <> "", " - Observação: " & txtObs.Text, "") & ".", "")
                frmA.Close()
            Else
                Close()
            End If
        End If
    End Sub

    Private Sub frmAtendimentoComercial_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the form's resources once it has closed.
        Dispose()
    End Sub

    Private Sub btCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btCancelar.Click
        ' Cancel records "F" like Save but opens no work order and changes nothing in uc.
        InserirRegistro(protocolo, codigoClassificacaoComercial, "F", 0, 0, "", 0, "", 0, "", "")
        salvo = True
        Me.Close()
    End Sub

    Private Sub txtTelefone_GotFocus(sender As Object, e As System.EventArgs) Handles txtFax.GotFocus, txtCelular.GotFocus, txtTelefone.GotFocus
        ' On entry the formatting is stripped to digits so the raw number is edited; sender is
        ' late-bound, so this works for any of the three boxes.
        sender.Text = GetNumericFromString(sender.Text)
        sender.SelectAll()
    End Sub

    Private Sub txtTelefone_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFax.KeyPress, txtCelular.KeyPress, txtTelefone.KeyPress
        ' SomenteInteger gets each key press before the character reaches the box.
        SomenteInteger(e.KeyChar, sender, False)
    End Sub

    Private Sub txtTelefone_LostFocus(sender As Object, e As System.EventArgs) Handles txtFax.LostFocus, txtCelular.LostFocus, txtTelefone.LostFocus
        ' Reformats the digits when focus leaves, undoing the stripping done in the GotFocus
        ' handler.
        sender.Text = FormatTelefone(sender.Text, "48")
    End Sub

End Class
