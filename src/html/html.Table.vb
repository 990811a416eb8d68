' Models a drawn table grid and exports it as an HTML table. Table owns typed collections of rows,
' columns, cells and horizontal and vertical lines; Cells, Columns, Lines and Rows wrap
' CollectionBase with an index check that shows a message box instead of throwing. Row and Column
' draw their own outline and then every object in their td list, while Table.draw draws only its
' own outline. get_html walks row and column indexes and fetches each cell through get_cell, which
' matches on the cell's h and v fields.
Imports System.Drawing.Drawing2D
Namespace html
''' <summary>
''' One grid cell: get_cell matches h against a row index and v against a column index, and get_html
''' writes Text as the cell body.
''' </summary>
Public Class Cell
    Public width As Int32
    Public height As Int32
    Public x As Int32
    Public y As Int32
    Public p1 As Point
    Public p2 As Point
    Public p3 As Point
    Public p4 As Point
    Public Text As String
    Public h As Integer
    Public v As Integer

End Class
#Region "单元格集合"
Public Class Cells
    Inherits CollectionBase
    Public Sub Add(ByVal obj As Cell)
        List.Add(obj)
    End Sub
    Public Sub Add()
        Dim _Line As New Cell
        List.Add(_Line)
    End Sub
    Default Public Property Item(ByVal Index As Integer) As Cell
        Get
            ' On a bad index CheckIndex has already shown its message, and Get falls through to
            ' return Nothing, so callers must check for Nothing.
            If CheckIndex(Index) Then
                Return CType(List.Item(Index), Cell)
            End If
        End Get
        Set(ByVal Value As Cell)
            ' An out-of-range Set is dropped after the message, leaving the list unchanged.
            If CheckIndex(Index) Then
                List.Item(Index) = Value
            End If
        End Set

    End Property
    Public Sub Insert(ByVal Index As Integer, ByVal obj As Cell)
        ' CheckIndex accepts only the index of an existing item, so inserting at Count (an append)
        ' is refused; Add covers that case.
        If CheckIndex(Index) Then
            List.Insert(Index, obj)
        End If
    End Sub

    Public Sub Remove(ByVal obj As Cell)
        List.Remove(obj)
    End Sub
    Public Function IndexOf(ByVal obj As Cell) As Integer
        Return List.IndexOf(obj)
    End Function
    Public Function Contains(ByVal obj As Cell) As Boolean
        Return List.Contains(obj)
    End Function
    ''' <summary>
    ''' Cell does not override GetHashCode, so this compares default object hash codes rather than
    ''' field values, and returns the first position whose hash equals obj's, or -1 when none does.
    ''' </summary>
    Public Function CurrentIndex(ByVal obj As Cell) As Integer
        For n As Integer = 0 To List.Count - 1
            Dim _HashCode As Integer
            _HashCode = obj.GetHashCode
            If _HashCode.ToString = List.Item(n).GetHashCode.ToString Then
                Return n
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Index is untyped, so the comparisons are late-bound; an empty collection rejects every
    ''' index, since Count - 1 is then -1.
    ''' </summary>
    Private Function CheckIndex(ByVal Index) As Boolean
        If (Index > (Me.Count - 1)) Or Index < 0 Then
            MsgBox("Item   Index   not   valid! ")
            Return False
        End If
        Return True
    End Function
End Class
#End Region

''' <summary>
''' Column and Row have the same shape: four corner points plus a td list of child objects drawn
''' after the outline.
''' </summary>
Public Class Column
    Public width As Int32
    Public height As Int32
    Public x As Int32
    Public y As Int32
    Public p1 As Point
    Public p2 As Point
    Public p3 As Point
    Public p4 As Point
    Public td As ArrayList
    Public Sub New()
        td = New ArrayList
    End Sub
    ''' <summary>
    ''' The four lines join p1-p2, p1-p3, p2-p4 and p3-p4, so p1 and p4 are opposite corners, as are
    ''' p2 and p3. The pen starts red but is set to blue before any line is drawn.
    ''' </summary>
    Public Sub draw(ByVal g As Graphics)
        Dim n As Int32
        Dim p As New Pen(Color.Red)
        p.Color = Color.Blue
        g.DrawLine(p, Me.p1, Me.p2)
        g.DrawLine(p, Me.p1, Me.p3)
        g.DrawLine(p, Me.p2, Me.p4)

        g.DrawLine(p, Me.p3, Me.p4)
        p.Dispose()

        ' td holds untyped objects and draw is called late-bound, so every item must expose a draw
        ' method taking a Graphics or this fails at run time.
        For n = 0 To td.Count - 1
            td.Item(n).draw(g)
        Next
    End Sub
