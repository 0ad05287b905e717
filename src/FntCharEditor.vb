Public Class FntCharEditor
    Inherits Panel
    Public Enum eCharTool
        Pen = 0
        Line = 1
        Rect = 2
    End Enum
    Public Event UndoReDoStacksChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Property ColorOn As Color
    Public Property ColorOff As Color
    Public Property ColorPreview As Color
    Public Property PixelWidth As Integer
    Public Property PixelHeight As Integer
    Public Property [ReadOnly] As Boolean
    Public Property DrawingTool As eCharTool
    Public UndoStack As New Stack(Of Byte())
    Public RedoStack As New Stack(Of Byte())
    Public CharacterData As Byte() = New Byte() {}
    Public CharacterWidth As Integer
    Public CharacterHeight As Integer
    Public Sub Reset(ByVal w As Integer, ByVal h As Integer, ByVal data As Byte(), ByVal b As Boolean)
    End Sub
    Public Sub Clear()
    End Sub
    Public Sub FlipVertical()
    End Sub
    Public Sub FlipHorizontal()
    End Sub
    Public Sub InsertColumn()
    End Sub
    Public Sub DeleteColumn()
    End Sub
    Public Sub InsertRow()
    End Sub
    Public Sub DeleteRow()
    End Sub
    Public Sub Undo()
    End Sub
    Public Sub Redo()
    End Sub
End Class
