''' <summary>
''' Shows, in the dgwOS grid, the rows of the anexoi_os table for one ano_mes value and one
''' classification id, both fixed in the constructor. Loading the form copies the owner's icon,
''' disables the owner and runs the query once. Closing re-enables the owner, and Escape closes the
''' form.
''' </summary>
Public Class frmRelatorioAnexo1OS
    ''' <summary>
    ''' Holds plngAnoMes; its CStr text goes unquoted into the ano_mes filter, so 202305 gives
    ''' "WHERE `ano_mes` = 202305".
    ''' </summary>
    Private ilngAno As Long
    Private istr_Id_Classificacao_Comercial As String = ""

    Public Sub New(ByVal plngAnoMes As Long, ByVal pstrId_Classificao_Comercial As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ilngAno = plngAnoMes
        ' This value is later matched against the id_classificacao_aneel column.
        istr_Id_Classificacao_Comercial = pstrId_Classificao_Comercial

    End Sub

    Private Sub frmRelatorioAnexo1OS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Owner IsNot Nothing Then
            Me.Icon = Me.Owner.Icon
            ' The owner stays disabled until FormClosed re-enables it, so these two handlers must
            ' stay paired.
            Me.Owner.Enabled = False
        End If

        LocalizaReclamacao()
    End Sub

    Private Sub frmRelatorioAnexo1OS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmRelatorioAnexo1OS_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.Owner IsNot Nothing Then Me.Owner.Enabled = True
    End Sub

#Region "Localiza Reclamação"
    Private Sub LocalizaReclamacao()
        Dim strSql As String

        ' The quoted aliases become the grid's column headers; the id has backslashes doubled,
        ' then quotes doubled, before it is placed inside quotes.
        strSql = "SELECT DISTINCT `ano_mes` 'Ref.', " & _
                " `id_classificacao_comercial` `Clas.Com.`, " & _
                " `ds_classificacao_comercial` 'Descrição', " & _
                " `sequencia_os` 'Seq.', " & _
                " `protocolo` 'Protocolo', " & _
                " `protocolo_sub` 'Sub.', " & _
                " `data_inicial` 'Solicitação', " & _
                " `data_termino` 'Conclusão', " & _
                " `nome` 'Nome', " & _
                " `ti` 'Região', " & _
                " `zona` 'Zona', " & _
                " `livro` 'Livro', " & _
                " `conta` 'Conta', " & _
                " `grupo` 'Gr.', " & _
                " `recebida` 'Recebida', " & _
                " `procedente` 'Procedente', " & _
                " `prazo_procedente` 'Prazo', " & _
                " `improcedente` 'Improcedente'" & _
                " FROM `anexoi_os` WHERE `ano_mes` = " & CStr(ilngAno) & _
                "  AND `id_classificacao_aneel` = '" & Replace(Replace(istr_Id_Classificacao_Comercial, "\", "\\"), "'", "''") & "'"

        Try
            ' Any exception from the query or the fill is caught and shown in an error message box
            ' rather than propagated.
            Modulos.classMySQL.FillDataGrid(strSql, Me.dgwOS)
        Catch Excp As Exception
            MessageBox.Show("Erro: " & Excp.Message, _
                            Modulos.classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
#End Region

End Class
