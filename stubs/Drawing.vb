' A plain stand-in for the drawing application, not the application: contours are kept as boxes.

Public Class Layer
    Implements IerLayer

    Public Groups As New List(Of Group)
    Public Selection As New Group With {.Layer = Me}
    Private LastHandle As Integer

    Public Function NewHandle() As Integer
        LastHandle += 1
        Return LastHandle
    End Function

    Public Function CreateRectangle(Optional X1 As Double = 0, Optional Y1 As Double = 0, Optional X2 As Double = 0, Optional Y2 As Double = 0) As IerContour Implements IerLayer.CreateRectangle
        Return CreateGroup().CreateRect(X1, Y1, 0, X2, Y2, 0)
    End Function

    ' A circle is kept as its bounding box.
    Public Function CreateCircle(Optional CenterX As Double = 0, Optional CenterY As Double = 0, Optional Radius As Double = 1) As IerContour Implements IerLayer.CreateCircle
        Return CreateRectangle(CenterX - Radius, CenterY - Radius, CenterX + Radius, CenterY + Radius)
    End Function

    Public Function CreateGroup() As IerGroup Implements IerLayer.CreateGroup
        Dim grp As New Group With {.Layer = Me, .MemberHandle = NewHandle()}
        Groups.Add(grp)
        Return grp
    End Function
End Class

Public Class Contour
    Implements IerContour

    Public Property MemberHandle As Integer Implements IerMember.MemberHandle
    ' The box, by axis: X, Y, Z.
    Public Min(2), Max(2) As Double
End Class

