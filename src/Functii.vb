' Declares the user32 imports used to find windows, list child windows, and show, focus and
' message them. It also adds helpers that pack two 16-bit words and reorder an index array by the
' keys it points at. GetChildWindows pins a list in a GCHandle and passes it through
' EnumChildWindows to the EnumWindow callback, which adds each handle; the handle is freed
' afterwards.
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Threading.Thread
Imports System.Text

Public Class Functii

    <DllImport("user32.dll", EntryPoint:="FindWindow", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function

#Region "Enumerate Child Windows of Given Control."

    <System.Runtime.InteropServices.DllImport("User32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Public Shared Function EnumChildWindows( _
            ByVal WindowHandle As IntPtr, _
            ByVal Callback As EnumWindowProcess, _
            ByVal lParam As IntPtr) As Boolean
    End Function

    <DllImport("User32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function ShowWindow(ByVal hwnd As IntPtr, ByVal nCmdShow As IntPtr) As IntPtr
    End Function
    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Sub GetClassName(hWnd As IntPtr, lpClassName As StringBuilder, nMaxCount As Integer)
    End Sub

    <DllImport("user32.dll", CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As UInt32, ByVal wParam As IntPtr, ByVal lParam As String) As IntPtr
    End Function

    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function SetFocus(ByVal hwnd As Integer) As Integer
    End Function
    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function GetDlgCtrlID(ByVal hwnd As Integer) As Integer
    End Function

    ''' <summary>
    ''' Puts the low word of wLow in bits 0-15 and the low word of wHigh in bits 16-31. For example,
    ''' MakeLong(1, 2) = 1 Or 131072 = 131073.
    ''' </summary>
    Public Shared Function MakeLong(wLow As Long, wHigh As Long) As Long
        Return LoWord(wLow) Or (65536& * LoWord(wHigh))

    End Function
    ''' <summary>
    ''' Returns the lower 16 bits of wParam. When bit 15 is set it keeps that bit along with bits
    ''' 0-14, so &amp;H18005 gives &amp;H8005.
    ''' </summary>
    Private Shared Function LoWord(wParam As Long) As Integer
        If (wParam And &H8000&) Then
            Return &H8000 Or (wParam And &H7FFF&)
        Else
            Return wParam And &HFFFF&
        End If
    End Function
    ''' <summary>
    ''' Callback signature for EnumChildWindows; returning True asks the enumeration to continue.
    ''' </summary>
    Public Delegate Function EnumWindowProcess(ByVal Handle As IntPtr, ByVal Parameter As IntPtr) As Boolean

    ''' <summary>
    ''' Returns handles in the order EnumChildWindows reports them, or an empty array when there are
    ''' none.
    ''' </summary>
    Public Shared Function GetChildWindows(ParentHandle As IntPtr) As IntPtr()
        Dim result As New List(Of IntPtr)()

        ' The GCHandle lets the managed list travel through the native lParam as an IntPtr, so the
        ' callback can recover it.
        Dim listHandle As GCHandle = GCHandle.Alloc(result)
        Try
            EnumChildWindows(ParentHandle,
                AddressOf EnumWindow, GCHandle.ToIntPtr(listHandle))
        Finally
            ' Freeing in Finally releases the handle even if enumeration throws.
            If listHandle.IsAllocated Then
                listHandle.Free()
            End If
        End Try

        Return result.ToArray()
    End Function

    Private Shared Function EnumWindow(ByVal Handle As IntPtr, ByVal Parameter As IntPtr) As Boolean
        ' Parameter must be the pointer built by GetChildWindows, since the list is recovered from
        ' it.
        Dim listHandle As GCHandle = GCHandle.FromIntPtr(Parameter)
        Dim list = DirectCast(listHandle.Target, List(Of IntPtr))
        If list Is Nothing Then
            Throw New Exception("GCHandle Target could not be cast as List(Of IntPtr)")
        End If
        list.Add(Handle)
        ' Returning True keeps enumeration going so that every child is collected.
        Return True
    End Function

#End Region

    ''' <summary>
    ''' MyArr holds 1-based positions into iDALNONEX.Instances.keys, so each key is read at MyArr(I)
    ''' - 1. MyArr is reordered in place, and any error is reported in a message box.
    ''' </summary>
    Public Shared Sub ArrOrder(MyArr() As Integer, Order As String)
        Try
            ' AVIDs grows one slot per position, so after the loop AVIDs(I) is the key that
            ' MyArr(I) points at.
            Dim AVIDs(0) As String
            Dim TVIDs = iDALNONEX.Instances.keys
            For I = 0 To UBound(MyArr)
                ReDim Preserve AVIDs(I)
                AVIDs(I) = TVIDs(MyArr(I) - 1)
            Next
            TVIDs = Nothing
            ' UCase accepts "a" and "d" as well. Any other Order leaves MyArr unchanged.
            Select Case UCase(Order)
                Case "A"
                    ' Array.Sort orders AVIDs and applies the same moves to MyArr. For example,
                    ' keys {"b","a"} with MyArr {1,2} give MyArr {2,1}.
                    Array.Sort(AVIDs, MyArr)
                Case "D"
                    Array.Sort(AVIDs, MyArr)
                    ' Only MyArr is reversed after the ascending sort, because AVIDs is discarded
                    ' next.
                    Array.Reverse(MyArr)
            End Select
            AVIDs = Nothing
        Catch ex As Exception
            MsgBox("Functii - ArrOrder::" & ex.Message, MsgBoxStyle.Exclamation, "iName")
        End Try
    End Sub

End Class
