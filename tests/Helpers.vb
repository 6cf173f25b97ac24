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

    Private Sub Answer_Tick(sender As Object, e As EventArgs) Handles Answer.Tick
        For Each Box In Application.OpenForms.Cast(Of Form).Where(Function(F) F.GetType.Name = "MessageBoxForm").ToList
            Messages.Add(CStr(Box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)))
            Box.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RalnoNia.My.MyProject.Forms.iDALNONEX = Nothing
        Answer.Dispose()
    End Sub
End Class
