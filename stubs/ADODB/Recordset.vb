' Stand-in for the COM ADODB library, written over MySqlConnector: the Recordset. It holds its
' rows in memory, like ADO's static client cursor, whatever cursor and lock type it is opened with:
' the rows of a query run on a Connection, or, opened with no source, the rows its caller adds
' with AddNew to the fields it appended. Values set on its rows stay in memory: no caller writes
' a queried row back.
Imports MySqlConnector

Namespace ADODB

    Public Class Recordset

        Private ReadOnly mcolLinhas As New List(Of Object())
        Private mintPosicao As Integer = 0
        Private mbooAberto As Boolean = False

        Public ReadOnly Property Fields As Fields
        Public Property ActiveConnection As Connection
        Public Property Source As String = ""

        Public Sub New()
            Fields = New Fields(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return Fields(Index)
            End Get
        End Property

        Public ReadOnly Property State As Integer
            Get
                Return If(mbooAberto, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        ''' <summary>
        ''' Runs Source (SQL text) on ActiveConnection and holds its rows; with no Source, opens the
        ''' appended fields empty.
        ''' </summary>
        Public Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal ActiveConnection As Object = Nothing,
                        Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified,
                        Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified,
                        Optional ByVal Options As Integer = -1)
            If mbooAberto Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            If ActiveConnection IsNot Nothing Then Me.ActiveConnection = ActiveConnection
            If Source IsNot Nothing Then Me.Source = CStr(Source)
            If Me.Source = "" Then
                mcolLinhas.Clear()
                mintPosicao = 0
                mbooAberto = True
            Else
                If Me.ActiveConnection Is Nothing Then Throw New InvalidOperationException("The connection cannot be used to perform this operation. It is either closed or invalid in this context.")
                Me.ActiveConnection.Executar(Me.Source, Nothing, 0, Me)
            End If
        End Sub

        Friend Sub Carregar(ByVal drLeitor As MySqlDataReader, ByVal cnnOrigem As Connection, ByVal strSQL As String)
            Dim colNomes As New List(Of String)
            For intI As Integer = 0 To drLeitor.FieldCount - 1
                colNomes.Add(drLeitor.GetName(intI))
            Next
            Fields.Trocar(colNomes)
            mcolLinhas.Clear()
            Do While drLeitor.Read()
                Dim objValores(drLeitor.FieldCount - 1) As Object
                drLeitor.GetValues(objValores)
                mcolLinhas.Add(objValores)
            Loop
            ActiveConnection = cnnOrigem
            Source = strSQL
            mintPosicao = 0
            mbooAberto = True
        End Sub

        Public Sub Close()
            VerificarAberto()
            mcolLinhas.Clear()
            mbooAberto = False
        End Sub

        Public ReadOnly Property RecordCount As Integer
            Get
                VerificarAberto()
                Return mcolLinhas.Count
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                VerificarAberto()
                Return mintPosicao >= mcolLinhas.Count
            End Get
        End Property

        ''' <summary>The current row's ordinal, from 1; -3 (adPosEOF) past the last row.</summary>
        Public ReadOnly Property AbsolutePosition As Integer
            Get
                If EOF Then Return -3
                Return mintPosicao + 1
            End Get
        End Property

        Public Sub MoveFirst()
            VerificarAberto()
            mintPosicao = 0
        End Sub

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            mintPosicao += 1
        End Sub

        ''' <summary>Adds a row whose fields are all Null and makes it the current row.</summary>
        Public Sub AddNew()
            VerificarAberto()
            Dim objValores(Fields.Count - 1) As Object
            For intI As Integer = 0 To objValores.Length - 1
                objValores(intI) = DBNull.Value
            Next
            mcolLinhas.Add(objValores)
            mintPosicao = mcolLinhas.Count - 1
        End Sub

        ''' <summary>Ends the edit of the current row; its values are already held.</summary>
        Public Sub Update()
            VerificarAberto()
        End Sub

#Region "Current row"
        Friend Function LerValor(ByVal intIndice As Integer) As Object
            Return LinhaAtual()(intIndice)
        End Function

        Friend Sub GravarValor(ByVal intIndice As Integer, ByVal objValor As Object)
            LinhaAtual()(intIndice) = If(objValor, DBNull.Value)
        End Sub

        Private Function LinhaAtual() As Object()
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            Return mcolLinhas(mintPosicao)
        End Function

        Private Sub VerificarAberto()
            If Not mbooAberto Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
        End Sub
#End Region

    End Class

End Namespace
