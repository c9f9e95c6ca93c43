' Stand-in for Microsoft ADO (ADODB) on SQLite: the ADO enums the program names, with ADO's
' numeric values.
Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    ''' <summary>
    ''' ADO also defines adLockReadOnly = 1 and adLockBatchOptimistic = 4, and neither exists here.
    ''' </summary>
    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockPessimistic = 2
        adLockOptimistic = 3
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum AffectEnum
        adAffectCurrent = 1
    End Enum

    Public Enum StreamTypeEnum
        adTypeBinary = 1
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum DataTypeEnum
        adInteger = 3
        adVarWChar = 202
    End Enum

    Public Enum SaveOptionsEnum
        adSaveCreateOverWrite = 2
    End Enum

    Public Enum ConnectModeEnum
        adModeUnknown = 0
    End Enum

    Public Enum StreamReadEnum
        adReadAll = -1
    End Enum

    Public Enum StreamOpenOptionsEnum
        adOpenStreamUnspecified = -1
    End Enum

    Public Enum SchemaEnum
        adSchemaTables = 20
    End Enum

End Namespace
