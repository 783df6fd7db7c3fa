Imports Modulos

Namespace Global.Veiculos.UI

    ''' <summary>
    ''' Informações do atendimento de uma ordem de serviço: chegada ao local, localização do defeito,
    ''' desalocação da equipe e fim previsto. Gravadas na OS e nas da lista pListaProtocolos (SQL
    ''' "( ... )" de protocolos do mesmo sub-número); a conclusão da OS as exige.
    ''' </summary>
    Public Class frmMovtoVeiculoInfo

        ''' <summary>
        ''' The opened order. Its own values are the only ones loaded for display.
        ''' </summary>
        Private os_id As Long
        Private os_id_sub As Integer
        ''' <summary>
        ''' SQL list "( ... )" of protocols that all receive the same times on save.
        ''' </summary>
        Private lista_protocolos As String

        Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer, ByVal pBancoVeiculos As String, ByVal pBancoDados As String, ByVal pSomenteLeitura As Boolean, ByVal pListaProtocolos As String, ByVal pClassificacao As String)
            InitializeComponent()
            os_id = pProtocolo
            os_id_sub = pSubProtocolo
            ' Example: protocol 1234 with no list gives "( 1234 )".
            lista_protocolos = IIf(String.IsNullOrEmpty(pListaProtocolos), "( " & pProtocolo & " )", pListaProtocolos)
            ' In read-only mode the form still shows the times, and only saving is disabled.
            btSalvar.Enabled = Not pSomenteLeitura
            Me.Text &= " - " & pClassificacao
        End Sub

        Private Sub frmMovtoVeiculoInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            txtProtocolo.Text = os_id & "-" & os_id_sub
            ' Only the opened order is read, although the save writes every order in the list.
            Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `data_atend_chegada`, `data_atend_localizacao`, `data_atend_desalocacao`, `data_atend_fim_previsto` FROM `os` WHERE `id` = ? AND `id_sub` = ?", os_id, os_id_sub)
            ' Each picker's Tag holds the column it maps to, so every Tag must be one of the four
            ' columns selected above.
            For Each dtp As DateTimePicker In New DateTimePicker() {dtpChegada, dtpLocalizacao, dtpDesalocacao, dtpFimPrevisto}
                ' A missing row or a null column leaves the picker unchecked. AndAlso skips the
                ' field read when rs.EOF is true.
                dtp.Checked = Not rs.EOF AndAlso Not IsDBNull(rs.Fields(dtp.Tag).Value)
                If dtp.Checked Then dtp.Value = rs.Fields(dtp.Tag).Value
            Next
        End Sub

        Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click
            ' All four pickers must be checked before anything is written.
            If Not (dtpChegada.Checked And dtpLocalizacao.Checked And dtpDesalocacao.Checked And dtpFimPrevisto.Checked) Then
                MsgBox("Informe a chegada, a localização, a desalocação e o fim previsto do atendimento!", MsgBoxStyle.Exclamation, "Informação requerida")
                Exit Sub
            End If
            ' Example: arrival 10:00 with location 09:50 is rejected. The forecast end is not
            ' compared with the other times.
            If dtpLocalizacao.Value < dtpChegada.Value Or dtpDesalocacao.Value < dtpLocalizacao.Value Then
                MsgBox("A localização não pode ser anterior à chegada, nem a desalocação à localização!", MsgBoxStyle.Exclamation, "Informação inválida")
                Exit Sub
            End If
            ' Every order in the list with the same sub-number gets identical times and the saving
            ' user.
            classMySQL.ExecutarParametros("UPDATE `os` SET `data_atend_chegada` = ?, `data_atend_localizacao` = ?, `data_atend_desalocacao` = ?, `data_atend_fim_previsto` = ?, `usuario_info_veiculo` = ? " &
                                          "WHERE `id` IN " & lista_protocolos & " AND `id_sub` = ?", dtpChegada.Value, dtpLocalizacao.Value, dtpDesalocacao.Value, dtpFimPrevisto.Value, classPrincipal.usuario.id, os_id_sub)
            ' The history line is written only for the opened order.
            classPrincipal.GravarHistoricoOs("INFORMAÇÕES DO ATENDIMENTO: CHEGADA " & Format(dtpChegada.Value, "dd/MM/yyyy HH:mm") & ", DESALOCAÇÃO " & Format(dtpDesalocacao.Value, "dd/MM/yyyy HH:mm"), 0, 0, 0, os_id, os_id_sub)
            Me.Close()
        End Sub

        Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
            Me.Close()
        End Sub

    End Class

End Namespace
