''' <summary>
''' The small form shown while the assembly is read; Label1 shows the instance being read.
''' </summary>
Public Class Loading
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = "Loading..."}

    Public Sub New()
        Me.Text = "Loading"
        Me.ClientSize = New Size(240, 50)
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.Controls.Add(Label1)
    End Sub
End Class
