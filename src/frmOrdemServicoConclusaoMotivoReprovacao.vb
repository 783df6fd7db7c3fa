' Lets the user pick one or more active rejection reasons for a service order, identified by
' protocol and sub-protocol, and stores them. On load the owner form is disabled, this form is
' centred over it, and the list is filled from the reasons table. Concluding first deletes any
' stored reasons for the order, then inserts each checked reason and writes a history entry for
' it. Only after every insert succeeds does it call the owner's ConcluirOs and close. Closing
' re-enables the owner in every case.
Imports Modulos

Public Class frmOrdemServicoConclusaoMotivoReprovacao

#Region "Atributos"
	Private protocolo As Long
	Private sub_protocolo As Integer

	Private id_uc As Double
	Private id_consumidor As Double
	Private id_reclamante As Double
	Private id_class_comercial As String
	Private ds_class_comercial As String

#End Region

#Region "Construtor"
	''' <summary>
	''' The optional values default to empty strings and zero and are only used to build the history
	''' text and the history call.
	''' </summary>
	Public Sub New(pProtocolo As Long,
	               pSubProtocolo As Integer,
	               Optional pid_class_comercial As String = "",
	               Optional pds_class_comercial As String = "",
	               Optional pid_uc As Double = 0,
	               Optional pid_consumidor As Double = 0,
	               Optional pid_reclamante As Double = 0)

		InitializeComponent()

		Me.protocolo = pProtocolo
		Me.sub_protocolo = pSubProtocolo

		Me.id_uc = pid_uc
		Me.id_consumidor = pid_consumidor
		Me.id_reclamante = pid_reclamante
		Me.id_class_comercial = pid_class_comercial
		Me.ds_class_comercial = pds_class_comercial

	End Sub
#End Region

#Region "Controles"

	Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btCancelar.Click
		Me.Close()
	End Sub

	Private Sub btConcluir_Click(sender As Object, e As EventArgs) Handles btConcluir.Click

		If Me.ListView1.CheckedItems.Count = 0 Then
			MsgBox("Por favor, selecione pelo menos um item da lista!", MsgBoxStyle.Exclamation)
		Else
			' All earlier reasons for this protocol and sub-protocol are removed first, so the
			' checked items replace them instead of adding duplicates.
			Dim vSQLDelete As String =
				    "DELETE FROM `os_reprovacao_motivo` " &
				    "WHERE `protocolo` = " & Me.protocolo & " " &
				    "AND `sub_protocolo` = " & Me.sub_protocolo & " "

			If classMySQL.Executar(vSQLDelete) Then
				Dim sql As String = ""
				' Read once before the loop and passed to every history entry.
				Dim codigo_solicitante As Integer = classPrincipal.GetValorCampoTabela("`uc_nova_ligacao`", "`os`", "`id` = " & Me.protocolo & " AND `id_sub` = " & Me.sub_protocolo, 0, True)

				For Each item As ListViewItem In Me.ListView1.CheckedItems
					sql = "INSERT INTO `os_reprovacao_motivo` SET "
					sql += "`protocolo` = " & Me.protocolo & ", "
					sql += "`sub_protocolo` = " & Me.sub_protocolo & ", "
					' The id column holds zero-padded text, so "00012" goes into the statement as
					' the numeric literal 00012, stored as 12.
					sql += "`id_motivo` = " & item.SubItems.Item(0).Text & ", "
					' Backslashes and single quotes are doubled so the description stays inside
					' its quoted literal.
					sql += "`descricao_motivo` = '" & item.SubItems.Item(1).Text.Replace("\", "\\").Replace("'", "''") & "' "
					If Not classMySQL.Executar(sql) Then
						MsgBox("Ocorreu um erro ao gravar o(s) motivo(s) da reprovação!" & vbNewLine & vbNewLine &
						       "A operação será cancelada.", MsgBoxStyle.Exclamation)
						' Leaving here keeps the rows already inserted and the form open, and
						' ConcluirOs is not called.
						Exit Sub
					End If
					classPrincipal.GravarHistoricoOs("{" & CStr(Me.protocolo) & "-" & CStr(Me.sub_protocolo) & "} " & Me.id_class_comercial & "-" & ds_class_comercial & ": " & item.SubItems.Item(0).Text & " - " & item.SubItems.Item(1).Text, CInt(Me.id_uc), CInt(Me.id_consumidor), CInt(Me.id_reclamante), CStr(Me.protocolo), Me.sub_protocolo, CStr(codigo_solicitante))
				Next

				' Late-bound call, so the owner must expose a public ConcluirOs method that
				' accepts one Boolean argument.
				CallByName(Me.Owner, "ConcluirOs", CallType.Method, False)

				' Fechar Formulário
				Me.Close()
			Else
				MsgBox("Ocorreu um erro ao gravar o(s) motivo(s) da reprovação!" & vbNewLine & vbNewLine &
				       "A operação será cancelada.", MsgBoxStyle.Exclamation)
			End If
		End If

	End Sub
#End Region

#Region "Rotinas"
	Private Sub CarregaMotivos()
		Dim sql As String = ""
		Dim rst As New ADODB.Recordset

		Me.ListView1.Items.Clear()

		sql = "SELECT `id`, `descricao` "
		sql += "FROM `motivo_reprovacao` "
		' The flag column is used directly as the condition, so only rows where it is nonzero are
		' listed.
		sql += "WHERE `ativo` "
		sql += "ORDER BY `descricao` "

		If classMySQL.Consultar(sql, rst) Then
			Do While rst.EOF = False
				' Pads the id to five digits, so 7 becomes "00007". Column 0 holds the id and
				' sub-item 1 the description, which is what the insert reads back.
				Me.ListView1.Items.Add(Format(rst.Fields.Item("id").Value, "00000"))
				Me.ListView1.Items(Me.ListView1.Items.Count - 1).SubItems.Add(rst.Fields.Item("descricao").Value.ToString)
				rst.MoveNext()
			Loop
		End If

	End Sub

#End Region

#Region "Eventos"

	Private Sub frmOrdemServicoConclusaoVistoria_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
		' Liberar Form e Objetos
		Me.Owner.Enabled = True
		Me.Owner.BringToFront()
		Me.Dispose()
	End Sub

	Private Sub frmOrdemServicoConclusaoVistoria_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
	End Sub

	Private Sub frmOrdemServicoConclusaoVistoria_Load(sender As Object, e As EventArgs) Handles Me.Load
		' Configurar Form
		Me.Owner.Enabled = False
		classPrincipal.CenterFormByOwner(Me, Me.Owner)
		Call Me.CarregaMotivos()
	End Sub
#End Region

End Class
