' Stand-in for CATIA V5's automation objects (INFITF, ProductStructureTypeLib): CATIA is a CAD host
' that can't be had here. Only the members that src/ calls. Its active document is read from the
' text file that the environment variable CATIA_DOCUMENT names: the document's name (a .CATProduct
' or a .CATPart) on the first line, then one line a child instance of the root product, its fields
' separated by tabs: instance name, part number and the document its reference comes from (the
' assembly's own, another .CATProduct, a .CATPart, or nothing for a broken link). A file with no
' lines means that no document is open.
Imports System.Runtime.InteropServices
Imports ProductStructureTypeLib

Namespace INFITF

    <ProgId("CATIA.Application")>
    Public Class Application
        Private ReadOnly Doc As Document

        Public Sub New()
            Dim Lines = IO.File.ReadAllLines(Environment.GetEnvironmentVariable("CATIA_DOCUMENT")).Where(Function(L) L.Trim <> "").ToArray
            If Lines.Length = 0 Then Exit Sub
            If Lines(0).EndsWith(".CATPart", StringComparison.OrdinalIgnoreCase) Then
                Doc = New PartDocument With {.Name = Lines(0)}
                Exit Sub
            End If
            Dim Assembly As New ProductDocument With {.Name = Lines(0)}
            Assembly.Product.Name = IO.Path.GetFileNameWithoutExtension(Lines(0))
            Assembly.Product.PartNumber = Assembly.Product.Name
            For Each Line In Lines.Skip(1)
                Dim Fields = (Line & vbTab & vbTab).Split(CChar(vbTab))
                Dim Reference As New Product With {.Name = Fields(1), .PartNumber = Fields(1)}
                Select Case True
                    Case Fields(2) = ""
                    Case Fields(2) = Assembly.Name
                        Reference.Parent = Assembly
                    Case Fields(2).EndsWith(".CATPart", StringComparison.OrdinalIgnoreCase)
                        Reference.Parent = New PartDocument With {.Name = Fields(2)}
                    Case Else
                        Reference.Parent = New ProductDocument With {.Name = Fields(2)}
                End Select
                Assembly.Product.Products.List.Add(New Product With {.Name = Fields(0), .PartNumber = Fields(1), .ReferenceProduct = Reference})
            Next
            Doc = Assembly
        End Sub

        Public ReadOnly Property ActiveDocument As Document
            Get
                If Doc Is Nothing Then Throw New COMException(Product.E_FAIL_Text, Product.E_FAIL)
                Return Doc
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As New Window

        ' The "Graph tree reordering" command opens its dialog for the product in the selection.
        Public Sub StartCommand(Name As String)
            If Name = "Graph tree reordering" Then GraphTreeReordering.Open(ActiveDocument.Selection.Items.OfType(Of Product).First)
        End Sub
    End Class

    Public Class Document
        Public Property Name As String
        Public ReadOnly Property Selection As New Selection
    End Class

    Public Class Selection
        Friend ReadOnly Items As New List(Of Object)

        Public Sub Clear()
            Items.Clear()
        End Sub

        Public Sub Add(AnyObject As Object)
            Items.Add(AnyObject)
        End Sub
    End Class

    Public Class Window
        Public ReadOnly Property ActiveViewer As New Viewer
    End Class

    Public Class Viewer
        Public Sub Update()
        End Sub
    End Class

End Namespace

Namespace ProductStructureTypeLib

    Public Class ProductDocument
        Inherits INFITF.Document
        Public ReadOnly Property Product As New Product
    End Class

    Public Class PartDocument
        Inherits INFITF.Document
    End Class

    Public Class Product
        Friend Const E_FAIL As Integer = &H80004005
        Friend Const E_FAIL_Text As String = "Error HRESULT E_FAIL has been returned from a call to a COM component."
        Private ParentDocument As Object

        Public Property Name As String
        Public Property PartNumber As String
        Public ReadOnly Property Products As New Products
        Public Property ReferenceProduct As Product

        ' The document that holds this reference; a broken link has none and raises E_FAIL.
        Public Property Parent As Object
            Get
                If ParentDocument Is Nothing Then Throw New COMException(E_FAIL_Text, E_FAIL)
                Return ParentDocument
            End Get
            Friend Set(Value As Object)
                ParentDocument = Value
            End Set
        End Property
    End Class

    Public Class Products
        Friend ReadOnly List As New List(Of Product)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ' 1-based, as in CATIA.
        Public Function Item(Index As Integer) As Product
            Return List(Index - 1)
        End Function
    End Class

End Namespace
