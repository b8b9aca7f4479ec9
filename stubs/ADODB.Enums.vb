' Stands in for the ADODB COM library (ADO 2.x), handing on to MySqlConnector and Mono.Data.Sqlite.
' The enums keep ADO's own numbers; only the members that the program names are here.
Namespace ADODB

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
        adCmdText = 1
        adCmdUnknown = 8
    End Enum

    Public Enum DataTypeEnum
        adEmpty = 0
        adSmallInt = 2
        adInteger = 3
        adSingle = 4
        adDouble = 5
        adCurrency = 6
        adDate = 7
        adBoolean = 11
        adDecimal = 14
        adBigInt = 20
        adChar = 129
        adWChar = 130
        adNumeric = 131
        adDBDate = 133
        adDBTime = 134
        adDBTimeStamp = 135
        adVarChar = 200
        adLongVarChar = 201
        adVarWChar = 202
        adLongVarWChar = 203
        adLongVarBinary = 205
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum ExecuteOptionEnum
        adOptionUnspecified = -1
    End Enum

    Public Enum FieldAttributeEnum
        adFldUnspecified = -1
        adFldIsNullable = 32
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum RecordTypeEnum
        adSimpleRecord = 0
    End Enum

    Public Enum SaveOptionsEnum
        adSaveCreateNotExist = 1
        adSaveCreateOverWrite = 2
    End Enum

    Public Enum SchemaEnum
        adSchemaTables = 20
    End Enum

    Public Enum SearchDirectionEnum
        adSearchBackward = -1
        adSearchForward = 1
    End Enum

    Public Enum StreamTypeEnum
        adTypeBinary = 1
        adTypeText = 2
    End Enum

    Public Enum EditModeEnum
        adEditNone = 0
        adEditInProgress = 1
        adEditAdd = 2
    End Enum

End Namespace
