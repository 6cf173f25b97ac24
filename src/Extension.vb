' Adds two extension methods for WinForms list views. One appends an item with its subitems and
' image index in a single call. The other searches each item's name, text and subitem texts for a
' value, ignoring case.
Imports System.Reflection
Imports System.Threading.Thread
Imports System.Runtime.InteropServices

Module Extension

    <System.Runtime.CompilerServices.Extension()> _
        Public Sub AddWithSubItems(ListViewItemsCol As ListView.ListViewItemCollection, Key As String, Text As String, IK As Integer, ParamArray Items As String())
        ' The item is created with an empty image key, so the image index set after the loop picks
        ' its picture.
        Dim Item = ListViewItemsCol.Add(Key, Text, "")
        Dim subitem As String
        With Item

            For Each subitem In Items
                .SubItems.Add(subitem)
            Next
            .ImageIndex = IK
        End With
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Function ContainsItemWithValue(ListView1 As ListView, Value1 As String) As Boolean
        For Each item As ListViewItem In ListView1.Items
            ' Both sides are uppercased, so "abc" matches "ABC". The first match returns True and
            ' ends the scan.
            If item.Name.ToString().ToUpper() = Value1.ToUpper Then
                Return True
            ElseIf item.Text.ToString().ToUpper() = Value1.ToUpper Then
                Return True
            Else
                For Each subitem In item.SubItems
                    If subitem.Text.ToUpper() = Value1.ToUpper Then
                        Return True
                    End If
                Next
            End If
        Next
        Return False
    End Function


End Module
