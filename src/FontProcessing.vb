Public Module FontProcessing
    Public Enum eToolMode
        Convert
        Preview
        Edit
    End Enum
    Public ToolMode As eToolMode = eToolMode.Convert
    Public EditFontWidth As Integer
    Public EditFontHeight As Integer
    Public EditFontNumChars As Integer
    Public EditFontChar As Integer = -1
    Public EditlstChars As New List(Of Byte(,))
    Public EditFontData As New List(Of Byte())
    Public CopyCharData As Byte()
    Public EditEncoding As System.Text.Encoding
    Public History As New List(Of Object)
    Public Sub ConvertFont(ByVal image As String, ByVal fontFile As String, ByVal w As Integer, ByVal h As Integer, ByVal count As Integer)
    End Sub
    Public Sub ProcessPreview(ByVal p As Panel, ByVal fontFile As String, ByVal fore As String, ByVal back As String)
    End Sub
    Public Sub SaveFont(ByVal fontFile As String)
    End Sub
    Public Sub CreateEmptyFont(ByVal w As Integer, ByVal h As Integer, ByVal count As Integer, ByVal fontFile As String)
    End Sub
    Public Function toChar(ByVal i As Integer) As String
        Return ""
    End Function
End Module
