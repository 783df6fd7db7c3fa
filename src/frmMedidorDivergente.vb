' Records a divergent meter for one consumer unit within a protocol and sub-protocol: the current
' and new meter ids come in through the constructor, and the meter actually found is typed or
' picked on screen. The search button opens a meter search that calls back into LocalizarMedidor
' to fill the meter fields. Saving asks for confirmation, then Salvar validates the meter code and
' rewrites the medidor_divergente row for this unit and protocol pair.
Imports Modulos

Public Class frmMedidorDivergente

    ''' <summary>
    ''' These values are set only in the constructor and are never changed by the form's controls;
    ''' clearing the screen does not reset them.
    ''' </summary>
    Private protocolo As Double
    Private sub_protocolo As Double
    Private id_uc As Double
    Private id_medidor_atual As Double
    Private id_medidor_novo As Double

    Public Sub New(ByVal pProtocolo As Double, ByVal pSub_Protocolo As Integer, ByVal pId_UC As Double, ByVal pId_Medidor_Atual As Double, ByVal pId_Medidor_Novo As Double)

        InitializeComponent()

        'VALORES GLOBAIS
        Me.protocolo = pProtocolo
        Me.sub_protocolo = pSub_Protocolo
        Me.id_uc = pId_UC
        Me.id_medidor_atual = pId_Medidor_Atual
        Me.id_medidor_novo = pId_Medidor_Novo

    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFechar.Click
        'FECHAR FORMULÁRIO
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves by deleting, then inserting, so each unit, protocol and sub-protocol keeps at most one
    ''' divergent record from this form.
    ''' </summary>
    Private Sub Salvar()
        'Salva as informações dos medidores divergentes do protocolo/subprotocolo no banco

        'VERIFICAR SE HA CAMPOS OBRIGATÓRIOS SEM INFORMAÇÕES
        Dim ctrlObrigatorios(0) As Control
        ctrlObrigatorios(0) = txtCodigoMedidor

        ' An empty returned string means every control in the array passed the check; any text is
        ' shown to the user as the message.
        Dim strRetorno = classPrincipal.TestarCampos(ctrlObrigatorios)

        If strRetorno.Length > 0 Then
            MsgBox(strRetorno, MsgBoxStyle.Exclamation, "Informação requerida.")
            Exit Sub
        End If

        ' A code such as "12a" stops here, so the CDbl conversion below only ever sees text that
        ' IsNumeric accepted.
        If Not IsNumeric(txtCodigoMedidor.Text) Then
            MsgBox("O código do medidor deve ser numérico.", MsgBoxStyle.Exclamation, "Informação inválida.")
            Exit Sub
        End If

        Dim strSQL As String = ""

        ' For example, with protocol 100, sub-protocol 2 and unit 5, any earlier row for that trio
        ' is removed before the new one is written. Without this, a second save would leave a
        ' duplicate row.
        strSQL = "delete from medidor_divergente where id_uc=" & Me.id_uc & " and protocolo=" & Me.protocolo & " and sub_protocolo=" & Me.sub_protocolo
        classMySQL.Executar(strSQL, True, True, 0)


        strSQL = "insert into medidor_divergente set "

        strSQL &= "protocolo           =" & classPrincipal.SetDoubleMySql(Me.protocolo) & ","
        strSQL &= "sub_protocolo       =" & classPrincipal.SetDoubleMySql(Me.sub_protocolo) & ","
        strSQL &= "id_uc               =" & Me.id_uc & ","
        strSQL &= "id_medidor_atual    =" & classPrincipal.SetDoubleMySql(Me.id_medidor_atual) & ","
        strSQL &= "id_medidor_encontrado=" & classPrincipal.SetDoubleMySql(CDbl(txtCodigoMedidor.Text)) & ","
        strSQL &= "id_medidor_novo     =" & classPrincipal.SetDoubleMySql(Me.id_medidor_novo) & ","
        ' Only the observation is user free text and goes through SetStringMySql inside single
        ' quotes.
        strSQL &= "observacao          ='" & classPrincipal.SetStringMySql(txtObs.Text, False) & "',"
        strSQL &= "id_usuario          =" & classPrincipal.usuario.id & ","
        ' The time comes from GetDataHoraMySQL and is formatted as a MySQL datetime literal.
        strSQL &= "data_hora_usuario   ='" & Format(classPrincipal.GetDataHoraMySQL(), "yyyy-MM-dd HH:mm:ss") & "'"

        classMySQL.Executar(strSQL, True, True, 0)

    End Sub

    ''' <summary>
    ''' Only the screen fields are cleared. The ids received in the constructor stay as they were
    ''' for the next save.
    ''' </summary>
    Private Sub btLimparMedidor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btLimparMedidor.Click
        'LIMPAR CAMPOS DE MEDIDOR
        txtCodigoMedidor.Text = ""
        txtMarca.Text = ""
        txtModelo.Text = ""
        txtNrMedidor.Text = ""
        txtNrDigitos.Text = ""
        txtNrPatrimonial.Text = ""
        txtTensao.Text = ""
        txtTipoMedidor.Text = ""
        txtTipoPadraoMedicao.Text = ""
        txtConstante.Text = ""
        txtCorrente.Text = ""
        txtCodigoTransformador.Text = ""
        txtDisjuntor.Text = ""
        txtObs.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the meter fields from the measurement database. It is also the callback named in
    ''' btPesqMedidor_Click.
    ''' </summary>
    Sub LocalizarMedidor(ByVal pIdMedidor As Integer)
        'LOCALIZA O MEDIDOR INFORMADO PRAENCHENDO SUAS INFORMAÇÕES NA TELA

        Dim strSQL As String = ""
        Dim rsTemp As New ADODB.Recordset

        strSQL = "SELECT descricao_fabricante, modelo, id_transformador, descricao_tipo_padrao_medicao, descricao_disjuntor, numero, numero_digitos, descricao_tipo_medidor, descricao_tensao, descricao_corrente, const_kwh, ultima_leitura_kwh, lacre_medidor, lacre_caixa, outros_lacres "
        strSQL &= "FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` "
        strSQL &= "WHERE `id` = " & pIdMedidor & " "
        ' Only meters in situation 'V' are found, the same filter the search dialog applies.
        strSQL &= "AND `situacao` = 'V' "

        If classMySQL.Consultar(strSQL, rsTemp, True, True) Then
            If rsTemp.RecordCount > 0 Then
                txtCodigoMedidor.Text = pIdMedidor
                txtMarca.Text = rsTemp.Fields("descricao_fabricante").Value.ToString
                txtModelo.Text = rsTemp.Fields("modelo").Value.ToString
                txtNrMedidor.Text = rsTemp.Fields("numero").Value.ToString
                txtNrDigitos.Text = rsTemp.Fields("numero_digitos").Value.ToString
                ' The asset number is not part of the query, so it is always blanked.
                txtNrPatrimonial.Text = ""
                txtTipoMedidor.Text = rsTemp.Fields("descricao_tipo_medidor").Value.ToString
                txtTensao.Text = rsTemp.Fields("descricao_tensao").Value.ToString
                txtCorrente.Text = rsTemp.Fields("descricao_corrente").Value.ToString
                txtConstante.Text = rsTemp.Fields("const_kwh").Value.ToString
                txtCodigoTransformador.Text = rsTemp.Fields("id_transformador").Value.ToString
                txtTipoPadraoMedicao.Text = rsTemp.Fields("descricao_tipo_padrao_medicao").Value.ToString
                txtDisjuntor.Text = rsTemp.Fields("descricao_disjuntor").Value.ToString
            Else
                ' When the meter is not found, fields already on screen keep their earlier values.
                MsgBox("O medidor '" & pIdMedidor & "' não foi localizado!", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Ocorreu um erro ao pesquisar o medidor " & pIdMedidor & "!", MsgBoxStyle.Critical)
        End If

        ' Focus returns to the code field with its text selected on every path, ready for another
        ' entry.
        txtCodigoMedidor.Select()
        txtCodigoMedidor.SelectAll()

    End Sub

    Private Sub btPesqMedidor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesqMedidor.Click
        'PESQUISA DOS MEDIDORES    
        Medicao.UI.modPesquisa.PesquisarMedidor(Me, "LocalizarMedidor", classPrincipal.strBD_Medicao, "`md`.`situacao` = 'V'")
    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSalvar.Click
        'SALVA OS DADOS
        If (MsgBox("Deseja Salvar os dados atuais?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes) Then Salvar()
    End Sub

End Class
