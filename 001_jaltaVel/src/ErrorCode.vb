' Negative integer result codes that name the kind of failure an operation hit.
Imports System

Friend Enum ErrorCode As Integer
    NotSupported = -1
    NotInitialized = -2
    ParamError = -3
    LicenceError = -4
    InternalError = -5
End Enum
