''' <summary>
''' Holds a public string field and a public integer array field, with no behavior.
''' </summary>
Public Class ClsDALNONEX

    Public PN As String
    Public Poz() As Integer

End Class