End Class
#Region "列集合"
Public Class Columns
    Inherits CollectionBase
    Public Sub Add(ByVal obj As Column)
        List.Add(obj)
    End Sub
    Public Sub Add()
        Dim _Line As New Column
        List.Add(_Line)
    End Sub
    Default Public Property Item(ByVal Index As Integer) As Column
        Get
            If CheckIndex(Index) Then
                Return CType(List.Item(Index), Column)
            End If
        End Get
        Set(ByVal Value As Column)
            If CheckIndex(Index) Then
                List.Item(Index) = Value
            End If
        End Set

    End Property
    Public Sub Insert(ByVal Index As Integer, ByVal obj As Column)
        If CheckIndex(Index) Then
            List.Insert(Index, obj)
        End If
    End Sub

    Public Sub Remove(ByVal obj As Column)
        List.Remove(obj)
    End Sub
    Public Function IndexOf(ByVal obj As Column) As Integer
        Return List.IndexOf(obj)
    End Function
    Public Function Contains(ByVal obj As Column) As Boolean
        Return List.Contains(obj)
    End Function
    ''' <summary>
    ''' Same hash-code lookup as Cells.CurrentIndex; Column does not override GetHashCode either.
    ''' </summary>
    Public Function CurrentIndex(ByVal obj As Column) As Integer
        For n As Integer = 0 To List.Count - 1
            Dim _HashCode As Integer
            _HashCode = obj.GetHashCode
            If _HashCode.ToString = List.Item(n).GetHashCode.ToString Then
                Return n
            End If
        Next
        Return -1
    End Function
    Private Function CheckIndex(ByVal Index) As Boolean
        If (Index > (Me.Count - 1)) Or Index < 0 Then
            MsgBox("Item   Index   not   valid! ")
            Return False
        End If
        Return True
    End Function
End Class
#End Region
#Region "线集合"
''' <summary>
''' Typed wrapper for line objects with the same index rules as Cells.
''' </summary>
Public Class Lines
    Inherits CollectionBase
    Public Sub Add(ByVal obj As line)
        List.Add(obj)
    End Sub
    Public Sub Add()
        Dim _Line As New line
        List.Add(_Line)
    End Sub
    Default Public Property Item(ByVal Index As Integer) As line
        Get
            If CheckIndex(Index) Then
                Return CType(List.Item(Index), line)
            End If
        End Get
        Set(ByVal Value As line)
            If CheckIndex(Index) Then
                List.Item(Index) = Value
            End If
        End Set

    End Property
    Public Sub Insert(ByVal Index As Integer, ByVal obj As line)
        If CheckIndex(Index) Then
            List.Insert(Index, obj)
        End If
    End Sub

    Public Sub Remove(ByVal obj As line)
        List.Remove(obj)
    End Sub
    Public Function IndexOf(ByVal obj As line) As Integer
        Return List.IndexOf(obj)
    End Function
    Public Function Contains(ByVal obj As line) As Boolean
        Return List.Contains(obj)
    End Function
    Public Function CurrentIndex(ByVal obj As line) As Integer
        For n As Integer = 0 To List.Count - 1
            Dim _HashCode As Integer
            _HashCode = obj.GetHashCode
            If _HashCode.ToString = List.Item(n).GetHashCode.ToString Then
                Return n
            End If
        Next
        Return -1
    End Function
    Private Function CheckIndex(ByVal Index) As Boolean
        If (Index > (Me.Count - 1)) Or Index < 0 Then
            MsgBox("Item   Index   not   valid! ")
            Return False
        End If
        Return True
    End Function
End Class
#End Region
Public Class Row
    Public width As Int32
    Public height As Int32
    Public x As Int32
    Public y As Int32
    Public p1 As Point
    Public p2 As Point
    Public p3 As Point
    Public p4 As Point
    Public td As ArrayList
    Public Sub New()
        td = New ArrayList
    End Sub
    ''' <summary>
    ''' Draws the same blue outline as Column.draw, then each td item through a late-bound draw
    ''' call.
    ''' </summary>
    Public Sub draw(ByVal g As Graphics)
        Dim n As Int32
        Dim p As New Pen(Color.Red)
        p.Color = Color.Blue
        g.DrawLine(p, Me.p1, Me.p2)
        g.DrawLine(p, Me.p1, Me.p3)
        g.DrawLine(p, Me.p2, Me.p4)

        g.DrawLine(p, Me.p3, Me.p4)
        p.Dispose()

        For n = 0 To td.Count - 1
            td.Item(n).draw(g)
        Next
    End Sub
