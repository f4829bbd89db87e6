' Declares COM interfaces for segments: IerSeg exposes only the segment kind, IerLineSeg and
' IerRBezSeg inherit it and add start coordinates, and IerRBezSeg also adds two control points and
' four weights.
Imports System.Runtime.InteropServices

'*******************************************************************************************************************
<ComImport(), Guid("92520323-73ED-11D6-A127-B6DA122FFC0B")> _
Public Interface IerSeg
    <DispId(1)> ReadOnly Property SegID As ESegID
End Interface

<ComImport(), Guid("92520325-73ED-11D6-A127-B6DA122FFC0B")> _
Public Interface IerLineSeg
    Inherits IerSeg
    ''' <summary>
    ''' Shadows keeps SegID on DispId 1 as in IerSeg, so the kind is read the same way through
    ''' either interface.
    ''' </summary>
    <DispId(1)> Shadows ReadOnly Property SegID As ESegID
    <DispId(2)> Property StartX As Double
    <DispId(3)> Property StartY As Double
    <DispId(4)> Property StartZ As Double
End Interface

<ComImport(), Guid("9252032B-73ED-11D6-A127-B6DA122FFC0B")> _
Public Interface IerRBezSeg
    Inherits IerSeg
    <DispId(1)> Shadows ReadOnly Property SegID As ESegID
    <DispId(2)> Property StartX As Double
    <DispId(3)> Property StartY As Double
    <DispId(4)> Property StartZ As Double
    ''' <summary>
    ''' DispIds jump from 4 to 8 here, and each ID must match the one the COM object assigns to that
    ''' property.
    ''' </summary>
    <DispId(8)> Property Control1X As Double
    <DispId(9)> Property Control1Y As Double
    <DispId(10)> Property Control1Z As Double
    <DispId(11)> Property Control2X As Double
    <DispId(12)> Property Control2Y As Double
    <DispId(13)> Property Control2Z As Double
    <DispId(14)> Property Weight0 As Double
    <DispId(15)> Property Weight1 As Double
    <DispId(16)> Property Weight2 As Double
    <DispId(17)> Property Weight3 As Double

End Interface
