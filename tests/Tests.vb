Public Class Tests
    Private ReadOnly Drawing As New Layer()
    Private ReadOnly Layer As IerLayer = Drawing
    Private ReadOnly Sel As IerSelection = Drawing.Selection

    Private Function Box(g As Object) As Double()
        Return New Double() {g.MinX, g.MinY, g.MaxX, g.MaxY}
    End Function

    <Fact>
    Sub Layer_shapes_with_arguments_omitted()
        Layer.CreateRectangle()
        Layer.CreateCircle()
        Sel.SelectAll()
        Assert.Equal(New Double() {0, 0, 0, 0}, Box(Sel(0)))
        Assert.Equal(New Double() {-1, -1, 1, 1}, Box(Sel(1)))
    End Sub

    <Fact>
    Sub Group_items_handle_and_move_to_target()
        Dim grp = Layer.CreateGroup()
        Dim first = grp.CreateRect(4, 6, 0, 2, 2, 0)
        grp.CreateRect(0, 0, 0, 1, 1, 0)
        Assert.Same(first, grp())
        Assert.NotEqual(CType(grp, IerMember).MemberHandle, grp(1).MemberHandle)
        ' X centres on 0..4, shifting 10-0-4/2 = 8; Y puts its maximum 6 on 10, shifting 4; so the
        ' box becomes (8,4)-(12,10).
        grp.MoveToTarget(10, 10, 0, EAnchor.anCenter, EAnchor.anMax)
        Assert.Equal(New Double() {8, 4, 12, 10}, Box(grp))
    End Sub

    <Fact>
    Sub Selection_scale_by_and_move_to_target_defaults()
        Layer.CreateRectangle(5, 2, 9, 6)
        Sel.SelectAll()
        ' Y grows from its minimum 2, so 6 becomes 2+(6-2)*3 = 14.
        Sel.ScaleBy(, 3)
        Assert.Equal(New Double() {5, 2, 9, 14}, Box(Sel))
        Sel.MoveToTarget()
        Assert.Equal(New Double() {0, 0, 4, 12}, Box(Sel))
    End Sub

    <Fact>
    Sub UnSelect_members_and_delete_members()
        Assert.False(Sel.SelectAll())
        Dim kept = Layer.CreateGroup()
        Dim gone = Layer.CreateRectangle()
        Assert.True(Sel.SelectAll())
        Assert.Equal(EErrorCode.ecNoError, kept.UnSelect())
        Assert.Equal(EErrorCode.ecNoSelection, kept.UnSelect())
        Assert.Same(gone, Sel.Members(0))
        Assert.Equal(EErrorCode.ecNoError, Sel.DeleteMembers())
        Dim none = EErrorCode.ecNoSelection
        Assert.Equal({none, none, none}, {Sel.MoveToTarget(), Sel.ScaleBy(), Sel.DeleteMembers()})
        Sel.SelectAll()
        Assert.Same(kept, Sel(0))
        Assert.Equal(1, Sel.Count)
    End Sub
End Class
