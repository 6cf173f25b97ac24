' Stand-in for CATIA's "Graph tree reordering" dialog, reached through the user32.dll stand-in
' (user32.c), which hands FindWindow, EnumChildWindows and SendMessage to the handlers registered
' here. The dialog is no real window: a handle with its caption, and child handles with the
' captions of its list and buttons. It lists the children of the product it was opened for.
Imports System.Runtime.InteropServices
Imports ProductStructureTypeLib

Namespace INFITF

    Friend Class GraphTreeReordering
        Private Const Caption As String = "Graph tree reordering"
        Private Const Handle As Integer = &H1000
        ' The child windows in the order EnumChildWindows gives them; child i has handle Handle + 1 + i.
        Private Shared ReadOnly Controls As String() = {"ListProd", "Move Up", "Move Down", "Free Move", "OK", "Apply", "Cancel"}
        Private Const WM_CLOSE = &H10, WM_GETTEXT = &HD, BM_CLICK = &HF5
        Private Const LB_GETCOUNT = &H18B, LB_GETTEXT = &H189, LB_GETTEXTLEN = &H18A, LB_SETCURSEL = &H186, LB_FINDSTRINGEXACT = &H1A2

        Private Delegate Function FindProc(Caption As String) As IntPtr
        Private Delegate Function ChildProc(Parent As IntPtr, Index As Integer) As IntPtr
        Private Delegate Function SendProc(hWnd As IntPtr, Msg As UInteger, wParam As IntPtr, lParam As IntPtr) As IntPtr
        ' Mono loads "user32.dll" and "User32.dll" as two libraries, so both get the handlers.
        <DllImport("user32.dll")>
        Private Shared Sub RegisterHandlers(Find As FindProc, Child As ChildProc, Send As SendProc)
        End Sub
        <DllImport("User32.dll", EntryPoint:="RegisterHandlers")>
        Private Shared Sub RegisterHandlersUpper(Find As FindProc, Child As ChildProc, Send As SendProc)
        End Sub
        ' Held here so that the native side can call them as long as the program runs.
        Private Shared ReadOnly Find As FindProc = AddressOf FindWindow, Child As ChildProc = AddressOf ChildAt, Send As SendProc = AddressOf SendMessage

        Private Shared Dialog As GraphTreeReordering
        Private ReadOnly Prod As Product
        Private ReadOnly Rows As List(Of Product)
        Private Selected As Integer = -1

        Shared Sub New()
            RegisterHandlers(Find, Child, Send)
            RegisterHandlersUpper(Find, Child, Send)
        End Sub

        Private Sub New(Prod As Product)
            Me.Prod = Prod
            Rows = New List(Of Product)(Prod.Products.List)
        End Sub

        Friend Shared Sub Open(Prod As Product)
            Dialog = New GraphTreeReordering(Prod)
        End Sub

        Private Shared Function FindWindow(Caption As String) As IntPtr
            Return If(Dialog IsNot Nothing AndAlso Caption = GraphTreeReordering.Caption, Handle, 0)
        End Function

        Private Shared Function ChildAt(Parent As IntPtr, Index As Integer) As IntPtr
            Return If(Dialog IsNot Nothing AndAlso Parent = Handle AndAlso Index < Controls.Length, Handle + 1 + Index, 0)
        End Function

        Private Shared Function SendMessage(hWnd As IntPtr, Msg As UInteger, wParam As IntPtr, lParam As IntPtr) As IntPtr
            Dim Control = hWnd.ToInt32 - Handle - 1
            If Dialog Is Nothing OrElse Control < -1 OrElse Control >= Controls.Length Then Return 0
            With Dialog
                Select Case Msg
                    Case WM_CLOSE
                        If Control = -1 Then Dialog = Nothing
                    Case WM_GETTEXT
                        If Control >= 0 Then Return Copy(Controls(Control), lParam, wParam.ToInt32 - 1)
                    Case LB_GETCOUNT
                        Return .Rows.Count
                    Case LB_GETTEXTLEN
                        Return .Rows(wParam.ToInt32).Name.Length
                    Case LB_GETTEXT
                        Return Copy(.Rows(wParam.ToInt32).Name, lParam, Integer.MaxValue)
                    Case LB_FINDSTRINGEXACT
                        Dim Text = Marshal.PtrToStringUni(lParam)
                        Return .Rows.FindIndex(Function(P) P.Name.Equals(Text, StringComparison.OrdinalIgnoreCase))
                    Case LB_SETCURSEL
                        .Selected = wParam.ToInt32
                        Return .Selected
                    Case BM_CLICK
                        .Click(Controls(Control))
                End Select
            End With
            Return 0
        End Function

        Private Sub Click(Button As String)
            Select Case Button
                Case "Move Up"
                    If Selected > 0 Then Swap(Selected - 1)
                Case "Move Down"
                    If Selected >= 0 AndAlso Selected < Rows.Count - 1 Then Swap(Selected + 1)
                Case "Apply"
                    Apply()
                Case "OK"
                    Apply()
                    Dialog = Nothing
                Case "Cancel"
                    Dialog = Nothing
            End Select
        End Sub

        ' The selected row changes places with row Other and stays selected.
        Private Sub Swap(Other As Integer)
            Dim Row = Rows(Other)
            Rows(Other) = Rows(Selected)
            Rows(Selected) = Row
            Selected = Other
        End Sub

        ' The product's children take the dialog's order, which is printed.
        Private Sub Apply()
            Prod.Products.List.Clear()
            Prod.Products.List.AddRange(Rows)
            Console.WriteLine("Applied order: " & String.Join(", ", Rows.Select(Function(P) P.Name)))
        End Sub

        ' Copies at most Max characters of Text and a terminating null into the caller's buffer.
        Private Shared Function Copy(Text As String, Buffer As IntPtr, Max As Integer) As Integer
            Dim Count = Math.Min(Text.Length, Max)
            Marshal.Copy(Text.ToCharArray, 0, Buffer, Count)
            Marshal.WriteInt16(Buffer, Count * 2, 0)
            Return Count
        End Function
    End Class

End Namespace
