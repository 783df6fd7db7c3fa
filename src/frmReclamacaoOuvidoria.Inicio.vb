' Opens one ombudsman record, either as a new entry or as an existing one loaded by the id given
' to the constructor. On Load it enables Save only for state "PE" with sector state "ND", fills
' the commercial classification and origin combos, and then starts a new entry or loads the stored
' record. If no origin exists, it warns the user and closes. Loading copies the ouvidoria row into
' the controls. When the level one protocol option ends up checked, it also reads the O.S.
' sequence from ouvidoria_os and passes it to LocalizarAtendimentoComercial. On close it calls the
' owner's Pesquisar by name.
Imports ADODB
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports MelreLia.classe_apoio
Imports Modulos.classBPO

Partial Public Class frmReclamacaoOuvidoria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields are set once in the constructor and then read by Load and the loading methods.
    ''' </summary>
    Private iblnNovo As Boolean = False
    Private iintIdOuvidoria As Integer = 0
    Private istrEstado As String = ""
    Private istrEstadoSetor As String = ""

#Region " Propriedades do Formulário "

    ''' <summary>
    ''' KeyDown closes the form on Escape only while this is Nothing.
    ''' </summary>
    Private WithEvents iFormulario As Form
    Private WithEvents iGradeDados As DataGridView

    Public Sub New(ByVal pintIdOuvidoria As Integer, ByVal pblnNovo As Boolean, _
                    ByVal pstrEstado As String, ByVal pstrEstado_Setor As String)
        ' This call is required by the designer.
        InitializeComponent()
        iintIdOuvidoria = pintIdOuvidoria
        iblnNovo = pblnNovo
        istrEstado = pstrEstado
        istrEstadoSetor = pstrEstado_Setor
    End Sub

#End Region

#Region " Métodos e Funções do Formulário "

