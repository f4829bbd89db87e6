Imports System.Runtime.InteropServices

'*******************************************************************************************************************
<ComImport(), Guid("E0645BA5-6E2F-11D6-A127-8C6EBEF6086E")> _
Public Interface IerMember
    ''' <summary>
    ''' Integer handle for this member. Groups also expose it.
    ''' </summary>
    <DispId(2)> ReadOnly Property MemberHandle As Integer
End Interface
