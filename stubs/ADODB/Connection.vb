' Stand-in for the COM ADODB library, written over MySqlConnector: the Connection, holding one
' MySqlConnection, and its Errors collection. Every statement, transaction statements included
' ("START TRANSACTION", "COMMIT", "ROLLBACK"), runs on that one session.
Imports MySqlConnector

Namespace ADODB

    Public Class Connection

        Private mcnnMySql As MySqlConnection

        ''' <summary>A MySqlConnector connection string.</summary>
        Public Property ConnectionString As String = ""
        Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer
        Public ReadOnly Property Errors As New Errors

        Public ReadOnly Property State As Integer
            Get
                If mcnnMySql IsNot Nothing AndAlso mcnnMySql.State = System.Data.ConnectionState.Open Then Return ObjectStateEnum.adStateOpen
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property

        Public Sub Open(Optional ByVal ConnectionString As String = "")
            If State = ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Errors.Clear()
            Try
                mcnnMySql = New MySqlConnection(Me.ConnectionString)
                mcnnMySql.Open()
            Catch ex As MySqlException
                Errors.Add(ex)
                Throw
            End Try
        End Sub

        Public Sub Close()
            If State <> ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            mcnnMySql.Close()
            mcnnMySql = Nothing
        End Sub

        ''' <summary>
        ''' Runs the SQL text. A query gives an open Recordset holding its rows; any other statement
        ''' gives a closed one. RecordsAffected receives the rows changed.
        ''' </summary>
        Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            Dim intAfetados As Integer = 0
            Execute = Executar(CommandText, Nothing, intAfetados)
            RecordsAffected = intAfetados
        End Function

        Public Function BeginTrans() As Integer
            Execute("START TRANSACTION")
            Return 1
        End Function

        Public Sub CommitTrans()
            Execute("COMMIT")
        End Sub

        Public Sub RollbackTrans()
            Execute("ROLLBACK")
        End Sub

        ''' <summary>
        ''' Runs one SQL text on the session, binding the values in order to its "?" marks. The
        ''' rows of the first result that has columns fill the returned Recordset (or rstRetorno).
        ''' </summary>
        Friend Function Executar(ByVal strSQL As String, ByVal colValores As IEnumerable(Of Object), ByRef intAfetados As Integer,
                                 Optional ByVal rstRetorno As Recordset = Nothing) As Recordset
            If State <> ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            If rstRetorno Is Nothing Then rstRetorno = New Recordset
            Errors.Clear()
            Try
                Using cmdMySql As New MySqlCommand(strSQL, mcnnMySql)
                    If colValores IsNot Nothing Then
                        For Each objValor As Object In colValores
                            cmdMySql.Parameters.Add(New MySqlParameter() With {.Value = objValor})
                        Next
                    End If
                    Using drLeitor As MySqlDataReader = cmdMySql.ExecuteReader()
                        Do While drLeitor.FieldCount = 0 AndAlso drLeitor.NextResult()
                        Loop
                        If drLeitor.FieldCount > 0 Then rstRetorno.Carregar(drLeitor, Me, strSQL)
                        Do While drLeitor.NextResult()
                        Loop
                        intAfetados = drLeitor.RecordsAffected
                    End Using
                End Using
            Catch ex As MySqlException
                Errors.Add(ex)
                Throw
            End Try
            Return rstRetorno
        End Function

    End Class

    ''' <summary>The errors that the server raised on the connection's last operation.</summary>
    Public Class Errors
        Inherits List(Of Exception)

        Public Overrides Function ToString() As String
            Return String.Join(vbCrLf, ConvertAll(Function(ex) ex.Message))
        End Function
    End Class

End Namespace