#Region " Eventos do Formulário "

    ''' <summary>
    ''' CallByName binds late, so the owner must expose a public parameterless Pesquisar. Otherwise
    ''' the call fails at run time.
    ''' </summary>
    Private Sub frmReclamacaoOuvidoria_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed

        If Not Me.Owner Is Nothing Then
            CallByName(Me.Owner, "Pesquisar", CallType.Method)
            Me.Owner.BringToFront()
        End If

        MyBase.Dispose()
    End Sub

    Private Sub frmReclamacaoOuvidoria_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Me.iFormulario Is Nothing Then
            If e.KeyCode = Keys.Escape Then
                e.SuppressKeyPress = True
                Me.tsbFechar.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form must be shown with an owner, because the icon is read from Owner without a null
    ''' check.
    ''' </summary>
    Private Sub frmReclamacaoOuvidoria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Definir o ícone do formulário de acordo com o formulário pai
        Me.Icon = Me.Owner.Icon

        ' Both values must match exactly. Any other pair, including empty strings, leaves Save
        ' disabled.
        If istrEstado = "PE" And istrEstadoSetor = "ND" Then
            Me.tsbSalvar.Enabled = True
        Else
            Me.tsbSalvar.Enabled = False
        End If

        ' The origin can only be chosen when creating a record. Existing records show their stored
        ' origin read-only.
        Me.cmbOrigem.Enabled = iblnNovo

        CarregaComboBoxClassificacaoComercial()
        Call CarregaTabelaComboBox(cmbOrigem, "ouvidoria_origem", "id", "descricao", "", "descricao", "ASC", Nothing, iblnNovo)

        ' Without at least one origin the record cannot be classified, so the form refuses to
        ' start and closes itself.
        If Me.cmbOrigem.Items.Count > 0 Then
            IniciarAtendimento()
        Else
            MsgBox("Não existe cadastro da origem de atendimento!" & vbNewLine & _
                   "Cadastre alguma origem para poder realizar a ouvidoria", MsgBoxStyle.Exclamation, strTituloMensagem)
            Me.tsbFechar.PerformClick()
        End If
    End Sub

    Private Sub CarregaComboBoxClassificacaoComercial()
        Dim strId As String = ""
        Dim strDescricao As String = ""
        Dim strSQL As String = ""
        Dim objRecordSet As New Recordset

        Me.cmbClassificacaoComercial.Items.Clear()
        strSQL = "SELECT `id`, `descricao` "
        strSQL = strSQL & " FROM " & mySqlDataBase & ".`classificacao_comercial` "
        If Consultar(strSQL, objRecordSet, True, True) Then
            With objRecordSet
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        While Not .EOF
                            ' Null columns become empty strings. Each item has the form "id -
                            ' descricao", so id 3 with description "Varejo" shows as "3 - Varejo".
                            strId = IIf(IsDBNull(.Fields("id").Value), "", .Fields("id").Value)
                            strDescricao = IIf(IsDBNull(.Fields("descricao").Value), "", .Fields("descricao").Value)
                            With cmbClassificacaoComercial
                                .Items.Add(strId & " - " & strDescricao)
                            End With
                            .MoveNext()
                        End While
                    End If
                    .Close()
                End If
            End With
        End If
        objRecordSet = Nothing
    End Sub

    Private Sub IniciarAtendimento()
        ' The database server clock is used, so protocol and deadline do not depend on the client
        ' machine's time.
        Dim dtmDataHoraMySql As Date = GetDataHoraMySQL()

        If iblnNovo Then
            ' The protocol is the server timestamp as 14 digits: year, month, day, hour, minute
            ' and second, with no separators.
            Me.txtProtocolo.Text = Format(dtmDataHoraMySql, "yyyyMMddHHmmss")
            ' The default deadline is 15 days after the server time, with the same time of day.
            Me.dtpPrazo.Value = DateAdd(DateInterval.Day, 15, dtmDataHoraMySql)
        Else
            Call Pesquisar(iintIdOuvidoria)
        End If

    End Sub

    Private Sub Pesquisar(ByVal pId As Integer)
        Dim strSQL As String = ""
        Dim objRecordSet As New Recordset
        ' The initial 1 is always overwritten when a row is found. A null protocolo_nivel_um
        ' becomes 0, and values other than 0, 1 or 2 leave every option unchecked.
        Dim sngOSSequencia As Short = 1

        strSQL = "SELECT * "
        strSQL = strSQL & "  FROM `ouvidoria` "
        ' pId is an Integer, so the concatenated text can only be digits and an optional sign.
        strSQL = strSQL & " WHERE `id` = " & pId
        If Consultar(strSQL, objRecordSet, True, True) Then
            With objRecordSet
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        ' A null protocol is shown as "0" rather than empty.
                        Me.txtProtocolo.Text = IIf(IsDBNull(.Fields("protocolo").Value), 0, .Fields("protocolo").Value)
                        sngOSSequencia = CShort(IIf(IsDBNull(.Fields("protocolo_nivel_um").Value), 0, .Fields("protocolo_nivel_um").Value))
                        'Situação se protocolo gerado ou não
                        Select Case sngOSSequencia
                            Case 0
                                Me.rbtSemProtocoloNivelUm.Checked = True
                            Case 1
                                Me.rbtComProtocolo.Checked = True
                            Case 2
                                Me.rbtSemProtocoloComTratativa.Checked = True
                        End Select
                        'Recupera a origem
                        Me.cmbOrigem.SelectedIndex = GetSelectedIndexComboBoxDDS(cmbOrigem, IIf(IsDBNull(.Fields("id_ouvidoria_origem").Value), 0, .Fields("id_ouvidoria_origem").Value))
                        'Recupera a Reclamação
                        Me.txtReclamacao.Text = IIf(IsDBNull(.Fields("relato").Value), "", .Fields("relato").Value)
                        'Recupera a Mediação
                        Me.txtMediacao.Text = IIf(IsDBNull(.Fields("mediacao").Value), "", .Fields("mediacao").Value)
                        'Recupera a Ação
                        Me.txtComunicacaoAcao.Text = IIf(IsDBNull(.Fields("acao").Value), "", .Fields("acao").Value)
                    End If
                    .Close()
                End If
            End With
        End If

        'Recupera a Sequência de O.S. do Nível Um somente quando é Protocolo de Nível Um
        If Me.rbtComProtocolo.Checked Then
            ' This runs only when protocolo_nivel_um was 1. The same recordset object is reused
            ' after the first query closed it.
            strSQL = "SELECT * "
            strSQL = strSQL & "  FROM `ouvidoria_os` "
            strSQL = strSQL & " WHERE `id_ouvidoria` = " & pId
            If Consultar(strSQL, objRecordSet, True, True) Then
                With objRecordSet
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' Only the first matching row is read. A null sequence is shown as
                            ' "0".
                            Me.txtOSSequencia.Text = IIf(IsDBNull(.Fields("os_sequencia").Value), 0, .Fields("os_sequencia").Value)
                        End If
                        .Close()
                    End If
                End With
            End If
            ' The text stays empty when ouvidoria_os has no row, and then no commercial lookup is
            ' attempted.
            If Me.txtOSSequencia.Text <> "" Then
                Call LocalizarAtendimentoComercial(CLng(Me.txtOSSequencia.Text))
            End If
        End If

    End Sub

#End Region

#End Region

End Class
