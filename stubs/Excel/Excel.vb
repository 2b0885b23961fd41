' Stand-in for Microsoft Excel, which is a host program that is not on this machine. It holds
' only the members that the export calls: each cell keeps its text, formatting is accepted and
' not kept, and showing the application writes the sheet to Book1.txt in the current folder.
Imports System.Collections.Generic

Public Class Application
    Friend Cells As New Dictionary(Of String, String)
    Private _Selection As Range
    Private _ActiveCell As Range

    Public ReadOnly Property Workbooks() As New Workbooks

    Public ReadOnly Property Selection() As Range
        Get
            Return _Selection
        End Get
    End Property

    Public ReadOnly Property ActiveCell() As Range
        Get
            Return _ActiveCell
        End Get
    End Property

    Public Function Range(ByVal address As String) As Range
        Return New Range(Me, address)
    End Function

    Public Function Columns(ByVal address As String) As Range
        Return New Range(Me, address)
    End Function

    Friend Sub SelectRange(ByVal selected As Range)
        _Selection = selected
        _ActiveCell = New Range(Me, selected.FirstCell)
    End Sub

    ' Rows 1 to the last filled one, cells A to K separated by tabs.
    Public WriteOnly Property Visible() As Boolean
        Set(ByVal value As Boolean)
            If Not value Then Exit Property
            Dim last As Integer = 0
            For Each address As String In Cells.Keys
                last = Math.Max(last, CInt(address.TrimStart("ABCDEFGHIJK".ToCharArray())))
            Next
            Using file As New System.IO.StreamWriter("Book1.txt", False, System.Text.Encoding.UTF8)
                For row As Integer = 1 To last
                    Dim texts As New List(Of String)
                    For Each column As Char In "ABCDEFGHIJK"
                        Dim text As String = ""
                        Cells.TryGetValue(column & row, text)
                        texts.Add(text)
                    Next
                    file.WriteLine(String.Join(vbTab, texts))
                Next
            End Using
        End Set
    End Property
End Class

Public Class Workbooks
    Public Sub Add()
    End Sub
End Class

Public Class Range
    Private ReadOnly app As Application
    ' The first cell of the address: "A1:K1" gives A1, and a column such as "A:A" gives A1.
    Friend ReadOnly FirstCell As String

    Friend Sub New(ByVal app As Application, ByVal address As String)
        Me.app = app
        FirstCell = address.Split(":"c)(0)
        If FirstCell.TrimStart("ABCDEFGHIJK".ToCharArray()) = "" Then FirstCell = FirstCell & "1"
    End Sub

    Public Sub [Select]()
        app.SelectRange(Me)
    End Sub

    Public WriteOnly Property FormulaR1C1() As Object
        Set(ByVal text As Object)
            Value = text
        End Set
    End Property

    Public WriteOnly Property Value() As Object
        Set(ByVal text As Object)
            app.Cells(FirstCell) = CStr(text)
        End Set
    End Property

    Public Sub Merge()
    End Sub

    Public Function Characters(ByVal start As Integer, ByVal length As Integer) As Range
        Return Me
    End Function

    Public Function Borders(ByVal index As Integer) As Format
        Return New Format
    End Function

    Public Property ColumnWidth() As Object
    Public Property HorizontalAlignment() As Object
    Public ReadOnly Property Font() As New Format
    Public ReadOnly Property Interior() As New Format
End Class

' Font, interior and border settings: accepted, not kept.
Public Class Format
    Public Property FontStyle() As Object
    Public Property Size() As Object
    Public Property ColorIndex() As Object
    Public Property Pattern() As Object
    Public Property LineStyle() As Object
    Public Property Weight() As Object
End Class
