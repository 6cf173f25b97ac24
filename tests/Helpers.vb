<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main form as My.Application does, on a CATIA document given as text, and
''' answers each message box it shows, keeping the messages.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Messages As New List(Of String)
    Private WithEvents Answer As New Timer With {.Interval = 50, .Enabled = True}

    ' Nothing for no CATIA running, else the document's lines (the sample assembly by default).
    Protected Function Start(Optional Document As String = "") As RalnoNia.iDALNONEX
        Dim File As String = Nothing
        If Document IsNot Nothing Then
            File = IO.Path.GetFullPath("Assembly.txt")
            If Document <> "" Then File = IO.Path.GetTempFileName : IO.File.WriteAllText(File, Document)
        End If
        Environment.SetEnvironmentVariable("CATIA_DOCUMENT", File)
        RalnoNia.My.MyProject.Forms.iDALNONEX.Show()
        Return RalnoNia.My.MyProject.Forms.iDALNONEX
    End Function

    ' A file for the Load dialog to open (Mono's own FileDialog, answered through its fields).
    Protected FileToOpen As String

    Private Sub Answer_Tick(sender As Object, e As EventArgs) Handles Answer.Tick
        If FileToOpen IsNot Nothing AndAlso Application.OpenForms.Cast(Of Form).Any(Function(F) F.Text = "Select *iOutList.txt file") Then
            Dim Dialog = RalnoNia.My.MyProject.Forms.iDALNONEX.OpenFileDialog1
            Field(Of ComboBox)(Dialog, "fileNameComboBox", GetType(FileDialog)).Text = FileToOpen
            FileToOpen = Nothing
            Field(Of Button)(Dialog, "openSaveButton", GetType(FileDialog)).PerformClick()
        End If
        For Each Box In Application.OpenForms.Cast(Of Form).Where(Function(F) F.GetType.Name = "MessageBoxForm").ToList
            Messages.Add(Field(Of String)(Box, "msgbox_text"))
            Box.Close()
        Next
    End Sub

    Private Shared Function Field(Of T)(Owner As Object, Name As String, Optional Declaring As Type = Nothing) As T
        Return CType(If(Declaring, Owner.GetType).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Owner), T)
    End Function

    ' Raises a mouse event on a control as its window would.
    Protected Shared Sub Mouse(Control As Control, EventName As String, Y As Integer, Optional Button As MouseButtons = MouseButtons.Left)
        Control.GetType.GetMethod("On" & EventName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Control, {New MouseEventArgs(Button, 1, 5, Y, 0)})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RalnoNia.My.MyProject.Forms.iDALNONEX = Nothing
        Answer.Dispose()
    End Sub
End Class
