' Stands in for ADODB/Jet (the Access database engine): the ADO enums the code uses, with ADO's values.
Public Enum ObjectStateEnum
    adStateClosed = 0
    adStateOpen = 1
End Enum

Public Enum CursorTypeEnum
    adOpenUnspecified = -1
    adOpenKeyset = 1
    adOpenDynamic = 2
End Enum

Public Enum LockTypeEnum
    adLockUnspecified = -1
    adLockReadOnly = 1
    adLockOptimistic = 3
End Enum

Public Enum ConnectModeEnum
    adModeUnknown = 0
    adModeReadWrite = 3
End Enum

Public Enum DataTypeEnum
    adInteger = 3
    adDouble = 5
    adDate = 7
    adBoolean = 11
    adVarWChar = 202
    adLongVarBinary = 205
End Enum
