' Form that shows one service order, found by protocol and sub-protocol, and lets the user save a
' completion type for it. The constructor stores both keys. Load fills the type list and reads the
' matching `os` row into read-only fields. Concluir writes the chosen type back to that row and
' closes the form. Closing notifies the owner and then disposes the form.
Imports Modulos

Public Class frmOrdemServicoConclusaoTipo

    ''' <summary>
    ''' Together with sub_protocolo, this identifies the `os` row. Both are set once in the
    ''' constructor and used by both the lookup and the update.
    ''' </summary>
    Private protocolo As String = ""
    Private sub_protocolo As Integer = 0

    Public Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer)

        ' Esta chamada é requerida pelo designer.
        InitializeComponent()

        ' Adicione quaisquer inicializações após a chamada InitializeComponent().
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo

    End Sub

    ''' <summary>
    ''' Runs on every close, whether from Fechar or after a successful update, so the owner callback
    ''' also fires when nothing was saved.
    ''' </summary>
    Private Sub frmOrdemServicoConclusaoTipo_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not Me.Owner Is Nothing Then
            Select Case Me.Owner.Name
                Case "frmOrdemServico"
                    ' CallByName finds the method by name at run time, so renaming it on the owner
                    ' fails only when this line runs.
                    CallByName(Me.Owner, "ChamaConclusaoOS_30", CallType.Method)
                Case Else
            End Select
        End If
        If Not Me.Owner Is Nothing Then
            Me.Owner.BringToFront()
        End If
        Me.Dispose()
    End Sub

    Private Sub frmOrdemServicoConclusaoTipo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Not Me.Owner Is Nothing Then
            Me.Icon = Me.Owner.Icon
        End If
        '
        CarregaTabelaComboBox(Me.cmbTipoConclusaoOs, "tipo_conclusao_os", "id", "descricao", "", "descricao", "ASC", Nothing, True)
        '
        Call LocalizarOS(protocolo, sub_protocolo)
    End Sub

    Private Sub LocalizarOS(ByVal id_protocolo As String, ByVal id_sub As Integer)
        Dim Sql As String = ""
        Dim rs As New ADODB.Recordset
        '
        Sql = "SELECT data, id_class_comercial, (SELECT descricao FROM classificacao_comercial WHERE id = id_class_comercial) AS descricao_class_comercial, solicitante, descricao_motivo, prazo, ti, id_uc, id_reclamante, nome, historico, data_prevista_religamento, id_tipo_conclusao_os "
        Sql = Sql & "FROM os "
        ' Backslashes are doubled before quotes are escaped, so O'B becomes O\'B. Reversing the
        ' order would double the escaping backslash as well.
        Sql = Sql & "WHERE id = '" & Replace(Replace(id_protocolo, "\", "\\"), "'", "\'") & "' "
        Sql = Sql & "AND id_sub = " & id_sub & " "
        '
        If classMySQL.Consultar(Sql, rs, True, True) Then
            ' When no row matches, every field stays blank and no message is shown.
            If rs.RecordCount > 0 Then
                txtCodigo.Text = id_protocolo
                txtSubCodigo.Text = id_sub
                txtDataSolicitacao.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss")
                txtCodigoComercial.Text = rs.Fields("id_class_comercial").Value & ""
                txtDescrCodComercial.Text = rs.Fields("descricao_class_comercial").Value.ToString
                txtNomeSolicitante.Text = rs.Fields("solicitante").Value.ToString
                txtMotivo.Text = rs.Fields("descricao_motivo").Value.ToString
                '
                If Not IsDBNull(rs.Fields("id_uc").Value) Then
                    lblVar.Text = "Código UC:"
                    txtCodigoVar.Text = rs.Fields("id_uc").Value
                Else
                    lblVar.Text = "Cód Recl.:"
                    txtCodigoVar.Text = rs.Fields("id_reclamante").Value
                End If
                '
                txtDescricaoVar.Text = rs.Fields("nome").Value.ToString
                txtTI.Text = rs.Fields("ti").Value.ToString
                txtPrazo.Text = rs.Fields("prazo").Value & ""
                txtHistorico.Text = rs.Fields("historico").Value.ToString
                '
                If Not IsDBNull(rs.Fields("prazo").Value) Then
                    If rs.Fields("prazo").Value > 0 Then
                        Dim Data As Date
                        Data = rs.Fields("data").Value
                        txtDataVencto.Text = Format(Data.AddDays(rs.Fields("prazo").Value), "dd/MM/yyyy")
                    Else
                        txtDataVencto.Text = "<Sem prazo>"
                    End If
                Else
                    txtDataVencto.Text = "<Sem prazo>"
                End If
                '
            End If
        End If
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btConcluir_Click(sender As System.Object, e As System.EventArgs) Handles btConcluir.Click
        Dim Sql As String = ""
        '
        Sql = "UPDATE `os` SET "
        ' The id goes into the SQL unquoted, while the description is quoted and escaped the same
        ' way as the protocol.
        Sql = Sql & "`id_tipo_conclusao_os` = " & GetValorComboBoxDDS(Me.cmbTipoConclusaoOs, 0) & ", "
        Sql = Sql & "`ds_tipo_conclusao_os` = '" & (GetValorComboBoxDDS(Me.cmbTipoConclusaoOs, 1)).ToString.Replace("\", "\\").Replace("'", "\'") & "' "
        Sql = Sql & "WHERE `id` = '" & Replace(Replace(protocolo, "\", "\\"), "'", "\'") & "' "
        Sql = Sql & "AND `id_sub` = " & sub_protocolo & " "
        '
        If Not classMySQL.Executar(Sql, True, True, 0) Then
            MsgBox("Ocorreu um erro ao concluir a ordem de serviço!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        '
        Me.Close()
    End Sub

End Class
