Imports RalnoNia

Public Class ListTests
    Inherits FormTest

    Private Shared Function Names(List As ListView) As String
        Return String.Join(" ", List.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(1).Text))
    End Function

    Private Shared Function Row(List As ListView, Name As String) As ListViewItem
        Return List.Items.Cast(Of ListViewItem).Single(Function(I) I.SubItems(1).Text = Name)
    End Function

    ''' <summary>
    ''' Clears first, so only the listed rows end up selected.
    ''' </summary>
    Private Shared Sub SelectRows(List As ListView, ParamArray Rows As String())
        List.SelectedItems.Clear()
        For Each Name In Rows
            Row(List, Name).Selected = True
        Next
    End Sub

    ' Y inside a row: its upper half (before) or its lower half (after).
    Private Shared Function Half(List As ListView, Name As String, Before As Boolean) As Integer
        ' Two pixels inside the row's top or bottom edge, which lands in the upper or lower half
        ' of any row taller than four pixels.
        Dim Bounds = Row(List, Name).GetBounds(ItemBoundsPortion.Entire)
        Return If(Before, Bounds.Top + 2, Bounds.Bottom - 2)
    End Function

    <Fact>
    Sub MoveRightTakesTheSelectedRowsOrADoubleClickedOne()
        Dim Form = Start()
        SelectRows(Form.iIn, "Bolt.1", "Piston.3")
        Form.OneRight.PerformClick()
        SelectRows(Form.iIn, "Frame.1")
        ' The double click is raised at Frame.1's row and moves it after the two rows already
        ' moved.
        Mouse(Form.iIn, "MouseDoubleClick", Half(Form.iIn, "Frame.1", True))
        Assert.Equal("Bolt.1 Piston.3 Frame.1", Names(Form.iOut))
        ' Rows in iOut are numbered again from 1 in their new order.
        Assert.Equal({"1", "2", "3"}, Form.iOut.Items.Cast(Of ListViewItem).Select(Function(I) I.Text))
        ' The rows left in iIn keep their loaded order.
        Assert.Equal("Block.1 Piston.1 Bolt.2 Crank.1 Piston.2 Bolt.3 Cover.1", Names(Form.iIn))
    End Sub

    <Theory>
    <InlineData("A", "", "Bolt.1 Bolt.2 Bolt.3")>
    <InlineData("D", "", "Bolt.3 Bolt.2 Bolt.1")>
    <InlineData("N", "", "Bolt.1 Bolt.2 Bolt.3")>
    <InlineData("D", "Bolt.1", "Bolt.1 Bolt.3 Bolt.2")>
    Sub AllInstancesMovesTheGroupInTheOrderAsked(Order As String, AlreadyRight As String, Moved As String)
        Dim Form = Start()
        If AlreadyRight <> "" Then SelectRows(Form.iIn, AlreadyRight) : Form.OneRight.PerformClick()
        Form.AllI.Checked = True
        ' Turning on all instances also turns off multiple selection in iIn.
        Assert.False(Form.iIn.MultiSelect)
        ' A sorts the group ascending, D descending, and N keeps row-number order; with Bolt.1
        ' already moved right, D appends only Bolt.3 and then Bolt.2 after it.
        Form.CbSort.Text = Order
        SelectRows(Form.iIn, "Bolt.2")
        Form.OneRight.PerformClick()
        Assert.Equal(Moved, Names(Form.iOut))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub ArrOrderSortsPositionsByInstanceName()
        Start()
        ' These are row numbers in the loaded sample: 2 is Bolt.1, 4 Bolt.2, 7 Bolt.3 and 10
        ' Piston.3, so N leaves them as given, lowercase "a" sorts them by name to 2 4 7 10, and D
        ' gives 10 7 4 2.
        Dim Poz = {7, 2, 10, 4}
        Functii.ArrOrder(Poz, "N")
        Assert.Equal({7, 2, 10, 4}, Poz)
        Functii.ArrOrder(Poz, "a")
        Assert.Equal({2, 4, 7, 10}, Poz)
        Functii.ArrOrder(Poz, "D")
        Assert.Equal({10, 7, 4, 2}, Poz)
    End Sub

    <Fact>
    Sub AllRightAndAllLeftMoveEveryRow()
        Dim Form = Start()
        Dim Loaded = Names(Form.iIn)
        Form.AllRight.PerformClick()
        Assert.Equal(Loaded, Names(Form.iOut))
        Assert.Equal(0, Form.iIn.Items.Count)
        SelectRows(Form.iOut, "Crank.1")
        ' A drag inside iOut just before AllLeft, to show that AllLeft still returns the rows in
        ' their loaded order.
        Mouse(Form.iOut, "MouseDown", Half(Form.iOut, "Crank.1", True))
        Mouse(Form.iOut, "MouseUp", Half(Form.iOut, "Block.1", True))
        Form.AllLeft.PerformClick()
        Assert.Equal(Loaded, Names(Form.iIn))
        Assert.Equal(0, Form.iOut.Items.Count)
    End Sub

    <Fact>
    Sub MoveLeftReturnsTheRowOrItsGroupInNumberOrder()
        Dim Form = Start()
        Form.AllRight.PerformClick()
        SelectRows(Form.iOut, "Crank.1")
        Form.OneLeft.PerformClick()
        SelectRows(Form.iOut, "Block.1")
        Form.OneLeft.PerformClick()
        ' With all instances on, selecting Piston.2 returns Piston.1, Piston.2 and Piston.3
        ' together; each row goes back by number, so iIn reads rows 1, 3, 5, 6 and 10.
        Form.AllI.Checked = True
        SelectRows(Form.iOut, "Piston.2")
        Form.OneLeft.PerformClick()
        Assert.Equal("Block.1 Piston.1 Crank.1 Piston.2 Piston.3", Names(Form.iIn))
        Assert.Equal("Bolt.1 Bolt.2 Bolt.3 Frame.1 Cover.1", Names(Form.iOut))
    End Sub

    <Fact>
    Sub DraggingARowMarksAndDropsItBeforeOrAfterTheRowUnderTheMouse()
        Dim Form = Start()
        Form.AllRight.PerformClick()
        Mouse(Form.iOut, "MouseDown", Half(Form.iOut, "Block.1", True))
        ' With Block.1 picked up, the lower half of Bolt.2 marks the line after it; Bolt.2 is
        ' index 3 of iOut, after Block.1, Bolt.1 and Piston.1.
        Mouse(Form.iOut, "MouseMove", Half(Form.iOut, "Bolt.2", False))
        Assert.Equal({-1, 3}, {Form.iOut.LineBefore, Form.iOut.LineAfter})
        Assert.Equal("Insert after Bolt.2", Form.StatusLabel.Text)
        Mouse(Form.iOut, "MouseMove", Half(Form.iOut, "Bolt.2", True))
        Assert.Equal({3, -1}, {Form.iOut.LineBefore, Form.iOut.LineAfter})
        Assert.Equal("Insert before Bolt.2", Form.StatusLabel.Text)
        Mouse(Form.iOut, "MouseUp", Half(Form.iOut, "Bolt.2", True))
        ' Block.1 leaves index 0 and is inserted before Bolt.2, so it comes third, and the first
        ' four rows are renumbered 1 to 4.
        Assert.Equal("Bolt.1 Piston.1 Block.1 Bolt.2 Crank.1 Piston.2 Bolt.3 Frame.1 Cover.1 Piston.3", Names(Form.iOut))
        Assert.Equal({"1", "2", "3", "4"}, Form.iOut.Items.Cast(Of ListViewItem).Take(4).Select(Function(I) I.Text))
        ' Dropping clears both markers, which hides the line.
        Assert.Equal({-1, -1}, {Form.iOut.LineBefore, Form.iOut.LineAfter})
        Mouse(Form.iOut, "MouseDown", Half(Form.iOut, "Bolt.1", True))
        ' Dropping after the last row sends Bolt.1 to the end.
        Mouse(Form.iOut, "MouseUp", Half(Form.iOut, "Piston.3", False))
        Assert.Equal("Piston.1 Block.1 Bolt.2 Crank.1 Piston.2 Bolt.3 Frame.1 Cover.1 Piston.3 Bolt.1", Names(Form.iOut))
    End Sub

    <Theory>
    <InlineData("Block.1", True, "Bolt.1 Bolt.2 Bolt.3 Block.1 Piston.1 Crank.1 Piston.2 Frame.1 Cover.1 Piston.3")>
    <InlineData("Frame.1", False, "Block.1 Piston.1 Crank.1 Piston.2 Frame.1 Bolt.1 Bolt.2 Bolt.3 Cover.1 Piston.3")>
    <InlineData("Crank.1", True, "Block.1 Piston.1 Bolt.1 Bolt.2 Bolt.3 Crank.1 Piston.2 Frame.1 Cover.1 Piston.3")>
    <InlineData("Piston.3", False, "Block.1 Piston.1 Crank.1 Piston.2 Frame.1 Cover.1 Piston.3 Bolt.1 Bolt.2 Bolt.3")>
    Sub DraggingWithAllInstancesDropsTheSelectedRowsGroup(Target As String, Before As Boolean, Expected As String)
        ' With all instances on, dragging Bolt.1 carries Bolt.1, Bolt.2 and Bolt.3 together, in
        ' that order, to just before or after the target row.
        Dim Form = Start()
        Form.AllRight.PerformClick()
        Form.AllI.Checked = True
        SelectRows(Form.iOut, "Bolt.1")
        Mouse(Form.iOut, "MouseDown", Half(Form.iOut, "Bolt.1", True))
        Mouse(Form.iOut, "MouseUp", Half(Form.iOut, Target, Before))
        Assert.Equal(Expected, Names(Form.iOut))
    End Sub

    <Fact>
    Sub SearchFindsTheNextRowByInstanceOrByNumber()
        Dim Form = Start()
        Form.sString.Text = "bolt"
        ' The search ignores case, and each click selects the next match while earlier matches
        ' stay selected.
        Form.NextItem.PerformButtonClick()
        Form.NextItem.PerformButtonClick()
        Assert.Equal({"Bolt.1", "Bolt.2"}, Form.iIn.SelectedItems.Cast(Of ListViewItem).Select(Function(I) I.SubItems(1).Text))
        Form.iIn.SelectedItems.Clear()
        Form.sString.Text = "10"
        ' Switches the search to the number column, where "10" matches Piston.3's row.
        Form.sNumber.PerformClick()
        Assert.Equal("Search by number :", Form.SearchLabel.Text)
        Assert.Equal("Piston.3", Form.iIn.SelectedItems(0).SubItems(1).Text)
    End Sub

    <Fact>
    Sub ContainsItemWithValueFindsTextInALaterColumn()
        Dim List As New ListView
        List.Items.Add("1").SubItems.Add("Bolt.2")
        ' Matches the second column and ignores case.
        Assert.True(List.ContainsItemWithValue("bolt.2"))
        Assert.False(List.ContainsItemWithValue("Bolt.3"))
    End Sub

    <Fact>
    Sub SavedOrderLoadsBack()
        Dim Form = Start()
        SelectRows(Form.iIn, "Piston.3")
        Form.OneRight.PerformClick()
        SelectRows(Form.iIn, "Bolt.2")
        Form.OneRight.PerformClick()
        Form.Save.PerformClick()
        Form.AllLeft.PerformClick()
        ' The timer in FormTest types this name into the load dialog once it appears; loading
        ' refills iOut in the saved order after AllLeft emptied it.
        FileToOpen = IO.Path.GetFullPath("D:\EngineiOutList.txt")
        Form.LoadTxt.PerformClick()
        Assert.Equal("Piston.3 Bolt.2", Names(Form.iOut))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub ALoadFileThatNoLongerFitsEndsInItsMessage()
        Dim Form = Start()
        FileToOpen = IO.Path.GetFullPath("OldiOutList.txt")
        ' Row 10 is Piston.3 in the sample, but no instance Gone.1 exists, so the file no longer
        ' fits the assembly and the form closes after its message.
        IO.File.WriteAllText(FileToOpen, "10" & vbTab & "Piston.3" & vbLf & "3" & vbTab & "Gone.1" & vbLf)
        Form.LoadTxt.PerformClick()
        Assert.Contains("has been changed", Assert.Single(Messages))
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Sub ResizingLaysTheListsAndButtonsOutAgain()
        Dim Form = Start()
        Form.Size = New Drawing.Size(800, 500)
        ' Exact pixel values of the layout after resizing to 800 by 500.
        Assert.Equal({415, 380, 416, 378}, {Form.iIn.Height, Form.iIn.Width, Form.iOut.Left, Form.iOut.Width})
        Assert.Equal({422, 386}, {Form.BtnCancel.Top, Form.AllLeft.Left})
        Assert.Equal(325, Form.iIn.Columns(1).Width)
    End Sub

    <Theory>
    <InlineData("9", "10", -1)>
    <InlineData("2026-01-05", "2025-12-31", 1)>
    <InlineData("Bolt.2", "Block.1", 1)>
    Sub LVSortComparesNumbersDatesThenText(X As String, Y As String, Ascending As Integer)
        Dim ItemX As New ListViewItem({"", X}), ItemY As New ListViewItem({"", Y})
        ' Column 1 is compared as numbers first, so 9 sorts before 10 where plain text would put
        ' "10" first; then as dates; then as text, where "Bolt.2" follows "Block.1" because o
        ' comes after l; Descending flips the sign.
        Assert.Equal(Ascending, Math.Sign(New LVSort(1, SortOrder.Ascending).Compare(ItemX, ItemY)))
        Assert.Equal(-Ascending, Math.Sign(New LVSort(1, SortOrder.Descending).Compare(ItemX, ItemY)))
        ' Column 3 is past both items' two columns, and the comparison gives 0.
        Assert.Equal(0, New LVSort(3, SortOrder.Ascending).Compare(ItemX, ItemY))
    End Sub
End Class