End Class
#Region "行集合"
Public Class Rows
    Inherits CollectionBase
    Public Sub Add(ByVal obj As Row)
        List.Add(obj)
    End Sub
    Public Sub Add()
        Dim _Line As New Row
        List.Add(_Line)
    End Sub
    Default Public Property Item(ByVal Index As Integer) As Row
        Get
            If CheckIndex(Index) Then
                Return CType(List.Item(Index), Row)
            End If
        End Get
        Set(ByVal Value As Row)
            If CheckIndex(Index) Then
                List.Item(Index) = Value
            End If
        End Set

    End Property
    Public Sub Insert(ByVal Index As Integer, ByVal obj As Row)
        If CheckIndex(Index) Then
            List.Insert(Index, obj)
        End If
    End Sub

    Public Sub Remove(ByVal obj As Row)
        List.Remove(obj)
    End Sub
    Public Function IndexOf(ByVal obj As Row) As Integer
        Return List.IndexOf(obj)
    End Function
    Public Function Contains(ByVal obj As Row) As Boolean
        Return List.Contains(obj)
    End Function
    ''' <summary>
    ''' Row does not override GetHashCode, so matching works as in Cells.CurrentIndex.
    ''' </summary>
    Public Function CurrentIndex(ByVal obj As Row) As Integer
        For n As Integer = 0 To List.Count - 1
            Dim _HashCode As Integer
            _HashCode = obj.GetHashCode
            If _HashCode.ToString = List.Item(n).GetHashCode.ToString Then
                Return n
            End If
        Next
        Return -1
    End Function
    Private Function CheckIndex(ByVal Index) As Boolean
        If (Index > (Me.Count - 1)) Or Index < 0 Then
            MsgBox("Item   Index   not   valid! ")
            Return False
        End If
        Return True
    End Function
End Class
#End Region
<Serializable()> Public Class Table
    Public Width As Integer
    Public Height As Integer
    Public x As Int32
    Public y As Int32
    Public p1 As Point
    Public p2 As Point
    Public p3 As Point
    Public p4 As Point
    Public Rows As Rows
    Public Columns As Columns
    Public Cells As Cells
    Public HorizontalLines As Lines
    Public VerticalLines As Lines
    ''' <summary>
    ''' Creates all five collections here, so a new Table starts with empty collections rather than
    ''' Nothing.
    ''' </summary>
    Sub New()
        Rows = New Rows()
        Columns = New Columns
        Cells = New Cells
        HorizontalLines = New Lines()
        VerticalLines = New Lines()
    End Sub


    Public Sub init()
    End Sub
    ''' <summary>
    ''' Draws only the table's own outline; rows, columns and cells are not drawn here.
    ''' </summary>
    Public Sub draw(ByVal g As Graphics)

        Dim p As New Pen(Color.Red)
        p.Color = Color.Blue
        g.DrawLine(p, Me.p1, Me.p2)
        g.DrawLine(p, Me.p1, Me.p3)
        g.DrawLine(p, Me.p2, Me.p4)

        g.DrawLine(p, Me.p3, Me.p4)
        p.Dispose()

    End Sub

    Public Function get_html() As String
        Dim html As String
        Dim r As Integer
        Dim c As Integer
        Dim ce As Cell
        html = ""

        ' Each tag goes on its own line ended with power.NL, with four spaces of indent for tr and
        ' eight for td.
        html = "<table border='0' cellspace='1' cellpadding='0'>" & power.NL

        ' Both loops stop one short of the count: with 4 rows and 3 columns the output has 3 tr
        ' elements of 2 td each, built from cells (0,0) to (2,1).
        For r = 0 To Rows.Count - 2
            html = html & "    <tr>" & power.NL
            For c = 0 To Columns.Count - 2
                html = html & "        <td>" & power.NL
                ' Every (r, c) in range needs a Cell, since get_cell returns Nothing on a miss and
                ' ce.Text would then throw; Text is written as it is, with no HTML escaping.
                ce = get_cell(r, c)
                html = html & "        " & ce.Text & power.NL

                html = html & "        </td>" & power.NL
            Next
            html = html & "    </tr>" & power.NL
        Next
        html = html & "</table>" & power.NL
        Return html
    End Function
    ''' <summary>
    ''' Linear scan returning the first cell whose h equals r and v equals c; with duplicate
    ''' positions the earlier one in Cells wins, and with no match the function ends without a
    ''' Return and gives Nothing.
    ''' </summary>
    Public Function get_cell(ByVal r As Integer, ByVal c As Integer) As Cell
        Dim n As Integer
        For n = 0 To Cells.Count - 1
            If Cells(n).h = r And Cells(n).v = c Then
                Return Cells(n)
            End If
        Next

    End Function

End Class

End Namespace
