' Stand-in for the Scripting Runtime's Dictionary (ProgId "Scripting.Dictionary"), which this
' machine lacks: the members that src/ calls late-bound, with the keys kept in insertion order.
Imports System.Collections.Specialized
Imports System.Runtime.InteropServices

Namespace Scripting

    <ProgId("Scripting.Dictionary")>
    Public Class Dictionary
        Private ReadOnly Entries As New OrderedDictionary

        ' A key already present raises the Scripting Runtime's error 457 as its COM error.
        Public Sub Add(Key As Object, Item As Object)
            If Entries.Contains(Key) Then Throw New COMException("Exception from HRESULT: 0x800A01C9", &H800A01C9)
            Entries.Add(Key, Item)
        End Sub

        Default Public ReadOnly Property Item(Key As Object) As Object
            Get
                Return Entries(Key)
            End Get
        End Property

        Public Function Exists(Key As Object) As Boolean
            Return Entries.Contains(Key)
        End Function

        Public Function Keys() As Object()
            Return Entries.Keys.Cast(Of Object).ToArray
        End Function
    End Class

End Namespace
