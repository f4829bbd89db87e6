' Declares the COM interface of a selection, which can select everything, expose its members and
' groups, report a bounding box, and move, scale or delete what is selected. Indexing yields
' groups, while Members yields an IerMembers collection.
Imports System.Runtime.InteropServices

'*******************************************************************************************************************
<ComImport(), Guid("B09B73C0-8766-11D6-A127-B45645C54C71")> _
Public Interface IerSelection

    <DispId(2)> Function SelectAll() As Boolean
    <DispId(5)> ReadOnly Property Members() As IerMembers
    <DispId(6)> ReadOnly Property Count() As Integer
    ''' <summary>
    ''' Default Item returns IerGroup rather than IerMember, so selection(i) yields a group.
    ''' </summary>
    <DispId(7)> Default ReadOnly Property Item(ByVal Index As Integer) As IerGroup

    <DispId(8)> ReadOnly Property MinX() As Double 'Selection bounding box
    <DispId(9)> ReadOnly Property MinY() As Double
    <DispId(10)> ReadOnly Property MinZ() As Double
    <DispId(11)> ReadOnly Property MaxX() As Double
    <DispId(12)> ReadOnly Property MaxY() As Double
    <DispId(15)> Function MoveToTarget(Optional ByVal TargetX As Double = 0, Optional ByVal TargetY As Double = 0, Optional ByVal TargetZ As Double = 0, _
                                       Optional ByVal AnchorX As EAnchor = EAnchor.anMin, Optional ByVal AnchorY As EAnchor = EAnchor.anMin, Optional ByVal AnchorZ As EAnchor = EAnchor.anMin) As EErrorCode
    ''' <summary>
    ''' Each factor defaults to 1, so for example ScaleBy(2) passes 2, 1, 1.
    ''' </summary>
    <DispId(16)> Function ScaleBy(Optional ByVal FactorX As Double = 1, Optional ByVal FactorY As Double = 1, Optional ByVal FactorZ As Double = 1) As EErrorCode

    <DispId(18)> Function DeleteMembers() As EErrorCode
End Interface
