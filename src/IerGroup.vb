' Declares the COM interface of a group, which extends IerMember and adds indexed access to
' members, rectangle creation, moving to a target, bounds and unselecting. Each member carries the
' DispId used for late-bound calls.
Imports System.Runtime.InteropServices

'*******************************************************************************************************************

<ComImport(), Guid("02FDAD60-70D6-11D6-A127-44455354616F")> _
Public Interface IerGroup
    Inherits IerMember
    ''' <summary>
    ''' Shadows hides the inherited MemberHandle with one on the same DispId 2, so a group reports
    ''' its handle under one dispatch ID through either interface.
    ''' </summary>
    <DispId(2)> Shadows ReadOnly Property MemberHandle As Integer

    ''' <summary>
    ''' Index is optional and defaults to 0, so leaving it out requests index 0.
    ''' </summary>
    <DispId(4)> Default ReadOnly Property Item(<[In](), [Optional](), DefaultParameterValue(0)> ByVal Index As Integer) As IerMember
    <DispId(8)> Function CreateRect(ByVal X1 As Double, ByVal Y1 As Double, ByVal Z1 As Double, ByVal X2 As Double, ByVal Y2 As Double, ByVal Z2 As Double) As IerContour
    <DispId(11)> Function MoveToTarget(Optional ByVal TargetX As Double = 0, Optional ByVal TargetY As Double = 0, Optional ByVal TargetZ As Double = 0, _
                                       Optional ByVal AnchorX As EAnchor = EAnchor.anMin, Optional ByVal AnchorY As EAnchor = EAnchor.anMin, Optional ByVal AnchorZ As EAnchor = EAnchor.anMin) As EErrorCode
    <DispId(14)> ReadOnly Property MinX() As Double
    <DispId(15)> ReadOnly Property MinY() As Double
    <DispId(16)> ReadOnly Property MinZ() As Double
    <DispId(17)> ReadOnly Property MaxX() As Double
    <DispId(18)> ReadOnly Property MaxY() As Double
    <DispId(26)> Function UnSelect() As EErrorCode
End Interface
