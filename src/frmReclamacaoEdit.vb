' Edits the complaint texts and optional scheduling date of one row of the `os` table, identified
' by a protocol and sub-protocol pair. The constructor stores the pair and, when both are
' positive, fills the form through LocalizarReclamacao. Load closes the form when both are zero.
' The save button checks the four text boxes before Salvar writes them back with an UPDATE keyed
' on the same pair inside a transaction, committing only when exactly one row changed.
Imports Modulos.classPrincipal
Imports Modulos.classFuncoes
Imports Modulos.classMySQL
Imports ADODB

Public Class frmReclamacaoEdit
    ''' <summary>
    ''' Together with sub_protocolo this is the key of the `os` row. Both are set once in the
    ''' constructor and reused by Salvar's WHERE clause.
    ''' </summary>
    Private protocolo As Long = 0
    Private sub_protocolo As Integer = 0

    Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
        ' Loading runs from the constructor, before Load fires, so the fields are already filled
        ' when the form is first shown.
        If (protocolo > 0 And sub_protocolo > 0) Then
            LocalizarReclamacao(protocolo, sub_protocolo)
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' Verificar campos obrigatórios
        If Trim(txtReclamacao.Text) = "" Then
            MsgBox("Por favor, informe o relato do consumidor!", MsgBoxStyle.Exclamation)
            txtReclamacao.Select()
            Exit Sub
        End If
        If Trim(txtMediacao.Text) = "" Then
            MsgBox("Por favor, informe a mediação pretendida pelo reclamante!", MsgBoxStyle.Exclamation)
            txtMediacao.Select()
            Exit Sub
        End If
        If Trim(txtComunicacaoAcao.Text) = "" Then
            MsgBox("Por favor, informe a comunicação da ação!", MsgBoxStyle.Exclamation)
            txtComunicacaoAcao.Select()
            Exit Sub
        End If
        If Trim(txtSolicitante.Text) = "" Then
            MsgBox("Por favor, informe nome do solicitante!", MsgBoxStyle.Exclamation)
            txtSolicitante.Select()
            Exit Sub
        End If
        Salvar()
    End Sub

    Private Sub frmReclamacaoEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the owning form back to the front once this editor closes.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmReclamacaoEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A form built with both keys at zero never loaded a row, so it closes instead of showing
        ' empty fields.
        If (protocolo = 0 And sub_protocolo = 0) Then
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub LocalizarReclamacao(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        Dim sql As String = ""
        Dim rs As New Recordset

        ' Limpar os dados do Form
        LimparForm(GroupBox1)

        sql = "SELECT `id_class_comercial`, `descr_class_comercial`, `historico`, `mediacao`, `acao`, `solicitante`,`data_agendamento` "
        sql += "FROM `os` "
        sql += "WHERE `id` = " & pProtocolo & " "
        sql += "AND `id_sub` = " & pSubProtocolo & " "

        ' If the query fails, the form shows an error and closes. If no row matches, the fields
        ' stay as LimparForm left them.
        If Consultar(sql, rs, True, True) Then
            If rs.RecordCount > 0 Then
                Me.Text = "Atualizar Informações :: " & rs.Fields("id_class_comercial").Value.ToString & " - " & rs.Fields("descr_class_comercial").Value.ToString
                txtReclamacao.Text = rs.Fields("historico").Value.ToString
                txtMediacao.Text = rs.Fields("mediacao").Value.ToString
                txtComunicacaoAcao.Text = rs.Fields("acao").Value.ToString
                txtSolicitante.Text = rs.Fields("solicitante").Value.ToString
                ' A NULL scheduling date leaves the picker unchecked, seeded with the server time
                ' from GetDataHoraMySQL. Salvar later reads this checked state to choose between
                ' writing a date and writing NULL.
                If Not (IsDBNull(rs.Fields("data_agendamento").Value)) Then
                    dtpAgenda.Value = CDate(Format(rs.Fields("data_agendamento").Value, "dd/MM/yyyy HH:mm:ss"))
                    dtpAgenda.Checked = True
                Else
                    dtpAgenda.Value = GetDataHoraMySQL()
                    dtpAgenda.Checked = False
                End If

            End If
            rs.Close()
        Else
            MsgBox("Ocorreu um erro ao consultar os dados da reclamação!", MsgBoxStyle.Exclamation)
            Me.Close()
        End If
        txtReclamacao.Select()
        txtReclamacao.SelectAll()
    End Sub

    Private Sub Salvar()
        Dim sql As String = ""
        Dim rs As New Recordset
        Dim affectedRows As Integer = 0

        sql = "UPDATE `os` SET "
        ' Each text value goes through SetStringMySql before being placed between quotes in the
        ' statement.
        sql += "`historico` = '" & SetStringMySql(txtReclamacao.Text, True) & "', "
        sql += "`mediacao` = '" & SetStringMySql(txtMediacao.Text, True) & "', "
        sql += "`acao` = '" & SetStringMySql(txtComunicacaoAcao.Text, True) & "', "
        sql += "`solicitante` = '" & SetStringMySql(txtSolicitante.Text, True) & "', "
        If dtpAgenda.Checked = True Then
            ' The picker value is written as year-month-day with a 24-hour time, so the stored
            ' date and time match what the picker shows.
            sql += "data_agendamento='" & Format(dtpAgenda.Value, "yyyy-MM-dd HH:mm:ss") & "'"
        Else
            sql += "data_agendamento=NULL "
        End If
        sql += "WHERE id = " & protocolo & " "
        sql += "AND id_sub = " & sub_protocolo & " "

        StartTransaction()

        If Executar(sql, True, True, affectedRows) Then
            ' Any count other than one rolls back. For example, if the keys match no row,
            ' affectedRows is 0, the change is discarded and the message reports 0 affected
            ' records.
            If affectedRows = 1 Then
                Commit()
                MsgBox("Informações atualizadas com sucesso!", MsgBoxStyle.Information)
            Else
                Rollback()
                MsgBox("Ocorreu um problema e o registro da reclamação não foi alterado!" & vbNewLine & vbNewLine & "Registros afetados: " & affectedRows, MsgBoxStyle.Exclamation)
            End If
        Else
            Rollback()
            MsgBox("Ocorreu um erro ao atualizar as informações!", MsgBoxStyle.Exclamation)
        End If
        ' Focus returns to the complaint text, fully selected, whether or not the save succeeded,
        ' and the form stays open for further edits.
        txtReclamacao.Select()
        txtReclamacao.SelectAll()
    End Sub


End Class
