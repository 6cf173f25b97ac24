''' <summary>
''' Checks startup: on the sample document the form attaches silently to Engine.CATProduct; with no
''' CATIA, a blank document or a part document, it shows exactly one message and keeps no assembly.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Sub AttachesToTheRunningCatiaAndItsAssembly()
        Dim Form = Start()
        Assert.Empty(Messages)
        Assert.Equal("Engine.CATProduct", Form.AssProd.Name)
        Assert.True(Form.Visible)
    End Sub

    <Theory>
    <InlineData(Nothing, "Catia is not running")>
    <InlineData(" ", "No Document in Opened")>
    <InlineData("Plate.CATPart", "Catia active document is not a product!")>
    Sub EndsInItsOwnMessageWithoutAnAssembly(Document As String, Message As String)
        Dim Form = Start(Document)
        Assert.StartsWith(Message, Assert.Single(Messages))
        Assert.Null(Form.AssProd)
    End Sub
End Class
