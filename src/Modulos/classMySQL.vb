Imports MySqlConnector

Namespace Global.Modulos

    ''' <summary>
    ''' Acesso ao banco de dados: uma única conexão (dbConnection) aberta com as configurações de
    ''' classPrincipal, na qual rodam todas as consultas, comandos e transações do programa.
    ''' </summary>
    Public Class classMySQL

#Region "Conexão"
        Public Shared dbConnection As New ADODB.Connection

        ''' <summary>Abre a conexão, se ainda estiver fechada. Uma falha sobe como exceção.</summary>
        Private Shared Sub Conectar()
            If dbConnection.State = ADODB.ObjectStateEnum.adStateOpen Then Exit Sub
            Dim csbConexao As New MySqlConnectionStringBuilder
            csbConexao.Server = classPrincipal.mySqlHostName
            csbConexao.Port = CUInt(classPrincipal.mySqlPort)
            csbConexao.UserID = classPrincipal.mySqlUserName
            csbConexao.Password = classPrincipal.mySqlPassWord
            csbConexao.Database = classPrincipal.mySqlDataBase
            csbConexao.AllowUserVariables = True
            csbConexao.ConvertZeroDateTime = True
            csbConexao.TreatTinyAsBoolean = False
            dbConnection.ConnectionString = csbConexao.ConnectionString
            dbConnection.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            dbConnection.Open()
        End Sub

        Public Shared Sub Desconectar()
            If dbConnection.State = ADODB.ObjectStateEnum.adStateOpen Then dbConnection.Close()
        End Sub
#End Region

#Region "Consultas e comandos"
        ''' <summary>
        ''' Roda a consulta e deixa suas linhas em pRecordset. Retorna False se falhar; a falha é
        ''' mostrada (pExibirErro) e gravada no log de erros (pGravarErro).
        ''' </summary>
        Public Shared Function Consultar(ByVal pSQL As String, ByRef pRecordset As ADODB.Recordset, Optional ByVal pExibirErro As Boolean = True, Optional ByVal pGravarErro As Boolean = True) As Boolean
            Try
                Conectar()
                If pRecordset Is Nothing Then pRecordset = New ADODB.Recordset
                If pRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then pRecordset.Close()
                pRecordset.Open(pSQL, dbConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                Return True
            Catch ex As Exception
                TratarErro("Consultar", ex, pSQL, pExibirErro, pGravarErro)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Roda um comando (INSERT, UPDATE, DELETE, ...). pRegistrosAfetados recebe o número de
        ''' linhas alteradas. Retorna False se falhar, como Consultar.
        ''' </summary>
        Public Shared Function Executar(ByVal pSQL As String, Optional ByVal pExibirErro As Boolean = True, Optional ByVal pGravarErro As Boolean = True, Optional ByRef pRegistrosAfetados As Integer = 0) As Boolean
            Try
                Conectar()
                Dim objAfetados As Object = 0
                dbConnection.Execute(pSQL, objAfetados)
                pRegistrosAfetados = CInt(objAfetados)
                Return True
            Catch ex As Exception
                TratarErro("Executar", ex, pSQL, pExibirErro, pGravarErro)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Roda um SQL cujos valores vêm em parâmetros posicionais ("?"), na ordem dada. Retorna o
        ''' Recordset do resultado; uma falha sobe como exceção.
        ''' </summary>
        Friend Shared Function ExecutarParametros(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
            Conectar()
            Dim cmdComando As New ADODB.Command
            cmdComando.ActiveConnection = dbConnection
            cmdComando.CommandType = ADODB.CommandTypeEnum.adCmdText
            cmdComando.CommandText = pSQL
            For Each objValor As Object In pValores
                cmdComando.Parameters.Append(cmdComando.CreateParameter("", ADODB.DataTypeEnum.adLongVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(objValor)), 1), objValor))
            Next
            Return cmdComando.Execute()
        End Function

        ''' <summary>Preenche a grade com as linhas da consulta. Retorna False se a consulta falhar.</summary>
        Public Shared Function FillDataGrid(ByVal pSQL As String, ByVal pGrade As DataGridView) As Boolean
            Dim rstDados As ADODB.Recordset = Nothing
            If Not Consultar(pSQL, rstDados) Then Return False
            pGrade.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(rstDados)
            Return True
        End Function

        ''' <summary>Como FillDataGrid, pondo as colunas nomeadas em pOrdemColunas nessa ordem.</summary>
        Public Shared Function FillDataGrid_Os_Ordem(ByVal pSQL As String, ByVal pGrade As DataGridView, ByVal pOrdemColunas As List(Of String)) As Boolean
            If Not FillDataGrid(pSQL, pGrade) Then Return False
            ' As colunas de bytes (os ícones de situação) são mostradas como imagens.
            For Each dgcColuna As DataGridViewColumn In pGrade.Columns.Cast(Of DataGridViewColumn).ToList
                If pGrade.RowCount > 0 AndAlso TypeOf pGrade.Rows(0).Cells(dgcColuna.Index).Value Is Byte() Then
                    For Each drLinha As DataRow In CType(pGrade.DataSource, DataTable).Rows
                        If TypeOf drLinha(dgcColuna.DataPropertyName) Is Byte() Then drLinha(dgcColuna.DataPropertyName) = Image.FromStream(New IO.MemoryStream(CType(drLinha(dgcColuna.DataPropertyName), Byte())))
                    Next
                    Dim intIndice As Integer = dgcColuna.Index
                    pGrade.Columns.RemoveAt(intIndice)
                    pGrade.Columns.Insert(intIndice, New DataGridViewImageColumn With {.Name = dgcColuna.Name, .HeaderText = dgcColuna.HeaderText, .DataPropertyName = dgcColuna.DataPropertyName, .Width = 24})
                End If
            Next
            For intPosicao As Integer = 0 To Math.Min(pOrdemColunas.Count, pGrade.Columns.Count) - 1
                If pGrade.Columns.Contains(pOrdemColunas(intPosicao)) Then pGrade.Columns(pOrdemColunas(intPosicao)).DisplayIndex = intPosicao
            Next
            Return True
        End Function

        ''' <summary>
        ''' Como FillDataGrid, mostrando a primeira coluna da consulta como imagem: o valor é o índice
        ''' da imagem na lista (acima da última, a última).
        ''' </summary>
        Public Shared Function FillDataGridNovo(ByVal pSQL As String, ByVal pGrade As DataGridView, ByVal pImagens As ImageList) As Boolean
            If Not FillDataGrid(pSQL, pGrade) Then Return False
            For Each drLinha As DataRow In CType(pGrade.DataSource, DataTable).Rows
                drLinha(0) = pImagens.Images(Math.Min(Convert.ToInt32(drLinha(0)), pImagens.Images.Count - 1))
            Next
            Dim strColuna As String = pGrade.Columns(0).DataPropertyName
            pGrade.Columns.RemoveAt(0)
            pGrade.Columns.Insert(0, New DataGridViewImageColumn With {.Name = "img_situacao", .HeaderText = "", .DataPropertyName = strColuna, .Width = 24})
            Return True
        End Function

        Private Shared Sub TratarErro(ByVal pFuncao As String, ByVal pErro As Exception, ByVal pSQL As String, ByVal pExibirErro As Boolean, ByVal pGravarErro As Boolean)
            Dim strDescricao As String = "Erro na função " & pFuncao & "(" & classPrincipal.mySqlDataBase & "): " & pErro.Message
            If pGravarErro Then classPrincipal.GravaErro(strDescricao, pSQL)
            If pExibirErro Then MessageBox.Show(strDescricao, classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
#End Region

#Region "Transações"
        Public Shared Sub StartTransaction()
            Executar("START TRANSACTION")
        End Sub

        Public Shared Sub Commit()
            Executar("COMMIT")
        End Sub

        Public Shared Sub Rollback()
            Executar("ROLLBACK")
        End Sub
#End Region

    End Class

End Namespace
