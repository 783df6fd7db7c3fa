' The form lists rows of `anexoiii_os` for one reference period and one order number, and opens a
' detail window for the row the user double-clicks. The constructor stores the filter values, Load
' disables the owner and calls LocalizaOS to fill dgwOS, and FormClosed re-enables the owner. The
' double-click handler reads cells by the names 'Protocolo', 'Sub.' and 'Clas.Com.', which are
' aliases given in the query, so renaming an alias breaks it.
Imports Modulos.classMySQL
Imports Modulos.classPrincipal

Public Class frmRelatorioAnexo3OS

    ''' <summary>
    ''' Holds the whole plngAnoMes value, which is compared directly with `ano_mes`.
    ''' </summary>
    Dim ilngAno As Long
    Dim iintOrdem As Integer
    ''' <summary>
    ''' Picks the order column: 414 filters on `ordem_a`, any other value on `ordem_b`.
    ''' </summary>
    Dim iintModelo As Integer

    Public Sub New(ByVal plngAnoMes As Long, ByVal pintOrdem As Integer, ByVal pintModelo As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ilngAno = plngAnoMes
        Me.iintOrdem = pintOrdem
        Me.iintModelo = pintModelo

    End Sub

    ''' <summary>
    ''' Undoes the disabling done in Load; without it the owner would stay unusable after this form
    ''' closes.
    ''' </summary>
    Private Sub frmRelatorioAnexo3OS_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If IsNothing(Me.Owner) = False Then

            Me.Owner.Enabled = True

        End If
    End Sub
    Private Sub frmRelatorioAnexo3OS_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Call Me.Close()

    End Sub
    Private Sub frmRelatorioAnexo3OS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If IsNothing(Me.Owner) = False Then

            Me.Icon = Me.Owner.Icon
            ' Keeps the owner from taking input while this form is open.
            Me.Owner.Enabled = False

        End If

        Call LocalizaOS()

    End Sub
    Private Sub LocalizaOS()

        Dim strSQL As String

        ' DISTINCT drops duplicate rows. The filter values are appended as text, so with model 414
        ' and order 3 the WHERE ends in `ordem_a` = 3.
        strSQL = "SELECT DISTINCT `ano_mes` " & _
                            "'Ref.', " & _
                            " `id_classificacao_comercial` " & _
                            "`Clas.Com.`, " & _
                            " `descricao` " & _
                            "'Descrição', " & _
                            " `sequencia_os` " & _
                            "'Seq.', " & _
                            " `protocolo` " & _
                            "'Protocolo', " & _
                            " `protocolo_sub` " & _
                            "'Sub.', " & _
                            " `data_inicial` " & _
                            "'Solicitação', " & _
                            " `data_termino` " & _
                            "'Conclusão', " & _
                            " `nome` " & _
                            "'Nome', " & _
                            " `ti` " & _
                            "'Região', " & _
                            " `zona` " & _
                            "'Zona', " & _
                            " `livro` " & _
                            "'Livro', " & _
                            " `conta` " & _
                            "'Conta', " & _
                            " `grupo` " & _
                            "'Gr.', " & _
                            " `pp` " & _
                            "'P.P.', " & _
                            " `pv` " & _
                            "'P.V.', " & _
                            " `eusd` " & _
                            "'EUSD', " & _
                            " `valor` " & _
                            "'Ressarcimento' " & _
                            "FROM `anexoiii_os` " & _
                            "WHERE `ano_mes` = " & ilngAno & " AND " & _
                            IIf(iintModelo = 414, "`ordem_a`", "`ordem_b`") & " = " & iintOrdem

        Try
            Call FillDataGrid(strSQL, dgwOS)

        Catch ex As Exception

            ' On failure the error text is shown and the grid keeps whatever it held before.
            MessageBox.Show("Erro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub dgwOS_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgwOS.CellDoubleClick

        ' Stops the handler from reading CurrentRow when the grid has no rows.
        If dgwOS.Rows.Count > 0 Then

            Dim ilngProtocolo As Long
            Dim iintProtocolo_sub As Integer

            ilngProtocolo = CLng(dgwOS("Protocolo", dgwOS.CurrentRow.Index).Value)
            iintProtocolo_sub = CInt(dgwOS("Sub.", dgwOS.CurrentRow.Index).Value)

            ' Only the first five characters decide the viewer: "20.08" opens
            ' frmOrdemServicoVisualizacaoDanoEletrico, and every other prefix opens
            ' frmOrdemServicoVisualizacao.
            Dim strteste = Microsoft.VisualBasic.Left(dgwOS("Clas.Com.", dgwOS.CurrentRow.Index).Value.ToString, 5)

            If strteste <> "20.08" Then

                Dim frmOrdemServicoVisualizacao As New frmOrdemServicoVisualizacao(ilngProtocolo, iintProtocolo_sub)
                Call frmOrdemServicoVisualizacao.ShowDialog(Me)
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' explicitly here.
                Call frmOrdemServicoVisualizacao.Dispose()
            Else
                Dim frmOrdemServicoVisualizacaoDanoEletrico As New frmOrdemServicoVisualizacaoDanoEletrico(ilngProtocolo, iintProtocolo_sub)
                Call frmOrdemServicoVisualizacaoDanoEletrico.ShowDialog(Me)
                Call frmOrdemServicoVisualizacaoDanoEletrico.Dispose()

            End If


        End If

    End Sub

End Class
