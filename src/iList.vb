Namespace iList

    ''' <summary>
    ''' A ListView that marks where a dragged row will go: a line above row LineBefore or below row
    ''' LineAfter (-1 = none), shown each time the list is invalidated.
    ''' </summary>
    Public Class LVM
        Inherits ListView

        Public Property LineBefore As Integer = -1
        Public Property LineAfter As Integer = -1
        ' The line is a thin control laid over the list, beside it in the list's parent.
        Private ReadOnly Marker As New Control With {.BackColor = Color.Black, .Visible = False}

        Protected Overrides Sub OnInvalidated(ByVal e As InvalidateEventArgs)
            MyBase.OnInvalidated(e)
            Dim Row As Integer = If(LineBefore <> -1, LineBefore, LineAfter)
            Marker.Visible = Row >= 0 AndAlso Row < Items.Count AndAlso Parent IsNot Nothing
            If Marker.Visible Then
                Dim Bounds As Rectangle = Items(Row).GetBounds(ItemBoundsPortion.Entire)
                Dim Place As Point = Parent.PointToClient(PointToScreen(New Point(0, If(LineBefore <> -1, Bounds.Top, Bounds.Bottom) - 1)))
                Marker.Parent = Parent
                Marker.SetBounds(Place.X, Place.Y, ClientSize.Width, 2)
                Marker.BringToFront()
            End If
        End Sub
    End Class

End Namespace
