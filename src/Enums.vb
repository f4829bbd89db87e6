'*******************************************************************************************************************
''' <summary>
''' Which point of a box lands on the target: its minimum corner, its centre or its maximum corner.
''' </summary>
Public Enum EAnchor
    anMin
    anCenter
    anMax
End Enum

''' <summary>
''' ecNoSelection: the call found nothing to work on.
''' </summary>
Public Enum EErrorCode
    ecNoError
    ecNoSelection
End Enum

Public Enum ESegID
    sidLine
    sidRBez
End Enum
