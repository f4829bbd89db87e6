' Declares the COM interface of a layer, which creates contours (rectangles and circles) and
' groups.
Imports System.Runtime.InteropServices

'*******************************************************************************************************************
<ComImport(), Guid("E0645BA1-6E2F-11D6-A127-8C6EBEF6086E")> _
Public Interface IerLayer

    ''' <summary>
    ''' Every corner defaults to 0, so a call with no arguments passes (0,0) for both corners.
    ''' </summary>
    <DispId(2)> Function CreateRectangle(Optional ByVal X1 As Double = 0, Optional ByVal Y1 As Double = 0, _
                                         Optional ByVal X2 As Double = 0, Optional ByVal Y2 As Double = 0) As IerContour
    ''' <summary>
    ''' With no arguments the call passes centre (0,0) and radius 1.
    ''' </summary>
    <DispId(3)> Function CreateCircle(Optional ByVal CenterX As Double = 0, Optional ByVal CenterY As Double = 0, Optional ByVal Radius As Double = 1) As IerContour
    <DispId(11)> Function CreateGroup() As IerGroup

End Interface
