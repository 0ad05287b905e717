Imports FontTool

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The start and the shared window parts: MainForm as the program opens it, and the helpers of
''' InterfaceRoutines and BinFunctions that the forms rest on.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainFormStartsInConvertMode()
        ' A fresh MainForm is shown and its pending messages are run, so the checks see the form
        ' after it has loaded.
        Using f As New MainForm
            f.Show()
            Application.DoEvents()
            ' Convert mode shows the file, image and property panels and hides both preview
            ' panels.
            Assert.Equal(FontProcessing.eToolMode.Convert, FontProcessing.ToolMode)
            Assert.True(f.pFontFile.Visible)
            Assert.True(f.pFontImage.Visible)
            Assert.True(f.pFontProperties.Visible)
            Assert.False(f.pPreviewFontFile.Visible)
            Assert.False(f.pPreviewProperties.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub IsHexAcceptsOnlyNonEmptyHexDigits()
        ' Hex digits in both cases pass; an empty string, Nothing and any non-hex character fail.
        Assert.True(FontTool.Bin.BinFunctions.isHex("09afAF"))
        Assert.False(FontTool.Bin.BinFunctions.isHex(""))
        Assert.False(FontTool.Bin.BinFunctions.isHex(Nothing))
        Assert.False(FontTool.Bin.BinFunctions.isHex("12G4"))
    End Sub

    <Fact>
    Public Sub ControlByNameSearchesDownToTheDepth()
        Dim top As New Panel, mid As New Panel, deep As New Label
        deep.Name = "labelWidth"
        mid.Controls.Add(deep)
        top.Controls.Add(mid)
        ' The label sits two levels down, so depth 2 finds it, while depth 1, which sees only
        ' top's own children, does not.
        Assert.Same(deep, ControlByName("labelWidth", top, 2))
        Assert.Null(ControlByName("labelWidth", top, 1))
        Assert.Null(ControlByName("labelHeight", top, 3))
    End Sub

    <Fact>
    Public Sub ToRGBPutsRedInTheLowByte()
        ' Red 0x10 lands in the low byte, green 0x20 next, blue 0x30 above them, and alpha is
        ' dropped.
        Assert.Equal(&H302010, toRGB(Color.FromArgb(255, &H10, &H20, &H30)))
    End Sub

    <Fact>
    Public Sub LabeledTextBoxPlacesItsLabelToTheLeft()
        Using p As New Panel
            Dim t As New LabeledTextBox
            t.LabelText = "Width:"
            t.offset = 5
            t.Location = New Point(150, 10)
            p.Controls.Add(t)
            Dim l As Label = p.Controls.OfType(Of Label).Single()
            Assert.Equal("Width:", l.Text)
            ' The label's right edge sits offset pixels left of the box: 150 - 5 = 145, which
            ' holds when the text grows and follows the box to 200 - 5 = 195.
            Assert.Equal(145, l.Right)
            t.LabelText = "Character Width:"
            Assert.Equal(145, l.Right)
            t.Left = 200
            Assert.Equal(195, l.Right)
            ' A form's scaling moves the label on its own; the parent's layout puts it back.
            l.Left = 10
            p.PerformLayout()
            Assert.Equal(195, l.Right)
        End Using
    End Sub

End Class
