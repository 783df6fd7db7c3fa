Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Apoio.UI.frmPrincipal
Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports System.IO.Directory
Imports Medicao.UI.modProcedimentos
Imports Relatorio.UI.modImpressao
Imports GemBox.Spreadsheet
Imports Apoio.UI

''' <summary>
''' Edits a voltage-supply report tied to the protocol and sub-protocol pair given to the
''' constructor. It keeps a header row in laudo_tensao and detail rows in laudo_tensao_det, shown in
''' ltTensao with six columns: description, interval, reading, efficiency, standard-type id and
''' detail-row id. On load it fills the responsible combo and one list row per laudo_tensao_padrao
''' record, then Localizar either loads the report already stored for the pair or pre-fills the
''' header from the matching os row. Salvar writes the header and then rewrites every detail row.
''' SalvarDet and btRemove change single detail rows and need a saved header code in txtCodigoLaudo.
''' </summary>
Public Class frmReclamacaoTensaoFornecLaudo

    ''' <summary>
    ''' Set only by the constructor and never changed afterwards; Load, the history entries written
    ''' by Salvar and printing all use this pair, even after another report has been loaded through
    ''' the search form.
    ''' </summary>
    Dim protocolo As Double
    Dim sub_protocolo As Double

    ''' <summary>
    ''' The form only learns its protocol pair here, so it has to be built through this constructor
    ''' for Load to find or pre-fill a report.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As Double, ByVal pSubProtocolo As Double)
        InitializeComponent()
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo

    End Sub

    ''' <summary>
    ''' Assumes the form was shown with an owner, because the owner is brought forward before this
    ''' form closes.
    ''' </summary>
    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Owner.BringToFront()
        Me.Close()
    End Sub

    Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
        LimparForm(Me)
    End Sub

    ''' <summary>
    ''' The combo must be filled before Localizar, because Localizar(id) picks the responsible
    ''' person by searching the combo items for the stored code.
    ''' </summary>
    Private Sub frmReclamacaoTensaoFornecLaudo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        CarregarComboColaborador(cmbResponsavel, 0)
        CarregarTipoTensao()
        Localizar(protocolo, sub_protocolo)
    End Sub

    ''' <summary>
    ''' Adds one list row per standard voltage type, ordered by id, with a readable interval text,
    ''' the standard id in column 4 and "0" in column 5 to mark a row that has no saved detail id
    ''' yet.
    ''' </summary>
    Private Sub CarregarTipoTensao()
        'Tensao
        Dim Query As String = "select * from laudo_tensao_padrao order by id"
        Dim rst As New ADODB.Recordset
        Dim lItem As New ListViewItem
        ltTensao.Items.Clear()
        If classMySQL.Consultar(Query, rst, True, True) Then
            If rst.RecordCount > 0 Then
                While rst.EOF = False
                    lItem = ltTensao.Items.Add(rst.Fields("descricao").Value)
                    'intervalo
                    If rst.Fields("minimo").Value <> 0 And rst.Fields("maximo").Value <> 0 Then
                        lItem.SubItems.Add(rst.Fields("minimo").Value & " à " & rst.Fields("maximo").Value)
                    ElseIf rst.Fields("minimo").Value <> 0 And rst.Fields("maximo").Value = 0 Then
                        lItem.SubItems.Add("Acima de " & rst.Fields("minimo").Value)
                    Else
                        lItem.SubItems.Add("Abaixo de " & rst.Fields("maximo").Value)
                    End If
                    lItem.SubItems.Add(ValidarCampo(rst.Fields("leitura"), ""))
                    lItem.SubItems.Add(ValidarCampo(rst.Fields("eficiencia"), ""))
                    lItem.SubItems.Add(rst.Fields("id").Value)
                    lItem.SubItems.Add("0")
                    rst.MoveNext()
                End While
            End If
            rst.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns False when a required field is empty, when the query cannot be built or when the
    ''' header write fails. On success it shows a confirmation, fills in the report code for a new
    ''' insert, logs a history entry and rewrites the detail rows, then returns True.
    ''' </summary>
    Private Function Salvar() As Boolean
        Dim vQuery As String
        Dim vErro() As Control = {txtLeituras, txtIntervalo, cmbResponsavel}
        Dim vRetErro As String = TestarCampos(vErro)
        Dim vTipo As String = ""
        If vRetErro.Length > 0 Then
            Microsoft.VisualBasic.MsgBox(vRetErro, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Informação requerida.")
            Return False
        End If

        ' tipo is only set for a procedente report, and any state other than rbDrc checked gives
        ' "DRP". An improcedente report stores tipo as NULL.
        If rbProcedente.Checked Then
            vTipo = IIf(rbDrc.Checked, "DRC", "DRP")
        End If

        ' A filled report code means the record already exists, so the same SET list is sent as an
        ' UPDATE. Otherwise it is sent as an INSERT ... SET, which MySQL accepts.
        If txtCodigoLaudo.Text.Length > 0 Then
            vQuery = "update laudo_tensao set "
        Else
            vQuery = "insert into laudo_tensao set "
        End If
        ' Conversions such as the pt-BR date parse can throw while the text is being built, and
        ' the message below is then shown and nothing is written.
        Try
            vQuery += "protocolo=" & txtCodigo.Text & ","
            vQuery += "protocolo_sub=" & txtSubCodigo.Text & ","
            ' txtDataSolicitacao is read as day-first pt-BR text and written as year-month-day
            ' with time. A value holding only the date, as Localizar(id) shows it, is stored with
            ' time 00:00:00.
            vQuery += "data_solicitacao='" & Format(Convert.ToDateTime(txtDataSolicitacao.Text, New Globalization.CultureInfo("pt-BR")), "yyyy-MM-dd HH:mm:ss") & "',"
            vQuery += "descricao_motivo='" & SetStringMySql(txtMotivo.Text, False) & "',"
            vQuery += "id_uc=" & txtCodigoUC.Text & ","
            vQuery += "nome_uc='" & SetStringMySql(txtDescricaoUC.Text, False) & "',"
            vQuery += "ti='" & SetStringMySql(txtTI.Text, False) & "',"
            vQuery += "historico='" & SetStringMySql(txtHistorico.Text, False) & "',"
            vQuery += "nome_solicitante='" & SetStringMySql(txtNomeSolicitante.Text, False) & "',"
            vQuery += "data='" & Format(GetDataHoraMySQL(), "yyyy-MM-dd HH:mm:ss") & "',"
            ' The combo text has the form "code - name", so "07 - XYZ" gives id_colaborador 7
            ' through Val and nome_colaborador "XYZ" from the text after " - ". If " - " is
            ' missing, InStr returns 0 and Mid drops the first two characters.
            vQuery += "id_colaborador=" & Val(cmbResponsavel.Text) & ","
            vQuery += "nome_colaborador='" & SetStringMySql(Mid(cmbResponsavel.Text, InStr(cmbResponsavel.Text, " - ") + 3), False) & "',"
            vQuery += "id_class_comercial='" & SetStringMySql(txtCodigoComercial.Text, False) & "',"
            vQuery += "descricao_class_comercial='" & SetStringMySql(txtDescrCodComercial.Text, False) & "',"
            vQuery += "data_inicial='" & Format(dtpInicial.Value, "yyyy-MM-dd") & "',"
            vQuery += "data_final='" & Format(dtpFinal.Value, "yyyy-MM-dd") & "',"
            vQuery += "leitura=" & SetDoubleMySql(txtLeituras.Text) & ","
            vQuery += "intervalo=" & SetDoubleMySql(txtIntervalo.Text) & ","
            vQuery += "observacao='" & SetStringMySql(txtObs.Text, False) & "',"
            vQuery += "drp=" & SetDoubleMySql(txtDRP.Text) & ","
            vQuery += "drpm=" & SetDoubleMySql(txtDRPm.Text) & ","
            vQuery += "drc=" & SetDoubleMySql(txtDRC.Text) & ","
            vQuery += "drcm=" & SetDoubleMySql(txtDRCm.Text) & ","
            If vTipo <> "" Then
                vQuery += "tipo='" & vTipo & "',"
            Else
                vQuery += "tipo=NULL,"
            End If
            ' The last assignment has no trailing comma, so the WHERE clause of an update can be
            ' appended straight after it.
            vQuery += "procedente=" & IIf(rbProcedente.Checked, 1, 0)
        Catch ex As Exception
            Microsoft.VisualBasic.MsgBox("Erro ao Salvar o laudo: " & ex.ToString, MsgBoxStyle.Exclamation, "Atenção")
            Return False
        End Try
        If txtCodigoLaudo.Text.Length > 0 Then
            vQuery += " where id=" & txtCodigoLaudo.Text
        End If

        If Not classMySQL.Executar(vQuery, True, True, 0) Then
            Return False
        End If
        Salvar = True
        Microsoft.VisualBasic.MsgBox("Laudo gravado com sucesso.", MsgBoxStyle.Information, "Salvo.")

        ' For a new report the code comes from the last insert id padded to five digits, so 42
        ' becomes "00042". This has to happen before the detail loop, which uses txtCodigoLaudo as
        ' id_laudo.
        If txtCodigoLaudo.Text.Length <= 0 Then
            txtCodigoLaudo.Text = Format(GetLastInsertID("laudo_tensao"), "00000")
            GravarHistoricoOs("Inserido Laudo de Tensão de Fornecimento N.º " & txtCodigoLaudo.Text, txtCodigoUC.Text, 0, 0, protocolo, sub_protocolo, 0)
        Else
            GravarHistoricoOs("Atualizado Laudo de Tensão de Fornecimento N.º " & txtCodigoLaudo.Text, txtCodigoUC.Text, 0, 0, protocolo, sub_protocolo, 0)
        End If

        Dim vItem As ListViewItem
        ' Details are replaced as a whole: every stored row of this report is deleted, then each
        ' list row is inserted again, so detail ids change on every save.
        If ltTensao.Items.Count > 0 Then
            Dim vQuery2 As String
            vQuery2 = "delete from laudo_tensao_det where id_laudo=" & txtCodigoLaudo.Text
            classMySQL.Executar(vQuery2, True, True, 0)

            For Each vItem In ltTensao.Items
                vQuery = "insert into laudo_tensao_det set "
                vQuery += "id_laudo=" & txtCodigoLaudo.Text & ","
                ' Rows added by SalvarDet keep an empty column 4, so id_tipo_tensao is left out of
                ' their insert.
                If vItem.SubItems(4).Text <> "" Then
                    vQuery += "id_tipo_tensao=" & SetDoubleMySql(vItem.SubItems(4).Text) & ","
                End If
                vQuery += "descricao='" & SetStringMySql(vItem.SubItems(0).Text, False) & "',"
                vQuery += "intervalo='" & SetStringMySql(vItem.SubItems(1).Text, False) & "',"
                vQuery += "leitura=" & SetDoubleMySql(vItem.SubItems(2).Text) & ","
                vQuery += "eficiencia=" & SetDoubleMySql(vItem.SubItems(3).Text)
                classMySQL.Executar(vQuery, True, True, 0)
                ' Column 5 gets the new row id so that later SalvarDet updates and btRemove
                ' deletes target the rows that exist now.
                vItem.SubItems(5).Text = GetLastInsertID("laudo_tensao_det")
            Next
        End If

    End Function

    ''' <summary>
    ''' If a report already exists for the pair, its id is handed to Localizar(id). Otherwise only
    ''' the protocol fields and the header data copied from os are filled. The commercial-code lock
    ''' at the end applies in both cases.
    ''' </summary>
    Private Sub Localizar(ByVal pProtocolo As Double, ByVal pSubProtocolo As Double)
        Dim rst As New ADODB.Recordset
        Dim rstOs As New ADODB.Recordset
        Dim vQuery As String

        vQuery = "select id from laudo_tensao where protocolo=" & pProtocolo & " and protocolo_sub=" & pSubProtocolo
        If classMySQL.Consultar(vQuery, rst, True, True) Then
            If rst.RecordCount > 0 Then
                If Not IsDBNull(rst.Fields("id").Value) Then
                    ' Only the first matching report is loaded when the pair has more than one.
                    Localizar(rst.Fields("id").Value)
                End If
            Else
                vQuery = "select * from os where id=" & pProtocolo & " and id_sub=" & pSubProtocolo
                ' The protocol boxes are filled even when no os row exists, so Salvar can still
                ' insert with this pair.
                txtCodigo.Text = pProtocolo
                txtSubCodigo.Text = pSubProtocolo

                If classMySQL.Consultar(vQuery, rstOs, True, True) Then
                    If rstOs.RecordCount > 0 Then
                        Try
                            ' Day-first text with time, which matches the pt-BR parse in Salvar.
                            txtDataSolicitacao.Text = Format(rstOs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss")
                            txtCodigoComercial.Text = rstOs.Fields("id_class_comercial").Value
                            txtDescrCodComercial.Text = rstOs.Fields("descr_class_comercial").Value & ""
                            txtNomeSolicitante.Text = rstOs.Fields("solicitante").Value & ""
                            txtMotivo.Text = rstOs.Fields("descricao_motivo").Value & ""
                            txtCodigoUC.Text = rstOs.Fields("id_uc").Value
                            txtDescricaoUC.Text = rstOs.Fields("nome").Value & ""
                            txtTI.Text = rstOs.Fields("ti").Value & ""
                            txtHistorico.Text = rstOs.Fields("historico").Value & ""
                        Catch ex As Exception
                            Microsoft.VisualBasic.MsgBox("Erro ao selecionar dados da OS: " & ex.ToString, MsgBoxStyle.Exclamation, "Atenção")
                        End Try
                    End If
                    rstOs.Close()
                End If
            End If
            rst.Close()
        End If
        ' For this classification code the outcome is fixed as procedente. Checking rbProcedente
        ' raises its handler, which checks rbDrp and enables both options, so the lines after it
        ' must clear and disable them again. Salvar then still stores tipo "DRP", because rbDrc is
        ' unchecked.
        If txtCodigoComercial.Text = "30.12.11" Then
            rbProcedente.Enabled = False
            rbImprocedente.Enabled = False
            rbProcedente.Checked = True
            rbDrp.Checked = False
            rbDrc.Checked = False
            rbDrp.Enabled = False
            rbDrc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Public because the search form calls it by the name "Localizar" with the chosen id. It
    ''' clears the form, then loads the header and appends that report's detail rows to the list.
    ''' </summary>
    Public Sub Localizar(ByVal id As Double)
        Dim rst As New ADODB.Recordset
        Dim item As New ListViewItem

        LimparForm(Me)

        Try
            'Consultar Laudo de Tensão
            If classMySQL.Consultar("SELECT * FROM `laudo_tensao` WHERE `id` = " & id, rst, True, True) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' The report code is filled only when the row exists, which makes the
                            ' next Salvar an update.
                            txtCodigoLaudo.Text = id
                            txtCodigo.Text = IIf(IsDBNull(.Fields("protocolo").Value), 0, .Fields("protocolo").Value)
                            txtSubCodigo.Text = IIf(IsDBNull(.Fields("protocolo_sub").Value), 0, .Fields("protocolo_sub").Value)
                            ' Only the date part is shown, without the time that
                            ' Localizar(protocol) shows for a new report.
                            txtDataSolicitacao.Text = Format(IIf(IsDBNull(.Fields("data_solicitacao").Value), "01/01/1900", .Fields("data_solicitacao").Value), "dd/MM/yyyy")
                            txtMotivo.Text = IIf(IsDBNull(.Fields("descricao_motivo").Value), "", .Fields("descricao_motivo").Value)
                            txtCodigoUC.Text = IIf(IsDBNull(.Fields("id_uc").Value), 0, .Fields("id_uc").Value)
                            txtDescricaoUC.Text = IIf(IsDBNull(.Fields("nome_uc").Value), "", .Fields("nome_uc").Value)
                            txtTI.Text = IIf(IsDBNull(.Fields("ti").Value), "", .Fields("ti").Value)
                            txtHistorico.Text = IIf(IsDBNull(.Fields("historico").Value), "", .Fields("historico").Value)
                            txtNomeSolicitante.Text = IIf(IsDBNull(.Fields("nome_solicitante").Value), "", .Fields("nome_solicitante").Value)
                            ' The stored id is formatted to two digits and followed by " - ", so 7
                            ' searches for "07 - ". A code with no match gives -1, which leaves no
                            ' item selected.
                            cmbResponsavel.SelectedIndex = cmbResponsavel.FindString(Format(IIf(IsDBNull(.Fields("id_colaborador").Value), 0, .Fields("id_colaborador").Value), "00") & " - ")
                            txtCodigoComercial.Text = IIf(IsDBNull(.Fields("id_class_comercial").Value), "", .Fields("id_class_comercial").Value)
                            txtDescrCodComercial.Text = IIf(IsDBNull(.Fields("descricao_class_comercial").Value), "", .Fields("descricao_class_comercial").Value)
                            dtpInicial.Value = IIf(IsDBNull(.Fields("data_inicial").Value), Nothing, .Fields("data_inicial").Value)
                            dtpFinal.Value = IIf(IsDBNull(.Fields("data_final").Value), Nothing, .Fields("data_final").Value)
                            txtLeituras.Text = IIf(IsDBNull(.Fields("leitura").Value), 0, .Fields("leitura").Value)
                            txtIntervalo.Text = IIf(IsDBNull(.Fields("intervalo").Value), 0, .Fields("intervalo").Value)
                            txtObs.Text = IIf(IsDBNull(.Fields("observacao").Value), "", .Fields("observacao").Value)
                            ' Any value other than 1 counts as improcedente. Checking an option
                            ' raises its handler, so a procedente report first gets rbDrp checked,
                            ' and the stored tipo is applied afterwards.
                            If IIf(IsDBNull(.Fields("procedente").Value), 0, .Fields("procedente").Value) = 1 Then
                                rbProcedente.Checked = True
                            Else
                                rbImprocedente.Checked = True
                            End If
                            If IIf(IsDBNull(.Fields("tipo").Value), "", .Fields("tipo").Value) = "DRP" Then
                                rbDrp.Checked = True
                            ElseIf IIf(IsDBNull(.Fields("tipo").Value), "", .Fields("tipo").Value) = "DRC" Then
                                rbDrc.Checked = True
                            End If
                            txtDRP.Text = IIf(IsDBNull(.Fields("drp").Value), 0, .Fields("drp").Value)
                            txtDRPm.Text = IIf(IsDBNull(.Fields("drpm").Value), 0, .Fields("drpm").Value)
                            txtDRC.Text = IIf(IsDBNull(.Fields("drc").Value), 0, .Fields("drc").Value)
                            txtDRCm.Text = IIf(IsDBNull(.Fields("drcm").Value), 0, .Fields("drcm").Value)
                        End If
                        .Close()
                    End If
                End With
            End If

            'Consultar Laudo de Tensão - Detalhe
            If classMySQL.Consultar("SELECT * FROM `laudo_tensao_det` WHERE `id_laudo` = " & id, rst, True, True) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            Do While Not .EOF
                                item = ltTensao.Items.Add(IIf(IsDBNull(.Fields("descricao").Value), "", .Fields("descricao").Value))
                                item.SubItems.Add(IIf(IsDBNull(.Fields("intervalo").Value), "", .Fields("intervalo").Value))
                                item.SubItems.Add(IIf(IsDBNull(.Fields("leitura").Value), 0, .Fields("leitura").Value))
                                item.SubItems.Add(IIf(IsDBNull(.Fields("eficiencia").Value), 0, .Fields("eficiencia").Value))
                                item.SubItems.Add(IIf(IsDBNull(.Fields("id_tipo_tensao").Value), 0, .Fields("id_tipo_tensao").Value))
                                item.SubItems.Add(IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value))
                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If

        Catch ex As Exception
            Microsoft.VisualBasic.MsgBox("Erro ao pesquisar: " & ex.Message, MsgBoxStyle.Exclamation, "Atenção")
        Finally
            rst = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Opens the search form without blocking, and it reports the chosen laudo_tensao id back
    ''' through this form's Localizar method.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click

        Dim pesquisar As New frmPesquisaSimples
        pesquisar.p1FormOrigem = Me
        pesquisar.p2MetodoOrigem = "Localizar"
        pesquisar.p3Tabela = "laudo_tensao"
        pesquisar.p4CriterioOpcional = ""
        pesquisar.p5OrdemListagem = "id"
        pesquisar.p6Colunas = p6LaudoTensao
        pesquisar.p7ColunasLista = p7LaudoTensao
        pesquisar.p8ColunasFiltro = p8LaudoTensao
        pesquisar.p9RetornarResultado = True
        pesquisar.Show(Me)
    End Sub

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    ''' <summary>
    ''' Copies the selected row into the editor boxes. When several rows are selected, the last one
    ''' wins.
    ''' </summary>
    Private Sub ltTensao_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ltTensao.SelectedIndexChanged
        Dim item As ListViewItem
        For Each item In ltTensao.SelectedItems
            txtTipoTensao.Text = item.SubItems(0).Text
            txtIntervaloTensao.Text = item.SubItems(1).Text
            txtLeituraTensao.Text = item.SubItems(2).Text
            txtEficiencia.Text = item.SubItems(3).Text
            txtCodigoPadraoTensao.Text = item.SubItems(4).Text
            txtCodigoLaudoTensaoDet.Text = item.SubItems(5).Text
        Next
    End Sub

    ''' <summary>
    ''' A standard type code of "0" is cleared first. Only selected rows whose column 5 equals the
    ''' detail id in the box are removed from the list. A standard row that was never saved carries
    ''' "0" there, so the delete targets id 0 and the row still leaves the list.
    ''' </summary>
    Private Sub btRemove_Click(sender As System.Object, e As System.EventArgs) Handles btRemove.Click
        txtCodigoPadraoTensao.Text = IIf(txtCodigoPadraoTensao.Text = "0", "", txtCodigoPadraoTensao.Text)
        If txtCodigoLaudoTensaoDet.Text <> "" Then
            Dim vQuery As String
            Dim item As ListViewItem
            If MsgBox("Deseja excluir a linha selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") = MsgBoxResult.Yes Then
                vQuery = "delete from laudo_tensao_det where id=" & txtCodigoLaudoTensaoDet.Text
                classMySQL.Executar(vQuery, True, True, 0)
                For Each item In ltTensao.SelectedItems
                    If item.SubItems(5).Text = txtCodigoLaudoTensaoDet.Text Then
                        item.Remove()
                    End If
                Next
                txtCodigoLaudoTensaoDet.Text = ""
                txtCodigoPadraoTensao.Text = ""
                txtTipoTensao.Text = ""
                txtIntervaloTensao.Text = ""
                txtLeituraTensao.Text = ""
                txtEficiencia.Text = ""
            End If
        End If
    End Sub

    Private Sub btAdd_Click(sender As System.Object, e As System.EventArgs) Handles btAdd.Click
        SalvarDet()
    End Sub

    ''' <summary>
    ''' Needs a saved header, and offers to run Salvar first, which also rewrites all existing
    ''' details. Insert or update is decided by the standard type code, not by the detail id, while
    ''' the update's WHERE clause uses the detail id.
    ''' </summary>
    Private Sub SalvarDet()
        Dim vQuery As String
        txtCodigoPadraoTensao.Text = IIf(txtCodigoPadraoTensao.Text = "0", "", txtCodigoPadraoTensao.Text)

        If (txtCodigoLaudo.Text.Length <= 0) Then
            If MsgBox("É necessário salvar o Laudo antes de continuar." & vbNewLine & "Deseja salvar agora?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Salvar") = MsgBoxResult.Yes Then
                If Not Salvar() Then
                    Return
                End If
            Else
                Return
            End If
        End If
        vQuery = ""

        If txtCodigoPadraoTensao.Text <> "" Then
            vQuery = "update laudo_tensao_det set "
        Else
            vQuery = "insert into laudo_tensao_det set "
        End If
        ' An empty standard type code is stored as 0.
        vQuery += "id_tipo_tensao=" & IIf(txtCodigoPadraoTensao.Text = "", 0, txtCodigoPadraoTensao.Text) & ","
        vQuery += "id_laudo=" & txtCodigoLaudo.Text & ","
        vQuery += "descricao='" & SetStringMySql(txtTipoTensao.Text, False) & "',"
        vQuery += "intervalo='" & SetStringMySql(txtIntervaloTensao.Text, False) & "',"
        vQuery += "leitura=" & SetDoubleMySql(txtLeituraTensao.Text) & ","
        vQuery += "eficiencia=" & SetDoubleMySql(txtEficiencia.Text)
        If txtCodigoPadraoTensao.Text <> "" Then
            vQuery += " where id=" & txtCodigoLaudoTensaoDet.Text
        End If
        classMySQL.Executar(vQuery, True, True, 0)

        ' After an update, every list row with the same standard id gets the editor values, so two
        ' rows sharing a type would both change.
        If txtCodigoPadraoTensao.Text <> "" Then
            Dim item As ListViewItem
            For Each item In ltTensao.Items
                If item.SubItems(4).Text = txtCodigoPadraoTensao.Text Then
                    item.SubItems(0).Text = txtTipoTensao.Text
                    item.SubItems(1).Text = txtIntervaloTensao.Text
                    item.SubItems(2).Text = txtLeituraTensao.Text
                    item.SubItems(3).Text = txtEficiencia.Text
                    item.SubItems(4).Text = txtCodigoPadraoTensao.Text
                End If
            Next
        Else
            ' A new row keeps an empty column 4 and takes the last insert id as its detail id in
            ' column 5.
            Dim item As New ListViewItem
            item = ltTensao.Items.Add(txtTipoTensao.Text)
            item.SubItems.Add(txtIntervaloTensao.Text)
            item.SubItems.Add(txtLeituraTensao.Text)
            item.SubItems.Add(txtEficiencia.Text)
            item.SubItems.Add(txtCodigoPadraoTensao.Text)
            item.SubItems.Add(GetLastInsertID("laudo_tensao_det"))
        End If
        txtCodigoLaudoTensaoDet.Text = ""
        txtCodigoPadraoTensao.Text = ""
        txtTipoTensao.Text = ""
        txtIntervaloTensao.Text = ""
        txtLeituraTensao.Text = ""
        txtEficiencia.Text = ""
    End Sub

    ''' <summary>
    ''' Prints with the constructor's protocol pair and the report code shown at the moment.
    ''' </summary>
    Private Sub btImprimir_Click(sender As Object, e As System.EventArgs) Handles btImprimir.Click
        ImprimeLaudoTensaoFornecimento(Me, protocolo, sub_protocolo, txtCodigoLaudo.Text)
    End Sub

    ''' <summary>
    ''' Keeps the detail reading and efficiency boxes to numeric input for SetDoubleMySql in
    ''' SalvarDet.
    ''' </summary>
    Private Sub txtUltimaLeitura_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtEficiencia.KeyPress, txtLeituraTensao.KeyPress
        SomenteDouble(e.KeyChar, sender, False)
    End Sub

    ''' <summary>
    ''' Deletes details before the header and stops at the first failed step. On full success btNovo
    ''' clears the form.
    ''' </summary>
    Private Sub btCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btCancelar.Click
        Dim vQuery As String

        If txtCodigoLaudo.Text.Length <= 0 Then Return
        If MsgBox("Deseja excluir o laudo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then Return

        'primeiro exclui as linhas de detalhes do laudo
        vQuery = "delete from laudo_tensao_det where id_laudo=" & txtCodigoLaudo.Text
        If Not classMySQL.Executar(vQuery, True, True, 0) Then Return

        'segundo exclui as informações do laudo
        vQuery = "delete from laudo_tensao where id=" & txtCodigoLaudo.Text
        If Not classMySQL.Executar(vQuery, True, True, 0) Then Return
        MsgBox("Laudo excluído com sucesso", MsgBoxStyle.Information, "Mensagem do Sistema")
        btNovo.PerformClick()
    End Sub

    ''' <summary>
    ''' Choosing procedente defaults the kind to DRP and enables both kind options.
    ''' </summary>
    Private Sub rbProcedente_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbProcedente.CheckedChanged
        If rbProcedente.Checked Then
            rbDrp.Checked = True
            rbDrp.Enabled = True
            rbDrc.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Choosing improcedente clears and disables both kind options. Salvar writes tipo NULL in this
    ''' case.
    ''' </summary>
    Private Sub rbImprocedente_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbImprocedente.CheckedChanged
        If rbImprocedente.Checked Then
            rbDrp.Checked = False
            rbDrc.Checked = False
            rbDrp.Enabled = False
            rbDrc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The DRP and DRC amount boxes accept only numeric keys, and Salvar passes their text through
    ''' SetDoubleMySql.
    ''' </summary>
    Private Sub txtDRP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDRP.KeyPress
        SomenteDouble(e.KeyChar, sender, False)
    End Sub

    Private Sub txtDRPm_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDRPm.KeyPress
        SomenteDouble(e.KeyChar, sender, False)
    End Sub

    Private Sub txtDRC_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDRC.KeyPress
        SomenteDouble(e.KeyChar, sender, False)
    End Sub

    Private Sub txtDRCm_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDRCm.KeyPress
        SomenteDouble(e.KeyChar, sender, False)
    End Sub

End Class
