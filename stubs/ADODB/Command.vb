' Stand-in for the COM ADODB library, written over MySqlConnector: a Command runs its SQL text on
' its connection, binding its parameters in order to the "?" marks of the text, as ADO does for
' adCmdText.
Namespace ADODB

    Public Class Command

        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdUnspecified
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As DataTypeEnum = DataTypeEnum.adVarChar,
                                        Optional ByVal Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput,
                                        Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Value = Value}
        End Function

        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing) As Recordset
            If ActiveConnection Is Nothing Then Throw New InvalidOperationException("The connection cannot be used to perform this operation. It is either closed or invalid in this context.")
            Dim intAfetados As Integer = 0
            Execute = ActiveConnection.Executar(CommandText, Parameters.ConvertAll(Function(prm) prm.Value), intAfetados)
            RecordsAffected = intAfetados
        End Function

    End Class

    Public Class Parameters
        Inherits List(Of Parameter)

        Public Sub Append(ByVal Parameter As Parameter)
            Add(Parameter)
        End Sub
    End Class

    Public Class Parameter
        Public Property Name As String = ""
        Public Property Value As Object
    End Class

End Namespace
