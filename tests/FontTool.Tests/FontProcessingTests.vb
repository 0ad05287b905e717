Imports System.IO
Imports FontTool

''' <summary>
''' Convert, Preview and Edit through FontProcessing, and the rules of FontProperties and
''' frmRemoveChars that they rest on.
''' </summary>
Public Class FontProcessingTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, named with a fresh GUID, so one
    ''' test's files never meet another's. xUnit builds a new instance for every test, so the
    ''' constructor and Dispose run around each one.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "FontToolTests" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' FontProcessing keeps its mode and History in shared state, so every test starts from
        ' Preview with an empty History instead of whatever an earlier test left.
        FontProcessing.ToolMode = FontProcessing.eToolMode.Preview
        FontProcessing.History.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Puts the mode back to Convert and empties History, then deletes the folder and every
        ' file in it.
        FontProcessing.ToolMode = FontProcessing.eToolMode.Convert
        FontProcessing.History.Clear()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Runs action; the first modal form of type T that it opens is handed to answer, from a timer
    ''' that ticks inside the dialog's loop. Returns how many dialogs were answered.
    ''' </summary>
    Friend Shared Function Answering(Of T As Form)(ByVal answer As Action(Of T), ByVal action As Action) As Integer
        Dim answered As Integer = 0
        ' A Windows Forms timer ticks through the UI thread's message loop, and a modal dialog's
        ' own loop keeps pumping those messages, so the handler runs while action is still blocked
        ' inside the dialog call.
        Using tm As New Timer With {.Interval = 50}
            AddHandler tm.Tick, Sub()
                                    ' Only a form that is both modal and visible counts, so a form
                                    ' a test has merely shown, such as its MainForm, is passed
                                    ' over.
                                    Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                    If f IsNot Nothing Then
                                        ' Each tick that finds a dialog counts once, so the answer
                                        ' has to close the dialog or a later tick would find and
                                        ' count it again.
                                        answered += 1
                                        answer(f)
                                    End If
                                End Sub
            tm.Start()
            action()
        End Using
        Return answered
    End Function

    Private Function Preview(ByVal file As String) As Panel
        ' Preview draws into a fresh panel with set pixels in red and clear ones in blue, so a
        ' test can check both the loaded font and what was drawn.
        Dim p As New Panel With {.Width = 300, .Height = 200}
        FontProcessing.ProcessPreview(p, file, "FF0000", "0000FF")
        Return p
    End Function

    <Fact>
    Public Sub ConvertedImageReadsBackAndDrawsInTheColours()
        Dim img As String = Path.Combine(dir, "font.png"), fnt As String = Path.Combine(dir, "font.fnt")
        ' Two 8 x 4 cells: the first with a light pixel at (0, 0), the second at (7, 3).
        Using b As New Bitmap(16, 4)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.Black)
            End Using
            b.SetPixel(0, 0, Color.White)
            b.SetPixel(15, 3, Color.FromArgb(200, 200, 200))
            b.SetPixel(1, 0, Color.FromArgb(100, 100, 100))
            b.Save(img, Imaging.ImageFormat.Png)
        End Using

        ' First three glyphs are asked of an image that holds only two, then a missing image is
        ' tried; each call ends in exactly one dialog and writes no font file.
        Assert.Equal(1, Answering(Of Form)(Sub(f) f.Close(), Sub() FontProcessing.ConvertFont(img, fnt, 8, 4, 3)))
        Assert.False(File.Exists(fnt))
        Assert.Equal(1, Answering(Of Form)(Sub(f) f.Close(), Sub() FontProcessing.ConvertFont(Path.Combine(dir, "none.png"), fnt, 8, 4, 1)))
        Assert.False(File.Exists(fnt))
        ' Two 8 x 4 glyphs fit the 16 x 4 image, so this call writes the file, though there is
        ' still one dialog to close.
        Assert.Equal(1, Answering(Of Form)(Sub(f) f.Close(), Sub() FontProcessing.ConvertFont(img, fnt, 8, 4, 2)))

        Dim p As Panel = Preview(fnt)
        Assert.Equal(2, FontProcessing.EditFontNumChars)
        Assert.Equal(8, FontProcessing.EditFontWidth)
        Assert.Equal(4, FontProcessing.EditFontHeight)
        ' Font data holds one byte per pixel, row by row: pixel (0, 0), white, reads as 1, while
        ' pixel (1, 0), grey 100, reads as 0.
        Assert.Equal(New Byte() {1, 0, 0, 0, 0, 0, 0, 0}, FontProcessing.EditFontData(0).Take(8).ToArray())
        ' Byte 31 of the second glyph is row 3, column 7 (3 * 8 + 7), which is image pixel (15,
        ' 3), grey 200, read as set.
        Assert.Equal(1, FontProcessing.EditFontData(1)(31))
        Assert.Equal(&H80, FontProcessing.EditlstChars(0)(0, 0))
        ' The first glyph starts two pixels in, each font pixel drawn 2 x 2.
        Using shown As New Bitmap(20, 20)
            p.Controls(0).DrawToBitmap(shown, New Rectangle(0, 0, 20, 20))
            ' With a 2-pixel margin and 2 x 2 scaling, font pixel (0, 0) covers panel pixels 2 to
            ' 3 on both axes, so (3, 3) is red; (5, 3) falls in font pixel (1, 0), which is clear
            ' and so blue.
            Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb, shown.GetPixel(3, 3).ToArgb)
            Assert.Equal(Color.FromArgb(0, 0, 255).ToArgb, shown.GetPixel(5, 3).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub SavedFontReadsBackWithItsHeader()
        Dim fnt As String = Path.Combine(dir, "new.fnt")
        FontProcessing.CreateEmptyFont(16, 8, 3, fnt)
        ' 60 bytes: a 12-byte header and three glyphs of 8 rows, each row of 16 pixels stored in 2
        ' bytes.
        Assert.Equal(12 + 3 * 2 * 8, New FileInfo(fnt).Length)
        Preview(fnt)
        Assert.Equal({16, 8, 3}, {FontProcessing.EditFontWidth, FontProcessing.EditFontHeight, FontProcessing.EditFontNumChars})
        Assert.All(FontProcessing.EditFontData, Sub(g) Assert.All(g, Sub(b) Assert.Equal(0, b)))

        FontProcessing.EditlstChars(2)(7, 1) = 1
        FontProcessing.SaveFont(fnt)
        Preview(fnt)
        ' Byte 127 (7 * 16 + 15) of glyph 2 comes back set after the save and reload, and the
        ' header still gives three glyphs.
        Assert.Equal(1, FontProcessing.EditFontData(2)(7 * 16 + 15))
        Assert.Equal(3, FontProcessing.EditFontNumChars)
    End Sub

    <Fact>
    Public Sub HeaderlessFileIsReadThroughFontPropertiesOnce()
        Dim raw As String = Path.Combine(dir, "raw.fnt")
        Dim bytes(4095) As Byte
        ' At 8 x 16 each glyph takes 16 bytes, so offset 1040 is the first row of glyph 65, with
        ' all eight pixels set; 4096 bytes give 256 glyphs.
        bytes(16 * 65) = &HFF
        File.WriteAllBytes(raw, bytes)

        ' A file with no header makes Preview ask for its shape, and aborting that dialog loads no
        ' glyphs.
        Assert.Equal(1, Answering(Of FontProperties)(Sub(f) f.btnAbort.PerformClick(), Sub() Preview(raw)))
        Assert.Equal(0, FontProcessing.EditFontNumChars)

        Dim asked As Integer = Answering(Of FontProperties)(
            Sub(f)
                Assert.Equal(raw, f.lblFile.Text)
                Assert.Equal("4096", f.lblSize.Text)
                f.txtWidth.Text = "8"
                f.txtHeight.Text = "16"
                f.btnContinue.PerformClick()
            End Sub, Sub() Preview(raw))
        Assert.Equal(1, asked)
        Assert.Equal(256, FontProcessing.EditFontNumChars)
        Assert.Equal(New Byte() {1, 1, 1, 1, 1, 1, 1, 1}, FontProcessing.EditFontData(65).Take(8).ToArray())

        ' Once the shape has been given, reading the same file opens no dialog and keeps the 256
        ' glyphs.
        Assert.Equal(0, Answering(Of FontProperties)(Sub(f) f.btnAbort.PerformClick(), Sub() Preview(raw)))
        Assert.Equal(256, FontProcessing.EditFontNumChars)
    End Sub

    <Fact>
    Public Sub SavedCharStaysInHistoryUntilCleared()
        Dim fnt As String = Path.Combine(dir, "edit.fnt")
        FontProcessing.CreateEmptyFont(8, 4, 4, fnt)
        Using m As New MainForm
            m.Show()
            FontProcessing.ToolMode = FontProcessing.eToolMode.Edit
            FontProcessing.ProcessPreview(m.pPreview, fnt, "", "")
            ' In Edit mode Save stays off until a glyph changes, while adding and removing glyphs
            ' are offered at once.
            Assert.False(m.btnSaveFont.Enabled)
            Assert.True(m.btnAddChars.Enabled And m.btnRemoveChars.Enabled)

            ' A click on the second glyph opens EditChar for it; Save Char keeps the pasted glyph.
            FontProcessing.CopyCharData = Enumerable.Repeat(CByte(1), 8).Concat(New Byte(23) {}).ToArray()
            Dim view As Control = m.pPreview.Controls(0)
            ' x = 21 is the 2-pixel margin, the first glyph's 16 scaled pixels, 2 more pixels,
            ' then 1 pixel into the second glyph; y = 3 lies in its top row.
            Dim click As New MouseEventArgs(MouseButtons.Left, 1, 2 + 8 * 2 + 2 + 1, 3, 0)
            ' OnMouseClick is protected, so reflection raises the click just as the control would
            ' receive it.
            Dim onClick = GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.Equal(1, Answering(Of EditChar)(
                Sub(f)
                    ' Glyph numbers are shown from zero, so the second glyph reads "1".
                    Assert.Equal("1", f.lblCharNum.Text)
                    f.btnPasteChar.PerformClick()
                    f.btnSave.PerformClick()
                End Sub, Sub() onClick.Invoke(view, New Object() {click})))
            ' Cleared so that the pasted glyph does not carry into later tests through the shared
            ' field.
            FontProcessing.CopyCharData = Nothing
            Assert.Equal(-1, FontProcessing.EditFontChar)
            Assert.True(m.btnSaveFont.Enabled)
            Assert.Equal(&HFF, FontProcessing.EditlstChars(1)(0, 0))

            ' Reading the same file again keeps the edit; a cleared History drops it.
            FontProcessing.ProcessPreview(m.pPreview, fnt, "", "")
            Assert.Equal(1, FontProcessing.EditFontData(1)(0))
            Assert.True(m.btnSaveFont.Enabled)
            FontProcessing.History.Clear()
            FontProcessing.ProcessPreview(m.pPreview, fnt, "", "")
            Assert.Equal(0, FontProcessing.EditFontData(1)(0))
            Assert.False(m.btnSaveFont.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ToCharDecodesTheIndexInTheEncoding()
        FontProcessing.EditEncoding = System.Text.Encoding.GetEncoding(437)
        ' Under code page 437, 225 gives "ß" and not the Unicode character 225, so toChar decodes
        ' through EditEncoding.
        Assert.Equal("A", FontProcessing.toChar(65))
        Assert.Equal("ß", FontProcessing.toChar(225))
    End Sub

    <Fact>
    Public Sub FontPropertiesDerivesTheMissingValue()
        Using f As New FontProperties
            ' Size counts bits: 8 x 16 pixels is 16 bytes a glyph, and 256 glyphs make 4096.
            Assert.Equal(4096L, f.CalcSize(8, 16, 256))
            Assert.Equal(16, f.CalcHeight(8, 256, 4096))
            ' 4096 bytes are 32768 bits, and 12 x 256 does not divide that evenly, so there is no
            ' whole height and -1 comes back.
            Assert.Equal(-1, f.CalcHeight(12, 256, 4096))
            Assert.Equal(8, f.CalcWidth(16, 256, 4096))
            Assert.Equal(256, f.CalcCount(8, 16, 4096))
            ' 12 x 16 is 192 bits, or 24 bytes a glyph, and 4096 / 24 is not whole.
            Assert.Equal(-1, f.CalcCount(12, 16, 4096))
            Assert.Equal(0, f.CalcWidth(50000, 50000, 4096))

            f.lblSize.Text = "4096"
            f.txtWidth.Text = "8"
            f.txtHeight.Text = "16"
            ' The count comes from the size label: 4096 / 16 = 256, and Continue turns on because
            ' all three values agree.
            Assert.Equal("256", f.txtCount.Text)
            Assert.True(f.btnContinue.Enabled)
            ' 8 x 15 gives 273 glyphs, 4095 bytes: not the file's size.
            f.txtHeight.Text = "15"
            Assert.Equal("273", f.txtCount.Text)
            Assert.False(f.btnContinue.Enabled)
            ' A value past the Integer range counts as cleared, so it is derived again.
            f.txtHeight.Text = "99999999999"
            ' Width 8 and 273 glyphs over 4096 bytes give 15 rows again.
            Assert.Equal("15", f.txtHeight.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveCharsAcceptsOnlyValuesInsideTheFont()
        Using f As New frmRemoveChars
            f.lblNumChars.Text = "10"
            f.txtFrom.Text = "2"
            f.txtTo.Text = "9"
            ' With 10 glyphs the indices run from 0 to 9, so 2 to 9 passes while 10 lies past the
            ' last glyph, and a To equal to From is refused too.
            Assert.True(f.btnContinue.Enabled)
            f.txtTo.Text = "10"
            Assert.False(f.btnContinue.Enabled)
            f.txtTo.Text = "2"
            Assert.False(f.btnContinue.Enabled)
            f.txtTo.Text = "9"

            ' Switching mode checks that mode's values, here an empty Last.
            f.rEnd.PerformClick()
            Assert.False(f.btnContinue.Enabled)
            f.txtLast.Text = "9"
            Assert.True(f.btnContinue.Enabled)
            f.txtLast.Text = "-3.7"
            ' The text box rewrites a value it cannot take: "-3.7" becomes "4" and "1e10" becomes
            ' "0".
            Assert.Equal("4", f.txtLast.Text)
            f.txtLast.Text = "1e10"
            Assert.Equal("0", f.txtLast.Text)
            f.txtLast.Text = "10"
            Assert.False(f.btnContinue.Enabled)
        End Using
    End Sub

End Class
