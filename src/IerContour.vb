Imports System.Runtime.InteropServices

'*******************************************************************************************************************
''' <summary>
''' A contour is a member of its group. This Guid is not the type library's: it must be replaced by
''' the type library's before the application is called.
''' </summary>
<ComImport(), Guid("E539ACCF-9881-44E3-B264-9CE310AA176C")> _
Public Interface IerContour
    Inherits IerMember
End Interface
