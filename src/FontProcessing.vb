Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

''' <summary>
''' The font of the three modes and the routines behind their buttons: Convert cuts a font image
''' into a .fnt file, Preview draws a .fnt file, and Edit changes it glyph by glyph.
''' </summary>
''' <remarks>
''' A .fnt file holds the glyphs one after another, each Height rows of Width / 8 bytes with the
''' leftmost pixel in the high bit, so a raw 8 x 16 font of 256 glyphs is 4096 bytes. A file this
''' program writes starts with a 12 byte header: "FNT" and a zero byte, the width and height as
''' 16 bit and the number of glyphs as 32 bit values, low byte first. A file whose first bytes
''' and length do not fit such a header is read as raw data.
''' </remarks>
Public Module FontProcessing

    Public Enum eToolMode
        Convert
        Preview
        Edit
    End Enum

    Public ToolMode As eToolMode = eToolMode.Convert

    Public EditFontWidth As Integer = 0
    Public EditFontHeight As Integer = 0
    Public EditFontNumChars As Integer = 0
    ''' <summary>The glyph open in EditChar, -1 for none.</summary>
    Public EditFontChar As Integer = -1
    ''' <summary>Each glyph as BMP(height - 1, width / 8 - 1), eight pixels to a byte.</summary>
    Public EditlstChars As New List(Of Byte(,))
    ''' <summary>The same glyphs one byte a pixel, row by row, 0 off and 1 on.</summary>
    Public EditFontData As New List(Of Byte())
    ''' <summary>EditChar's copy and paste cache, Nothing until a copy.</summary>
    Public CopyCharData As Byte() = Nothing
    Public EditEncoding As System.Text.Encoding = System.Text.Encoding.Default
    ''' <summary>
    ''' The glyph edits kept since the font was last read from or written to its file, by glyph
    ''' index. ProcessPreview applies them again when it reads the same font.
    ''' </summary>
    Public History As New Dictionary(Of Integer, Byte())

    Private Const HeaderSize As Integer = 12
    Private ReadOnly HeaderMagic As Byte() = System.Text.Encoding.ASCII.GetBytes("FNT" & vbNullChar)
    ''' <summary>Each font pixel is drawn as Zoom x Zoom screen pixels, Gap pixels apart.</summary>
    Private Const Zoom As Integer = 2
    Private Const Gap As Integer = 2

    ''' <summary>The bytes of the font file as last read or written: the base of History.</summary>
    Private HistoryBase As Byte() = Nothing
    ''' <summary>Width, height and count given in FontProperties for a file without a header.</summary>
    Private HeaderlessAnswers As New Dictionary(Of String, Integer())

    ' The preview: one image, one 8 bit pixel a screen pixel (0 the gaps, 1 off and 2 on), which
    ' FontView paints where it is scrolled to. A control as tall as the image would pass the 32767
    ' pixels that an X11 window can have.
    Private FontView As Panel = Nothing
    Private FontBitmap As Bitmap = Nothing
    Private FontPixels As Byte()
    Private FontStride As Integer
    Private GlyphsPerRow As Integer

    ''' <summary>
    ''' Cuts the image into width x height cells, left to right and top to bottom, takes the first
    ''' count of them and writes them to fontFile. A pixel is on where it is lighter than half
    ''' brightness.
    ''' </summary>
    Public Sub ConvertFont(ByVal image As String, ByVal fontFile As String, ByVal width As Integer, ByVal height As Integer, ByVal count As Integer)
        If Not File.Exists(image) Then
            MsgBox("The font image '" & image & "' does not exist.", MsgBoxStyle.Exclamation, "Convert")
            Exit Sub
        End If
        If width Mod 8 <> 0 Then
            MsgBox("Font width must be a multiple of 8 (8, 16, 24, 32 etc.)", MsgBoxStyle.Exclamation, "Invalid Font Width")
            Exit Sub
        End If
        Dim glyphs As New List(Of Byte(,))
        Using bmp As New Bitmap(image)
            Dim cols As Integer = bmp.Width \ width
            Dim cells As Integer = cols * (bmp.Height \ height)
            If cells < count Then
                MsgBox("The image holds " & cells & " characters of " & width & " x " & height & ", fewer than " & count & ".", MsgBoxStyle.Exclamation, "Convert")
                Exit Sub
            End If
            For i As Integer = 0 To count - 1
                Dim pixels(width * height - 1) As Byte
                For y As Integer = 0 To height - 1
                    For x As Integer = 0 To width - 1
                        If bmp.GetPixel((i Mod cols) * width + x, (i \ cols) * height + y).GetBrightness > 0.5 Then pixels(y * width + x) = 1
                    Next
                Next
                glyphs.Add(ToBMP(pixels, width, height))
            Next
        End Using
        WriteFont(fontFile, width, height, glyphs)
        MsgBox(count & " characters converted to '" & fontFile & "'.", MsgBoxStyle.Information, "Convert")
    End Sub

    ''' <summary>
    ''' Reads fontFile into the Edit state and draws its glyphs on the panel in the fore and back
    ''' colours (RRGGBB). An empty or missing file leaves no font. In Edit mode a click on a glyph
    ''' opens it in EditChar.
    ''' </summary>
    Public Sub ProcessPreview(ByVal panel As Panel, ByVal fontFile As String, ByVal foreHex As String, ByVal backHex As String)
        If FontView IsNot Nothing Then
            FontView.Dispose()
            FontBitmap.Dispose()
            FontView = Nothing
        End If
        panel.Controls.Clear()
        EditFontNumChars = 0
        EditlstChars.Clear()
        EditFontData.Clear()
        If fontFile = "" OrElse Not File.Exists(fontFile) Then Exit Sub

        If Not ReadFont(fontFile) Then Exit Sub
        For Each edit As KeyValuePair(Of Integer, Byte()) In History
            If edit.Key < EditFontNumChars Then SetGlyph(edit.Key, edit.Value)
        Next

        DrawFont(panel, HexColor(foreHex, "AAAAAA"), HexColor(backHex, "000000"))
        Dim f As MainForm = TryCast(panel.FindForm, MainForm)
        If f IsNot Nothing AndAlso ToolMode = eToolMode.Edit Then
            f.btnAddChars.Enabled = True
            f.btnRemoveChars.Enabled = True
            f.btnSaveFont.Enabled = History.Count > 0
        End If
    End Sub

    ''' <summary>
    ''' Writes the header and the EditFontNumChars glyphs to fontFile. What is written becomes the
    ''' base of History, which starts empty again.
    ''' </summary>
    Public Sub SaveFont(ByVal fontFile As String)
        HistoryBase = WriteFont(fontFile, EditFontWidth, EditFontHeight, EditlstChars.GetRange(0, EditFontNumChars))
        History.Clear()
    End Sub

    ''' <summary>Writes a font of count blank glyphs.</summary>
    Public Sub CreateEmptyFont(ByVal width As Integer, ByVal height As Integer, ByVal count As Integer, ByVal fontFile As String)
        Dim glyphs As New List(Of Byte(,))
        For i As Integer = 1 To count
            glyphs.Add(New Byte(height - 1, width \ 8 - 1) {})
        Next
        WriteFont(fontFile, width, height, glyphs)
    End Sub

    ''' <summary>
    ''' The character that glyph index stands for in EditEncoding: one byte below 256, two bytes
    ''' (high first) above, so 65 gives "A" in code page 437.
    ''' </summary>
    Public Function toChar(ByVal index As Integer) As String
        If index < 256 Then Return EditEncoding.GetString(New Byte() {CByte(index)})
        Return EditEncoding.GetString(New Byte() {CByte(index >> 8 And 255), CByte(index And 255)})
    End Function

    ''' <summary>
    ''' Reads the glyphs of fontFile. A file without a header is read with the width, height and
    ''' count given in FontProperties, asked once a file; False when the user aborts there.
    ''' </summary>
    Private Function ReadFont(ByVal fontFile As String) As Boolean
        Dim bytes As Byte() = File.ReadAllBytes(fontFile)
        Dim w, h, count, offset As Integer
        If HasHeader(bytes) Then
            w = BitConverter.ToUInt16(bytes, 4)
            h = BitConverter.ToUInt16(bytes, 6)
            count = BitConverter.ToInt32(bytes, 8)
            offset = HeaderSize
        Else
            Dim key As String = Path.GetFullPath(fontFile)
            If Not HeaderlessAnswers.ContainsKey(key) Then
                Using f As New FontProperties
                    f.lblFile.Text = fontFile
                    f.lblSize.Text = bytes.Length
                    If f.ShowDialog() <> DialogResult.OK Then Return False
                    HeaderlessAnswers(key) = New Integer() {CInt(f.txtWidth.Text), CInt(f.txtHeight.Text), CInt(f.txtCount.Text)}
                End Using
            End If
            w = HeaderlessAnswers(key)(0)
            h = HeaderlessAnswers(key)(1)
            count = Math.Min(HeaderlessAnswers(key)(2), bytes.Length \ ((w \ 8) * h))
            offset = 0
        End If

        ' Edits belong to the font they were made on: another font drops them.
        If HistoryBase Is Nothing OrElse Not HistoryBase.SequenceEqual(bytes) Then History.Clear()
        HistoryBase = bytes

        EditFontWidth = w
        EditFontHeight = h
        EditFontNumChars = count
        Dim rowBytes As Integer = w \ 8
        For i As Integer = 0 To count - 1
            Dim BMP(h - 1, rowBytes - 1) As Byte
            Buffer.BlockCopy(bytes, offset + i * h * rowBytes, BMP, 0, h * rowBytes)
            EditlstChars.Add(BMP)
            EditFontData.Add(ToPixels(BMP, w, h))
        Next
        Return True
    End Function

    Private Function HasHeader(ByVal bytes As Byte()) As Boolean
        If bytes.Length < HeaderSize Then Return False
        For i As Integer = 0 To HeaderMagic.Length - 1
            If bytes(i) <> HeaderMagic(i) Then Return False
        Next
        Dim w As Integer = BitConverter.ToUInt16(bytes, 4)
        Return w Mod 8 = 0 AndAlso bytes.Length = HeaderSize + CLng(w \ 8) * BitConverter.ToUInt16(bytes, 6) * BitConverter.ToInt32(bytes, 8)
    End Function

    ''' <summary>Writes the header and the glyphs, and returns the bytes written.</summary>
    Private Function WriteFont(ByVal fontFile As String, ByVal width As Integer, ByVal height As Integer, ByVal glyphs As List(Of Byte(,))) As Byte()
        Dim rowBytes As Integer = width \ 8
        Dim bytes(HeaderSize + glyphs.Count * height * rowBytes - 1) As Byte
        HeaderMagic.CopyTo(bytes, 0)
        BitConverter.GetBytes(CUShort(width)).CopyTo(bytes, 4)
        BitConverter.GetBytes(CUShort(height)).CopyTo(bytes, 6)
        BitConverter.GetBytes(glyphs.Count).CopyTo(bytes, 8)
        For i As Integer = 0 To glyphs.Count - 1
            Buffer.BlockCopy(glyphs(i), 0, bytes, HeaderSize + i * height * rowBytes, height * rowBytes)
        Next
        File.WriteAllBytes(fontFile, bytes)
        Return bytes
    End Function

    ''' <summary>Packs one byte a pixel into eight pixels a byte, the leftmost in the high bit.</summary>
    Private Function ToBMP(ByVal pixels As Byte(), ByVal width As Integer, ByVal height As Integer) As Byte(,)
        Dim BMP(height - 1, width \ 8 - 1) As Byte
        For y As Integer = 0 To height - 1
            For x As Integer = 0 To width - 1
                If pixels(y * width + x) <> 0 Then BMP(y, x \ 8) = BMP(y, x \ 8) Or CByte(128 >> (x Mod 8))
            Next
        Next
        Return BMP
    End Function

    Private Function ToPixels(ByVal BMP As Byte(,), ByVal width As Integer, ByVal height As Integer) As Byte()
        Dim pixels(width * height - 1) As Byte
        For y As Integer = 0 To height - 1
            For x As Integer = 0 To width - 1
                pixels(y * width + x) = CByte((BMP(y, x \ 8) >> (7 - x Mod 8)) And 1)
            Next
        Next
        Return pixels
    End Function

    ''' <summary>Puts a glyph's pixels into both lists.</summary>
    Private Sub SetGlyph(ByVal index As Integer, ByVal pixels As Byte())
        EditFontData(index) = pixels
        EditlstChars(index) = ToBMP(pixels, EditFontWidth, EditFontHeight)
    End Sub

    ''' <summary>The RRGGBB colour, or the fallback where the text is not six hex digits.</summary>
    Private Function HexColor(ByVal hex As String, ByVal fallback As String) As Color
        If Not FontTool.Bin.BinFunctions.isHex(hex) OrElse hex.Length <> 6 Then hex = fallback
        Return ColorTranslator.FromHtml("#" & hex)
    End Function

    ''' <summary>
    ''' Draws all glyphs into one image, as many a row as the panel's width holds, and shows it in a
    ''' view that fills the panel and scrolls for the rest.
    ''' </summary>
    Private Sub DrawFont(ByVal panel As Panel, ByVal fore As Color, ByVal back As Color)
        Dim cellW As Integer = EditFontWidth * Zoom + Gap
        Dim cellH As Integer = EditFontHeight * Zoom + Gap
        GlyphsPerRow = Math.Max(1, (panel.ClientSize.Width - SystemInformation.VerticalScrollBarWidth - Gap) \ cellW)
        Dim rows As Integer = (EditFontNumChars + GlyphsPerRow - 1) \ GlyphsPerRow
        FontBitmap = New Bitmap(GlyphsPerRow * cellW + Gap, rows * cellH + Gap, PixelFormat.Format8bppIndexed)
        Dim pal As ColorPalette = FontBitmap.Palette
        pal.Entries(0) = panel.BackColor
        pal.Entries(1) = back
        pal.Entries(2) = fore
        FontBitmap.Palette = pal
        FontStride = ((FontBitmap.Width + 3) \ 4) * 4
        FontPixels = New Byte(FontStride * FontBitmap.Height - 1) {}
        For i As Integer = 0 To EditFontNumChars - 1
            DrawGlyph(i)
        Next

        FontView = New Panel
        FontView.Dock = DockStyle.Fill
        FontView.AutoScroll = True
        FontView.AutoScrollMinSize = FontBitmap.Size
        CopyPixels()
        AddHandler FontView.Paint, AddressOf FontView_Paint
        AddHandler FontView.MouseClick, AddressOf Glyph_Click
        If ToolMode = eToolMode.Edit Then FontView.Cursor = Cursors.Hand
        panel.Controls.Add(FontView)
    End Sub

    Private Sub FontView_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim src As Rectangle = e.ClipRectangle
        src.Offset(-FontView.AutoScrollPosition.X, -FontView.AutoScrollPosition.Y)
        e.Graphics.DrawImage(FontBitmap, e.ClipRectangle, src, GraphicsUnit.Pixel)
    End Sub

    Private Sub DrawGlyph(ByVal index As Integer)
        Dim left As Integer = Gap + (index Mod GlyphsPerRow) * (EditFontWidth * Zoom + Gap)
        Dim top As Integer = Gap + (index \ GlyphsPerRow) * (EditFontHeight * Zoom + Gap)
        Dim pixels As Byte() = EditFontData(index)
        For y As Integer = 0 To EditFontHeight * Zoom - 1
            For x As Integer = 0 To EditFontWidth * Zoom - 1
                FontPixels((top + y) * FontStride + left + x) = CByte(1 + pixels((y \ Zoom) * EditFontWidth + x \ Zoom))
            Next
        Next
    End Sub

    Private Sub CopyPixels()
        Dim data As BitmapData = FontBitmap.LockBits(New Rectangle(Point.Empty, FontBitmap.Size), ImageLockMode.WriteOnly, PixelFormat.Format8bppIndexed)
        For y As Integer = 0 To FontBitmap.Height - 1
            Marshal.Copy(FontPixels, y * FontStride, data.Scan0 + y * data.Stride, FontBitmap.Width)
        Next
        FontBitmap.UnlockBits(data)
        FontView.Invalidate()
    End Sub

    ''' <summary>
    ''' In Edit mode opens the clicked glyph in EditChar. Save Char puts the result into both lists
    ''' and History, redraws the glyph and enables MainForm's Save.
    ''' </summary>
    Private Sub Glyph_Click(ByVal sender As Object, ByVal e As MouseEventArgs)
        If ToolMode <> eToolMode.Edit Then Exit Sub
        Dim x As Integer = e.X - FontView.AutoScrollPosition.X - Gap
        Dim y As Integer = e.Y - FontView.AutoScrollPosition.Y - Gap
        Dim col As Integer = x \ (EditFontWidth * Zoom + Gap)
        Dim index As Integer = (y \ (EditFontHeight * Zoom + Gap)) * GlyphsPerRow + col
        If x < 0 Or y < 0 Or col >= GlyphsPerRow Or index >= EditFontNumChars Then Exit Sub

        EditFontChar = index
        Using f As New EditChar
            Dim owner As Form = CType(sender, Control).FindForm
            If f.ShowDialog(owner) = DialogResult.OK Then
                History(index) = f.FntCharEditor1.CharacterData
                SetGlyph(index, History(index))
                DrawGlyph(index)
                CopyPixels()
                Dim m As MainForm = TryCast(owner, MainForm)
                If m IsNot Nothing Then m.btnSaveFont.Enabled = True
            End If
        End Using
        EditFontChar = -1
    End Sub

End Module
