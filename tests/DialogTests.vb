Imports RalnoNia

Public Class DialogTests
    Inherits FormTest

    ''' <summary>
    ''' Joins the child names in list order, reading Item from 1 through Count because Item is
    ''' 1-based; a product with no children gives an empty string.
    ''' </summary>
    Private Function Order(Products As ProductStructureTypeLib.Products) As String
        Return String.Join(" ", Enumerable.Range(1, Products.Count).Select(Function(I) Products.Item(I).Name))
    End Function

    ''' <summary>
    ''' Moves the named rows one at a time, in the order given, so they land in iOut in that order;
    ''' the selection is cleared first so each click moves just that row, and Single fails the test
    ''' if a name matches no row or several.
    ''' </summary>
    Private Sub MoveRight(Form As iDALNONEX, ParamArray Rows As String())
        For Each Row In Rows
            Form.iIn.SelectedItems.Clear()
            Form.iIn.Items.Cast(Of ListViewItem).Single(Function(I) I.SubItems(1).Text = Row).Selected = True
            Form.OneRight.PerformClick()
        Next
    End Sub

    Private ReadOnly Property DialogOpen As Boolean
        Get
            ' Nonzero only while the reordering dialog is open, since its FindWindow handler
            ' answers with a handle only then.
            Return Functii.FindWindow(vbNullString, "Graph tree reordering") <> IntPtr.Zero
        End Get
    End Property

    <Fact>
    Sub LoadsTheDialogsRowsIconsAndPartNumberGroups()
        Dim Form = Start()
        Assert.Equal({"1 Block.1 0", "2 Bolt.1 0", "3 Piston.1 0", "4 Bolt.2 0", "5 Crank.1 1", "6 Piston.2 0", "7 Bolt.3 0", "8 Frame.1 2", "9 Cover.1 3", "10 Piston.3 0"},
                     Form.iIn.Items.Cast(Of ListViewItem).Select(Function(I) I.Text & " " & I.SubItems(1).Text & " " & I.ImageIndex))
        ' The Bolt group holds the numbers of its rows in the list above: Bolt.1 is row 2, Bolt.2
        ' row 4 and Bolt.3 row 7.
        Assert.Equal({2, 4, 7}, DirectCast(Form.PNs.Item("Bolt"), ClsDALNONEX).Poz)
        Assert.Equal("Cover.1", Form.Instances.Item("Cover.1"))
        Assert.True(DialogOpen)
    End Sub

    <Fact>
    Sub TwoInstancesOfOneNameEndInTheSameNameMessage()
        ' Both lines give the instance name Bolt.1, so loading meets a duplicate name and should
        ' report it.
        Dim Form = Start("Asm.CATProduct" & vbLf & "Bolt.1" & vbTab & "Bolt" & vbTab & "Bolt.CATPart" & vbLf & "Bolt.1" & vbTab & "Bolt" & vbTab & "Bolt.CATPart")
        Assert.Contains("instances with the same name", Messages.First)
    End Sub

    ' The second case has an instance whose name begins with the name of one after it.
    <Theory>
    <InlineData("", "Piston.3 Bolt.2 Cover.1", "Piston.3 Bolt.2 Cover.1 Block.1 Bolt.1 Piston.1 Crank.1 Piston.2 Bolt.3 Frame.1")>
    <InlineData("Asm.CATProduct|Bolt.10|Bolt.1", "Bolt.1", "Bolt.1 Bolt.10")>
    Sub ApplyGivesCatiaTheRightListsOrder(Document As String, Moved As String, Expected As String)
        ' An empty Document loads the sample assembly; otherwise each "|" becomes a line break of
        ' the document text.
        Dim Form = Start(Document.Replace("|", vbLf))
        MoveRight(Form, Moved.Split(" "c))
        Form.BtnApply.PerformClick()
        ' Rows moved right come first, in the order they were moved, and the rest follow in their
        ' loaded order; in the sample, Piston.3 Bolt.2 Cover.1 lead and Block.1 Bolt.1 and the
        ' others keep their places after them.
        Assert.Equal(Expected, Order(Form.AssProd.Product.Products))
        Assert.StartsWith("Task ended in", Form.SpeedLabel.Text)
        Assert.Empty(Messages)
    End Sub

    <Theory>
    <InlineData("BtnOK", "Frame.1 Block.1")>
    <InlineData("BtnCancel", "Block.1 Bolt.1")>
    Sub OkAppliesAndCancelDoesNotThenBothCloseTheDialogAndTheForm(Button As String, Expected As String)
        Dim Form = Start()
        ' Kept before the click, because the form is disposed afterwards.
        Dim Products = Form.AssProd.Product.Products
        MoveRight(Form, "Frame.1")
        DirectCast(Form.Controls(Button), Button).PerformClick()
        ' After OK, Frame.1 leads the children; after Cancel, the loaded order Block.1 Bolt.1 is
        ' unchanged.
        Assert.StartsWith(Expected, Order(Products))
        Assert.False(DialogOpen)
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Sub MakeLongPacksAHighWordWithItsTopBitSet()
        ' Low word 5 and high word &H8000 pack to &H80000005; the L suffix makes the expected
        ' value a positive Long, 2147483653, rather than a negative Integer.
        Assert.Equal(&H80000005L, Functii.MakeLong(5, &H8000))
    End Sub

    <Fact>
    Sub ClosingTheFormClosesTheDialog()
        Dim Form = Start()
        Form.Close()
        Assert.False(DialogOpen)
    End Sub
End Class