' A group of contours. The selection is a group of the selected groups; its Members, of their contours.
Public Class Group
    Implements IerGroup, IerSelection, IerMembers

    Public Property MemberHandle As Integer Implements IerMember.MemberHandle, IerGroup.MemberHandle
    Public Layer As Layer
    Public Items As New List(Of IerMember)

    Public Function Contours() As List(Of Contour)
        Dim all As New List(Of Contour)
        For Each m In Items
            If TypeOf m Is Group Then all.AddRange(CType(m, Group).Contours()) Else all.Add(m)
        Next
        Return all
    End Function

    Public Function Bound(Axis As Integer, Upper As Boolean) As Double
        Return If(Upper, Contours().Max(Function(c) c.Max(Axis)), Contours().Min(Function(c) c.Min(Axis)))
    End Function

    Public ReadOnly Property Item(Optional Index As Integer = 0) As IerMember Implements IerGroup.Item
        Get
            Return Items(Index)
        End Get
    End Property

    Private ReadOnly Property Member(Index As Integer) As IerMember Implements IerMembers.Item
        Get
            Return Items(Index)
        End Get
    End Property

    Private ReadOnly Property SelectedGroup(Index As Integer) As IerGroup Implements IerSelection.Item
        Get
            Return Items(Index)
        End Get
    End Property

    Public ReadOnly Property Count As Integer Implements IerSelection.Count
        Get
            Return Items.Count
        End Get
    End Property

    Public ReadOnly Property Members As IerMembers Implements IerSelection.Members
        Get
            Return New Group With {.Layer = Layer, .Items = New List(Of IerMember)(Contours())}
        End Get
    End Property

    Public ReadOnly Property MinX As Double Implements IerGroup.MinX, IerSelection.MinX
        Get
            Return Bound(0, False)
        End Get
    End Property

    Public ReadOnly Property MinY As Double Implements IerGroup.MinY, IerSelection.MinY
        Get
            Return Bound(1, False)
        End Get
    End Property

    Public ReadOnly Property MinZ As Double Implements IerGroup.MinZ, IerSelection.MinZ
        Get
            Return Bound(2, False)
        End Get
    End Property

    Public ReadOnly Property MaxX As Double Implements IerGroup.MaxX, IerSelection.MaxX
        Get
            Return Bound(0, True)
        End Get
    End Property

    Public ReadOnly Property MaxY As Double Implements IerGroup.MaxY, IerSelection.MaxY
        Get
            Return Bound(1, True)
        End Get
    End Property

    Public Function CreateRect(X1 As Double, Y1 As Double, Z1 As Double, X2 As Double, Y2 As Double, Z2 As Double) As IerContour Implements IerGroup.CreateRect
        Dim c As New Contour With {.MemberHandle = Layer.NewHandle(),
            .Min = {Math.Min(X1, X2), Math.Min(Y1, Y2), Math.Min(Z1, Z2)},
            .Max = {Math.Max(X1, X2), Math.Max(Y1, Y2), Math.Max(Z1, Z2)}}
        Items.Add(c)
        Return c
    End Function

    ' On each axis the anchor's point lies anMin = 0, anCenter = 1 or anMax = 2 halves along the box.
    Public Function MoveToTarget(Optional TargetX As Double = 0, Optional TargetY As Double = 0, Optional TargetZ As Double = 0, Optional AnchorX As EAnchor = EAnchor.anMin, Optional AnchorY As EAnchor = EAnchor.anMin, Optional AnchorZ As EAnchor = EAnchor.anMin) As EErrorCode Implements IerGroup.MoveToTarget, IerSelection.MoveToTarget
        If Items.Count = 0 Then Return EErrorCode.ecNoSelection
        Dim target = {TargetX, TargetY, TargetZ}, anchor = {AnchorX, AnchorY, AnchorZ}
        For axis = 0 To 2
            Dim low = Bound(axis, False)
            Dim shift = target(axis) - low - (Bound(axis, True) - low) * anchor(axis) / 2
            For Each c In Contours()
                c.Min(axis) += shift
                c.Max(axis) += shift
            Next
        Next
        Return EErrorCode.ecNoError
    End Function

    Public Function ScaleBy(Optional FactorX As Double = 1, Optional FactorY As Double = 1, Optional FactorZ As Double = 1) As EErrorCode Implements IerSelection.ScaleBy
        If Items.Count = 0 Then Return EErrorCode.ecNoSelection
        Dim factor = {FactorX, FactorY, FactorZ}
        For axis = 0 To 2
            Dim origin = Bound(axis, False)
            For Each c In Contours()
                c.Min(axis) = origin + (c.Min(axis) - origin) * factor(axis)
                c.Max(axis) = origin + (c.Max(axis) - origin) * factor(axis)
            Next
        Next
        Return EErrorCode.ecNoError
    End Function

    Public Function SelectAll() As Boolean Implements IerSelection.SelectAll
        Items = New List(Of IerMember)(Layer.Groups)
        Return Items.Count > 0
    End Function

    Public Function UnSelect() As EErrorCode Implements IerGroup.UnSelect
        Return If(Layer.Selection.Items.Remove(Me), EErrorCode.ecNoError, EErrorCode.ecNoSelection)
    End Function

    Public Function DeleteMembers() As EErrorCode Implements IerSelection.DeleteMembers
        If Items.Count = 0 Then Return EErrorCode.ecNoSelection
        Layer.Groups.RemoveAll(Function(grp) Items.Contains(grp))
        Items.Clear()
        Return EErrorCode.ecNoError
    End Function
End Class

' A segment of a contour's outline: its kind and coordinates are plain values.
Public Class Segment
    Implements IerLineSeg, IerRBezSeg

    Public Property SegID As ESegID Implements IerSeg.SegID, IerLineSeg.SegID, IerRBezSeg.SegID
    Public Property StartX As Double Implements IerLineSeg.StartX, IerRBezSeg.StartX
    Public Property StartY As Double Implements IerLineSeg.StartY, IerRBezSeg.StartY
    Public Property StartZ As Double Implements IerLineSeg.StartZ, IerRBezSeg.StartZ
    Public Property Control1X As Double Implements IerRBezSeg.Control1X
    Public Property Control1Y As Double Implements IerRBezSeg.Control1Y
    Public Property Control1Z As Double Implements IerRBezSeg.Control1Z
    Public Property Control2X As Double Implements IerRBezSeg.Control2X
    Public Property Control2Y As Double Implements IerRBezSeg.Control2Y
    Public Property Control2Z As Double Implements IerRBezSeg.Control2Z
    Public Property Weight0 As Double Implements IerRBezSeg.Weight0
    Public Property Weight1 As Double Implements IerRBezSeg.Weight1
    Public Property Weight2 As Double Implements IerRBezSeg.Weight2
    Public Property Weight3 As Double Implements IerRBezSeg.Weight3
End Class
