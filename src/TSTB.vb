' Hosts a plain TextBox as a tool strip item that the designer offers only on status strips.
Option Explicit On
Option Strict On
Imports System.Windows.Forms

<System.Windows.Forms.Design.ToolStripItemDesignerAvailability( _
System.Windows.Forms.Design.ToolStripItemDesignerAvailability.StatusStrip), _
System.ComponentModel.DesignerCategory("code")> _
Public Class TSTB
    Inherits ToolStripControlHost
    Public Sub New()
        ' Each instance creates and hosts its own new TextBox, reachable through the inherited
        ' Control property.
        MyBase.New(New TextBox)
    End Sub
End Class
