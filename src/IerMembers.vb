' Declares a COM collection whose default Item property returns the IerMember at an index, so
' members(i) reads one element.
Imports System.Runtime.InteropServices

'*******************************************************************************************************************
<ComImport(), Guid("E0645BA7-6E2F-11D6-A127-8C6EBEF6086E")> _
Public Interface IerMembers
    <DispId(2)> Default ReadOnly Property Item(ByVal Index As Integer) As IerMember
End Interface
