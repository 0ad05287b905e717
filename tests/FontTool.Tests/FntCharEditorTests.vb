Imports FontTool

''' <summary>
''' The glyph editor of EditChar: its operations, undo and redo, mouse strokes, and Save Char.
''' </summary>
Public Class FntCharEditorTests

    ''' <summary>Calls the Protected mouse handlers as the mouse would, with 10 pixel cells.</summary>
    Private Class MouseEditor
        Inherits FntCharEditor
        ''' <summary>
        ''' With 10 pixel cells, a point such as (35, 5) falls in column 3 of row 0 and (45, 15) in
        ''' column 4 of row 1.
        ''' </summary>
        Public Sub New()
            Me.PixelWidth = 10
            Me.PixelHeight = 10
        End Sub
        Public Sub Down(ByVal b As MouseButtons, ByVal x As Integer, ByVal y As Integer)
            Me.OnMouseDown(New MouseEventArgs(b, 1, x, y, 0))
        End Sub
        Public Sub Drag(ByVal b As MouseButtons, ByVal x As Integer, ByVal y As Integer)
            Me.OnMouseMove(New MouseEventArgs(b, 0, x, y, 0))
        End Sub
        Public Sub Up(ByVal b As MouseButtons, ByVal x As Integer, ByVal y As Integer)
            Me.OnMouseUp(New MouseEventArgs(b, 1, x, y, 0))
        End Sub
    End Class

    <Fact>
    Public Sub OperationsKeepTheGlyphSize()
        ' 1 1 0
        ' 0 0 1
        Dim src As Byte() = {1, 1, 0, 0, 0, 1}
        ' Data runs row by row, 3 wide and 2 high, and every result keeps that size: InsertColumn
        ' turns row 110 into 011, DeleteColumn turns 001 into 010, and InsertRow and DeleteRow
        ' shift the rows down or up, losing one row and blanking the other end.
        Dim cases As New Dictionary(Of String, Byte()) From {
            {"FlipVertical", {0, 0, 1, 1, 1, 0}},
            {"FlipHorizontal", {0, 1, 1, 1, 0, 0}},
            {"InsertColumn", {0, 1, 1, 0, 0, 0}},
            {"DeleteColumn", {1, 0, 0, 0, 1, 0}},
            {"InsertRow", {0, 0, 0, 1, 1, 0}},
            {"DeleteRow", {0, 0, 1, 0, 0, 0}},
            {"Clear", {0, 0, 0, 0, 0, 0}}}
        For Each c In cases
            ' A new editor for each case, so every operation starts from src with no undo history;
            ' CallByName needs each key to be the exact method name.
            Dim ed As New FntCharEditor
            ed.Reset(3, 2, src, True)
            CallByName(ed, c.Key, CallType.Method)
            Assert.Equal(c.Value, ed.CharacterData)
            Assert.Equal(3, ed.CharacterWidth)
            Assert.Equal(2, ed.CharacterHeight)
        Next
    End Sub

    <Fact>
    Public Sub UndoAndRedoGoBackAndForthAndRaiseTheEvent()
        Dim ed As New FntCharEditor, raised As Integer = 0
        AddHandler ed.UndoReDoStacksChanged, Sub(s, e) raised += 1
        ed.Reset(2, 1, New Byte() {1, 0}, True)
        ed.InsertColumn()
        ed.Clear()
        ed.Undo()
        Assert.Equal(New Byte() {0, 1}, ed.CharacterData)
        ' After InsertColumn and Clear, this second Undo returns to the Reset data, and the third
        ' finds no history and changes nothing.
        ed.Undo()
        ed.Undo()
        Assert.Equal(New Byte() {1, 0}, ed.CharacterData)
        ed.Redo()
        Assert.Equal(New Byte() {0, 1}, ed.CharacterData)
        ' A new edit empties the redo stack, so the Redo after it leaves the flipped data, and the
        ' undo stack holds InsertColumn and FlipHorizontal.
        ed.FlipHorizontal()
        ed.Redo()
        Assert.Equal(New Byte() {1, 0}, ed.CharacterData)
        Assert.Equal(2, ed.UndoStack.Count)
        Assert.Equal(0, ed.RedoStack.Count)
        ' Reset, InsertColumn, Clear, two Undo, Redo, FlipHorizontal; the empty Undo and Redo raise none.
        Assert.Equal(7, raised)
        ed.Reset(2, 1, New Byte() {1, 1}, True)
        Assert.Equal(0, ed.UndoStack.Count)
    End Sub

    <Fact>
    Public Sub PenFillsTheCellsBetweenMovesAndRightButtonClears()
        Dim ed As New MouseEditor, blank As Byte() = New Byte(7) {}
        ed.Reset(4, 2, blank, True)
        ' The drag gives only its ends yet sets all four cells of row 0; the right click clears
        ' cell 1; the click in column 4 lies past the width and adds no undo entry, so Undo
        ' restores just cell 1.
        ed.Down(MouseButtons.Left, 5, 5)
        ed.Drag(MouseButtons.Left, 35, 5)
        ed.Up(MouseButtons.Left, 35, 5)
        ed.Down(MouseButtons.Right, 15, 5)
        ed.Up(MouseButtons.Right, 15, 5)
        ed.Down(MouseButtons.Left, 45, 15)
        ed.Up(MouseButtons.Left, 45, 15)
        Assert.Equal(New Byte() {1, 0, 1, 1, 0, 0, 0, 0}, ed.CharacterData)
        Assert.Equal(2, ed.UndoStack.Count)
        ed.Undo()
        Assert.Equal(New Byte() {1, 1, 1, 1, 0, 0, 0, 0}, ed.CharacterData)
        ' The array passed to Reset is left untouched by the edits.
        Assert.Equal(New Byte(7) {}, blank)
    End Sub

    <Fact>
    Public Sub LineAndRectAreDrawnInOnRelease()
        Dim ed As New MouseEditor
        ed.Reset(3, 3, New Byte(8) {}, True)
        ed.DrawingTool = FntCharEditor.eCharTool.Line
        ed.Down(MouseButtons.Left, 5, 5)
        ' Line draws nothing while dragging; on release at (90, 90), outside the grid, it still
        ' ends in the last cell, giving the diagonal.
        ed.Drag(MouseButtons.Left, 25, 25)
        Assert.Equal(New Byte(8) {}, ed.CharacterData)
        ed.Up(MouseButtons.Left, 90, 90)
        Assert.Equal(New Byte() {1, 0, 0, 0, 1, 0, 0, 0, 1}, ed.CharacterData)
        ed.Clear()
        ed.DrawingTool = FntCharEditor.eCharTool.Rect
        ' A rectangle from column 2 row 0 to column 0 row 2, corners in reverse order, draws the
        ' whole outline and leaves the centre off.
        ed.Down(MouseButtons.Left, 25, 5)
        ed.Up(MouseButtons.Left, 5, 25)
        Assert.Equal(New Byte() {1, 1, 1, 1, 0, 1, 1, 1, 1}, ed.CharacterData)
    End Sub

    <Fact>
    Public Sub ScrollReachesTheLastRowOfATallGlyph()
        Using f As New Form, ed As New MouseEditor
            ed.AutoScroll = True
            ed.MaximumSize = New Size(0, 100)
            f.Controls.Add(ed)
            f.Show()
            ed.Reset(2, 30, New Byte(59) {}, True)
            ed.AutoScrollMinSize = New Point(ed.Width + 1, 90)
            ' AutoScrollPosition is limited to the scroll range, so this scrolls to the end; a
            ' click 20 pixels above the client bottom must then set cell 58, in the last row.
            ed.AutoScrollPosition = New Point(0, 10000)
            Dim y As Integer = ed.ClientSize.Height - 20
            ed.Down(MouseButtons.Left, 5, y)
            ed.Up(MouseButtons.Left, 5, y)
            Assert.Equal(CByte(1), ed.CharacterData(58))
        End Using
    End Sub

    <Fact>
    Public Sub ReadOnlyIgnoresTheMouse()
        Dim ed As New MouseEditor
        ed.ReadOnly = True
        ed.Reset(2, 1, New Byte() {0, 1}, True)
        ed.Down(MouseButtons.Left, 5, 5)
        ed.Drag(MouseButtons.Left, 15, 5)
        ed.Up(MouseButtons.Left, 15, 5)
        Assert.Equal(New Byte() {0, 1}, ed.CharacterData)
        Assert.Equal(0, ed.UndoStack.Count)
    End Sub

    <Fact>
    Public Sub SaveCharReturnsTheEditedGlyph()
        ' The test sets the Shared FontProcessing fields to a 2 by 2 font of one glyph, its first
        ' pixel on, and edits character 0.
        FontProcessing.EditFontWidth = 2
        FontProcessing.EditFontHeight = 2
        FontProcessing.EditFontNumChars = 1
        FontProcessing.EditFontData.Clear()
        FontProcessing.EditFontData.Add(New Byte() {1, 0, 0, 0})
        FontProcessing.EditlstChars.Clear()
        FontProcessing.EditlstChars.Add(New Byte(1, 1) {})
        FontProcessing.EditFontChar = 0
        ' A copy from a smaller font is shown and pasted with the pixels it lacks off.
        FontProcessing.CopyCharData = New Byte() {0, 0, 1}
        Try
            Using f As New EditChar
                f.Show()
                Application.DoEvents()
                ' Two 40 pixel cells and the single border.
                Assert.Equal(82, f.FntCharEditor1.Width)
                ' The editor holds the focus, so ENTER reaches the AcceptButton, Save Char.
                Assert.Same(f.FntCharEditor1, f.ActiveControl)
                Using bmp As New Bitmap(f.FntCharPreview.Width, f.FntCharPreview.Height)
                    f.FntCharPreview.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
                End Using
                ' The copy has three values for four pixels, so the paste gives {0, 0, 1, 0}.
                f.btnPasteChar.PerformClick()
                Assert.Equal(New Byte() {0, 0, 1, 0}, f.FntCharEditor1.CharacterData)
                ' Flipping swaps the cells of each row, the bottom row 1 0 becoming 0 1, and Save
                ' Char must close with OK and keep that data.
                f.FntCharEditor1.FlipHorizontal()
                Assert.True(f.btnUndo.Enabled)
                f.btnSave.PerformClick()
                Assert.Equal(DialogResult.OK, f.DialogResult)
                Assert.Equal(New Byte() {0, 0, 0, 1}, f.FntCharEditor1.CharacterData)
            End Using
        Finally
            ' Finally puts the Shared fields back even when an assert fails, since they outlive
            ' this test.
            FontProcessing.CopyCharData = Nothing
            FontProcessing.EditFontWidth = 0
            FontProcessing.EditFontHeight = 0
            FontProcessing.EditFontNumChars = 0
            FontProcessing.EditFontData.Clear()
            FontProcessing.EditlstChars.Clear()
            FontProcessing.EditFontChar = -1
        End Try
    End Sub

End Class
