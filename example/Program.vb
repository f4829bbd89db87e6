' The library's one example, on the stand-in for the drawing application.
Module Program
    ''' <summary>
    ''' Handles count up across groups and contours, so grp's rectangle gets 4, which is what grp()
    ''' prints.
    ''' </summary>
    Sub Main()
        Dim drawing As New Layer()
        Dim layer As IerLayer = drawing
        Dim sel As IerSelection = drawing.Selection

        layer.CreateRectangle(5, 2, 9, 6)
        Dim grp = layer.CreateGroup()
        grp.CreateRect(6, 3, 1, 8, 5, 2)
        sel.SelectAll()
        Show("Drawn", sel)
        ' Defaults put each axis minimum on 0: (5,2)-(9,6) becomes (0,0)-(4,4).
        sel.MoveToTarget()
        Show("Moved", sel)
        ' Only X doubles, from its minimum 0, giving (0,0)-(8,4).
        sel.ScaleBy(2)
        Show("Scaled", sel)
        Console.WriteLine($"Group item's handle: {grp().MemberHandle}")

        Dim line As IerSeg = New Segment With {.StartX = 1}
        Dim curve As IerSeg = New Segment With {.SegID = ESegID.sidRBez, .Control1X = 2}
        Console.WriteLine($"{line.SegID} from x = {CType(line, IerLineSeg).StartX}, {curve.SegID} with control x = {CType(curve, IerRBezSeg).Control1X}")

        ' With grp out of the selection, only the rectangle's group is deleted, so one group is
        ' left.
        grp.UnSelect()
        sel.DeleteMembers()
        sel.SelectAll()
        Console.WriteLine($"Groups left: {sel.Count}")
    End Sub

    Sub Show(Label As String, sel As IerSelection)
        Console.WriteLine($"{Label}: ({sel.MinX},{sel.MinY})-({sel.MaxX},{sel.MaxY})")
    End Sub
End Module
