Imports System.Drawing.Drawing2D

''' <summary>
''' Drawing helpers shared by the borderless forms: gradient buttons, rounded windows and their
''' backgrounds.
''' </summary>
Public Module InterfaceRoutines

    ''' <summary>
    ''' Kept in the Tag of a control that UpdateButton styled: its two images and the Tag the
    ''' control had before.
    ''' </summary>
    Public Class BtnImgs
        Public OrgTag As Object
        Public Img As Image
        Public HoverImg As Image
    End Class

    ''' <summary>
    ''' Gives a button or radio button a gradient from colour c to the lighter hover colour, which
    ''' turns over while the mouse is on it (and while a radio button is checked). A second call
    ''' replaces the images and keeps the first OrgTag.
    ''' </summary>
    Public Sub UpdateButton(ByVal b As ButtonBase, ByVal c As Color, ByVal hover As Color)
        Dim imgs As BtnImgs = TryCast(b.Tag, BtnImgs)
        If imgs Is Nothing Then
            imgs = New BtnImgs
            imgs.OrgTag = b.Tag
            b.Tag = imgs
            AddHandler b.MouseEnter, AddressOf Button_MouseEnter
            AddHandler b.MouseLeave, AddressOf Button_MouseLeave
            If TypeOf b Is RadioButton Then AddHandler CType(b, RadioButton).CheckedChanged, AddressOf Button_MouseLeave
        End If
        imgs.Img = CreateBGImageForControl(b, hover, c, LinearGradientMode.Vertical)
        imgs.HoverImg = CreateBGImageForControl(b, c, hover, LinearGradientMode.Vertical)
        b.BackgroundImageLayout = ImageLayout.Stretch
        ShowButtonImage(b, False)
    End Sub

    Private Sub ShowButtonImage(ByVal b As ButtonBase, ByVal hovering As Boolean)
        Dim imgs As BtnImgs = TryCast(b.Tag, BtnImgs)
        If imgs Is Nothing Then Exit Sub
        Dim r As RadioButton = TryCast(b, RadioButton)
        If hovering Or (r IsNot Nothing AndAlso r.Checked) Then
            b.BackgroundImage = imgs.HoverImg
        Else
            b.BackgroundImage = imgs.Img
        End If
    End Sub

    Private Sub Button_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        ShowButtonImage(CType(sender, ButtonBase), True)
    End Sub

    Private Sub Button_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        ShowButtonImage(CType(sender, ButtonBase), False)
    End Sub

    ''' <summary>
    ''' Rounds the corners of a borderless form with the given radius and, where the form has a
    ''' background image, draws the rounded border on it.
    ''' </summary>
    Public Sub DrawForm(ByVal f As Form, ByVal radius As Integer)
        Dim w As Integer = f.Width, h As Integer = f.Height
        Dim d As Integer = radius * 2
        Dim path As New GraphicsPath
        path.AddArc(0, 0, d, d, 180, 90)
        path.AddArc(w - d - 1, 0, d, d, 270, 90)
        path.AddArc(w - d - 1, h - d - 1, d, d, 0, 90)
        path.AddArc(0, h - d - 1, d, d, 90, 90)
        path.CloseFigure()
        f.Region = New Region(path)
        If f.BackgroundImage IsNot Nothing AndAlso f.BackgroundImage.Size = f.Size Then
            Using g As Graphics = Graphics.FromImage(f.BackgroundImage), p As New Pen(Color.FromArgb(255, 96, 96, 255), 3)
                g.SmoothingMode = SmoothingMode.AntiAlias
                g.DrawPath(p, path)
            End Using
            f.Invalidate()
        End If
        path.Dispose()
    End Sub

    ''' <summary>
    ''' Returns an image of the control's size filled with a gradient from c1 to c2. The gradient
    ''' runs from startPos to endPos, as fractions of the control's extent, and is plain c1 before
    ''' and c2 after; 0 and 1 spread it over the whole control.
    ''' </summary>
    Public Function CreateBGImageForControl(ByVal c As Control, ByVal c1 As Color, ByVal c2 As Color, ByVal mode As LinearGradientMode, Optional ByVal startPos As Single = 0, Optional ByVal endPos As Single = 1) As Image
        Dim bmp As New Bitmap(Math.Max(c.Width, 1), Math.Max(c.Height, 1))
        Using g As Graphics = Graphics.FromImage(bmp), br As New LinearGradientBrush(New Rectangle(0, 0, bmp.Width, bmp.Height), c1, c2, mode)
            If startPos > 0 Or endPos < 1 Then
                Dim bl As New Blend(4)
                bl.Positions = New Single() {0, startPos, endPos, 1}
                bl.Factors = New Single() {0, 0, 1, 1}
                br.Blend = bl
            End If
            g.FillRectangle(br, 0, 0, bmp.Width, bmp.Height)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Finds the control of that name among the parent's children, and theirs, down to depth
    ''' levels (1 looks at the children only). Returns Nothing when there is none.
    ''' </summary>
    Public Function ControlByName(ByVal name As String, ByVal parent As Control, ByVal depth As Integer) As Control
        If depth < 1 Then Return Nothing
        For Each c As Control In parent.Controls
            If c.Name = name Then Return c
        Next
        For Each c As Control In parent.Controls
            Dim found As Control = ControlByName(name, c, depth - 1)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The colour as ColorDialog.CustomColors holds it: red in the low byte, then green and blue.
    ''' </summary>
    Public Function toRGB(ByVal c As Color) As Integer
        Return c.R Or (CInt(c.G) << 8) Or (CInt(c.B) << 16)
    End Function

End Module
