''' <summary>
''' Shows one glyph of a bitmap font as a grid of cells and lets the mouse draw on it: the left
''' button sets pixels and the right button clears them, with a pen, a line or a rectangle. The
''' glyph is width * height bytes, one a pixel, row by row, 0 off and 1 on. Every change can be
''' undone and redone until Reset starts a new glyph.
''' </summary>
Public Class FntCharEditor
    Inherits Panel

    ''' <summary>What a mouse stroke draws. The numbers match the Tags of EditChar's tool buttons.</summary>
    Public Enum eCharTool
        Pen = 0
        Line = 1
        Rect = 2
    End Enum

    ''' <summary>Raised whenever UndoStack or RedoStack changes.</summary>
    Public Event UndoReDoStacksChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>Snapshots of the glyph before each change, the latest on top.</summary>
    Public UndoStack As New Stack(Of Byte())
    ''' <summary>Snapshots that Undo replaced, the latest on top. A new change empties it.</summary>
    Public RedoStack As New Stack(Of Byte())

    Private _data As Byte() = New Byte() {}
    Private _width As Integer
    Private _height As Integer
    Private _colorOn As Color = Color.Black
    Private _colorOff As Color = Color.White
    Private _colorPreview As Color = Color.Silver
    Private _pixelWidth As Integer = 10
    Private _pixelHeight As Integer = 10

    ' The stroke in progress: the glyph before it, the value it draws, its first and last cell.
    Private _dragging As Boolean = False
    Private _before As Byte()
    Private _value As Byte
    Private _start As Point
    Private _last As Point

    ''' <summary>
    ''' The editor can hold the focus, so that EditChar opens with it, first in the tab order, and
    ''' ENTER reaches Save Char rather than the first button.
    ''' </summary>
    Public Sub New()
        Me.DoubleBuffered = True
        Me.ResizeRedraw = True
        Me.SetStyle(ControlStyles.Selectable, True)
        Me.TabStop = True
    End Sub

    ''' <summary>Colour of a pixel that is on.</summary>
    Public Property ColorOn() As Color
        Get
            Return _colorOn
        End Get
        Set(ByVal value As Color)
            _colorOn = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Colour of a pixel that is off.</summary>
    Public Property ColorOff() As Color
        Get
            Return _colorOff
        End Get
        Set(ByVal value As Color)
            _colorOff = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Colour of the line or rectangle while it is dragged, before it is drawn in.</summary>
    Public Property ColorPreview() As Color
        Get
            Return _colorPreview
        End Get
        Set(ByVal value As Color)
            _colorPreview = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Width of one cell on screen, in screen pixels.</summary>
    Public Property PixelWidth() As Integer
        Get
            Return _pixelWidth
        End Get
        Set(ByVal value As Integer)
            _pixelWidth = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Height of one cell on screen, in screen pixels.</summary>
    Public Property PixelHeight() As Integer
        Get
            Return _pixelHeight
        End Get
        Set(ByVal value As Integer)
            _pixelHeight = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The scroll range, never less than the cells, so a smaller minimum (as EditChar sets for a
    ''' glyph taller than the screen) still lets every row be reached.
    ''' </summary>
    Public Shadows Property AutoScrollMinSize As Size
        Get
            Return MyBase.AutoScrollMinSize
        End Get
        Set(ByVal value As Size)
            MyBase.AutoScrollMinSize = New Size(Math.Max(value.Width, Me.CellsSize.Width),
                                                Math.Max(value.Height, Me.CellsSize.Height))
        End Set
    End Property

    ''' <summary>The size of all cells on screen.</summary>
    Private ReadOnly Property CellsSize As Size
        Get
            Return New Size(_width * _pixelWidth, _height * _pixelHeight)
        End Get
    End Property

    ''' <summary>When True the mouse does nothing, as in EditChar's cache preview.</summary>
    Public Property [ReadOnly] As Boolean

    ''' <summary>What the next mouse stroke draws.</summary>
    Public Property DrawingTool As eCharTool = eCharTool.Pen

    ''' <summary>A copy of the glyph's bytes, row by row, so changing it leaves the editor as it is.</summary>
    Public ReadOnly Property CharacterData() As Byte()
        Get
            Return CType(_data.Clone(), Byte())
        End Get
    End Property

    ''' <summary>Width of the glyph in pixels.</summary>
    Public ReadOnly Property CharacterWidth() As Integer
        Get
            Return _width
        End Get
    End Property

    ''' <summary>Height of the glyph in pixels.</summary>
    Public ReadOnly Property CharacterHeight() As Integer
        Get
            Return _height
        End Get
    End Property

    ''' <summary>
    ''' Starts a new glyph: shows a copy of data, with the pixels it is too short for off, and
    ''' empties both stacks. With bResize the control takes the size of its cells plus its border,
    ''' still capped by MaximumSize, and scrolls over the rest. For example, an 8 x 16 glyph with 40
    ''' pixel cells and a single border asks for 322 x 642.
    ''' </summary>
    Public Sub Reset(ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal data As Byte(),
                     ByVal bResize As Boolean)
        _width = nWidth
        _height = nHeight
        _data = New Byte(Math.Max(data.Length, nWidth * nHeight) - 1) {}
        data.CopyTo(_data, 0)
        _dragging = False
        Me.UndoStack.Clear()
        Me.RedoStack.Clear()
        Dim cells As Size = Me.CellsSize
        Me.AutoScrollMinSize = cells
        If bResize Then Me.Size = Me.SizeFromClientSize(cells)
        Me.Invalidate()
        RaiseEvent UndoReDoStacksChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Turns every pixel off.</summary>
    Public Sub Clear()
        Me.SaveUndo()
        _data = New Byte(_data.Length - 1) {}
        Me.Changed()
    End Sub

    ''' <summary>Turns the glyph upside down: the first row becomes the last.</summary>
    Public Sub FlipVertical()
        Me.Remap(0, 0, False, True)
    End Sub

    ''' <summary>Mirrors the glyph: the first column becomes the last.</summary>
    Public Sub FlipHorizontal()
        Me.Remap(0, 0, True, False)
    End Sub

    ''' <summary>Shifts the pixels one column right: a blank column comes in at the left and the last goes.</summary>
    Public Sub InsertColumn()
        Me.Remap(1, 0, False, False)
    End Sub

    ''' <summary>Shifts the pixels one column left: the first column goes and a blank comes in at the right.</summary>
    Public Sub DeleteColumn()
        Me.Remap(-1, 0, False, False)
    End Sub

    ''' <summary>Shifts the pixels one row down: a blank row comes in at the top and the last goes.</summary>
    Public Sub InsertRow()
        Me.Remap(0, 1, False, False)
    End Sub

    ''' <summary>Shifts the pixels one row up: the first row goes and a blank comes in at the bottom.</summary>
    Public Sub DeleteRow()
        Me.Remap(0, -1, False, False)
    End Sub

    ''' <summary>Goes back to the glyph before the last change, which Redo can bring back.</summary>
    Public Sub Undo()
        Me.Restore(Me.UndoStack, Me.RedoStack)
    End Sub

    ''' <summary>Brings back the glyph that the last Undo replaced.</summary>
    Public Sub Redo()
        Me.Restore(Me.RedoStack, Me.UndoStack)
    End Sub

    ''' <summary>Shows the glyph on top of source, if any, and keeps the one shown on target.</summary>
    Private Sub Restore(ByVal source As Stack(Of Byte()), ByVal target As Stack(Of Byte()))
        If source.Count = 0 Then Exit Sub
        target.Push(_data)
        _data = source.Pop()
        Me.Invalidate()
        RaiseEvent UndoReDoStacksChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Builds the glyph anew, each cell taking the old cell dx columns left and dy rows up of it,
    ''' or the mirrored cell, and 0 where that falls outside. For example, dx 1 shifts right.
    ''' </summary>
    Private Sub Remap(ByVal dx As Integer, ByVal dy As Integer, ByVal mirrorX As Boolean, ByVal mirrorY As Boolean)
        Me.SaveUndo()
        Dim old As Byte() = _data
        _data = New Byte(old.Length - 1) {}
        For y As Integer = 0 To _height - 1
            For x As Integer = 0 To _width - 1
                Dim sx As Integer = If(mirrorX, _width - 1 - x, x - dx)
                Dim sy As Integer = If(mirrorY, _height - 1 - y, y - dy)
                If sx >= 0 And sx < _width And sy >= 0 And sy < _height Then
                    _data(y * _width + x) = old(sy * _width + sx)
                End If
            Next
        Next
        Me.Changed()
    End Sub

    ''' <summary>Keeps a snapshot of the glyph before a change.</summary>
    Private Sub SaveUndo()
        Me.UndoStack.Push(CType(_data.Clone(), Byte()))
    End Sub

    ''' <summary>Ends a change: the redo stack empties and the glyph repaints.</summary>
    Private Sub Changed()
        Me.RedoStack.Clear()
        Me.Invalidate()
        RaiseEvent UndoReDoStacksChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>The cell under a point of the control, clamped to the glyph, minding the scroll.</summary>
    Private Function CellAt(ByVal p As Point) As Point
        Dim x As Integer = (p.X - Me.AutoScrollPosition.X) \ _pixelWidth
        Dim y As Integer = (p.Y - Me.AutoScrollPosition.Y) \ _pixelHeight
        Return New Point(Math.Max(0, Math.Min(_width - 1, x)), Math.Max(0, Math.Min(_height - 1, y)))
    End Function

    ''' <summary>The cells from a to b along a straight line, both ends included (Bresenham).</summary>
    Private Shared Function LineCells(ByVal a As Point, ByVal b As Point) As List(Of Point)
        Dim cells As New List(Of Point)
        Dim dx As Integer = Math.Abs(b.X - a.X), dy As Integer = -Math.Abs(b.Y - a.Y)
        Dim sx As Integer = Math.Sign(b.X - a.X), sy As Integer = Math.Sign(b.Y - a.Y)
        Dim err As Integer = dx + dy
        Dim p As Point = a
        Do
            cells.Add(p)
            If p = b Then Exit Do
            Dim e2 As Integer = 2 * err
            If e2 >= dy Then
                err += dy
                p.X += sx
            End If
            If e2 <= dx Then
                err += dx
                p.Y += sy
            End If
        Loop
        Return cells
    End Function

    ''' <summary>The cells of the line, or the rectangle's outline, from the first cell to the last.</summary>
    Private Function ShapeCells() As List(Of Point)
        If Me.DrawingTool = eCharTool.Line Then Return LineCells(_start, _last)
        Dim cells As New List(Of Point)
        Dim x0 As Integer = Math.Min(_start.X, _last.X), x1 As Integer = Math.Max(_start.X, _last.X)
        Dim y0 As Integer = Math.Min(_start.Y, _last.Y), y1 As Integer = Math.Max(_start.Y, _last.Y)
        For x As Integer = x0 To x1
            cells.Add(New Point(x, y0))
            cells.Add(New Point(x, y1))
        Next
        For y As Integer = y0 To y1
            cells.Add(New Point(x0, y))
            cells.Add(New Point(x1, y))
        Next
        Return cells
    End Function

    ''' <summary>Gives the cells the stroke's value: 1 for the left button, 0 for the right.</summary>
    Private Sub SetCells(ByVal cells As List(Of Point))
        For Each c As Point In cells
            _data(c.Y * _width + c.X) = _value
        Next
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' A left press starts a stroke that sets pixels, a right press one that clears them. A press
    ''' outside the cells is ignored; the pen draws its first cell at once.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If Me.ReadOnly Or _dragging Then Exit Sub
        If e.Button <> MouseButtons.Left And e.Button <> MouseButtons.Right Then Exit Sub
        Dim cells As New Rectangle(Me.AutoScrollPosition, Me.CellsSize)
        If Not cells.Contains(e.Location) Then Exit Sub
        _dragging = True
        _before = CType(_data.Clone(), Byte())
        _value = If(e.Button = MouseButtons.Left, CByte(1), CByte(0))
        _start = Me.CellAt(e.Location)
        _last = _start
        If Me.DrawingTool = eCharTool.Pen Then
            Me.SetCells(LineCells(_start, _start))
        Else
            Me.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' The pen draws every cell from the last one to the one under the mouse, so a fast move leaves
    ''' no gap; a line or rectangle only moves its end, shown in ColorPreview.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If _dragging Then Me.DragTo(e.Location)
    End Sub

    ''' <summary>Ends the stroke: a line or rectangle is drawn in, and the stroke can be undone.</summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If Not _dragging Then Exit Sub
        Me.DragTo(e.Location)
        _dragging = False
        If Me.DrawingTool <> eCharTool.Pen Then Me.SetCells(Me.ShapeCells())
        Me.UndoStack.Push(_before)
        Me.Changed()
    End Sub

    ''' <summary>Moves the stroke to the cell under p (clamped to the glyph).</summary>
    Private Sub DragTo(ByVal p As Point)
        Dim cell As Point = Me.CellAt(p)
        If Me.DrawingTool = eCharTool.Pen Then
            Me.SetCells(LineCells(_last, cell))
        Else
            Me.Invalidate()
        End If
        _last = cell
    End Sub

    ''' <summary>
    ''' Paints the cells, the dragged line or rectangle over them, and a grid between the cells in a
    ''' colour halfway between ColorOn and ColorOff.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        g.TranslateTransform(Me.AutoScrollPosition.X, Me.AutoScrollPosition.Y)
        Using bOn As New SolidBrush(_colorOn), bOff As New SolidBrush(_colorOff),
              bPreview As New SolidBrush(_colorPreview)
            For y As Integer = 0 To _height - 1
                For x As Integer = 0 To _width - 1
                    g.FillRectangle(If(_data(y * _width + x) = 0, bOff, bOn),
                                    x * _pixelWidth, y * _pixelHeight, _pixelWidth, _pixelHeight)
                Next
            Next
            If _dragging And Me.DrawingTool <> eCharTool.Pen Then
                For Each c As Point In Me.ShapeCells()
                    g.FillRectangle(bPreview, c.X * _pixelWidth, c.Y * _pixelHeight, _pixelWidth, _pixelHeight)
                Next
            End If
        End Using
        Using grid As New Pen(Color.FromArgb((CInt(_colorOn.R) + _colorOff.R) \ 2,
                                             (CInt(_colorOn.G) + _colorOff.G) \ 2,
                                             (CInt(_colorOn.B) + _colorOff.B) \ 2))
            For x As Integer = 1 To _width - 1
                g.DrawLine(grid, x * _pixelWidth, 0, x * _pixelWidth, _height * _pixelHeight - 1)
            Next
            For y As Integer = 1 To _height - 1
                g.DrawLine(grid, 0, y * _pixelHeight, _width * _pixelWidth - 1, y * _pixelHeight)
            Next
        End Using
    End Sub

End Class
