' Stand-in for the COM ADODB library, written over MySqlConnector: the ADO enumerations that the
' program names, with ADO's values.
Namespace ADODB

    ''' <summary>
    ''' ADO also defines connecting, executing and fetching states (2, 4, 8); this stub has only
    ''' these two.
    ''' </summary>
    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum

    Public Enum CursorLocationEnum
        adUseServer = 2
        adUseClient = 3
    End Enum

    Public Enum CommandTypeEnum
        adCmdUnspecified = -1
        adCmdText = 1
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum DataTypeEnum
        adVarChar = 200
        adLongVarChar = 201
        adLongVarWChar = 203
    End Enum

    Public Enum FieldAttributeEnum
        adFldUnspecified = -1
    End Enum

End Namespace
