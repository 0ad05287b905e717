''' <summary>
''' A dialog that sizes a block of equally sized glyphs: width, height and count must multiply to
''' the byte total shown in lblSize, with width counted in bits (w / 8 bytes per row). Each edit to
''' one of the three boxes runs ValueChanged, which cleans the input and derives a missing or
''' dependent value through the Calc functions. It then checks the result against lblSize with
''' CalcSize. The Continue button is enabled only when that product equals lblSize exactly, and the
''' two buttons end the dialog by setting DialogResult.
''' </summary>
Public Class FontProperties

    ''' <summary>
    ''' All three text boxes share one ValueChanged handler, which uses the sender's Name to tell
    ''' which value was edited.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        InterfaceRoutines.UpdateButton(btnAbort, Color.FromArgb(255, 196, 50, 50), Color.FromArgb(255, 255, 96, 96))
        InterfaceRoutines.UpdateButton(btnContinue, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
        AddHandler btnAbort.Click, AddressOf Abort_Click
        AddHandler btnContinue.Click, AddressOf Continue_Click
        AddHandler txtWidth.TextChanged, AddressOf ValueChanged
        AddHandler txtHeight.TextChanged, AddressOf ValueChanged
        AddHandler txtCount.TextChanged, AddressOf ValueChanged
        AddHandler Me.Activated, AddressOf Form_Activated
    End Sub
    Private Sub FontProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Rebuilds the gradient background on each activation, but not while minimized.
    ''' </summary>
    Friend Sub Form_Activated(ByVal Sender As Object, ByVal e As System.EventArgs)
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = InterfaceRoutines.CreateBGImageForControl(Me, Color.FromArgb(240, 10, 10, 50), Color.FromArgb(240, 80, 80, 180), Drawing2D.LinearGradientMode.Vertical, 0, 1)
        ' The old image is disposed only after the new one is assigned, so the form never shows a
        ' disposed image.
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Me.BackgroundImageLayout = ImageLayout.Stretch
        InterfaceRoutines.DrawForm(Me, 30)
        btnContinue.BringToFront()
        btnAbort.BringToFront()
    End Sub

    Public Sub Abort_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub
    Public Sub Continue_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Given two known values and a size above zero, this fills in or recomputes the third, then
    ''' enables Continue only if the product matches lblSize.
    ''' </summary>
    Public Sub ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Empty, non-numeric or out-of-Integer-range text is reset to 0 before CInt runs, so the
        ' conversions below stay in range.
        If txtHeight.Text = "" Or Not IsNumeric(txtHeight.Text) OrElse Math.Abs(CDbl(txtHeight.Text)) > Integer.MaxValue Then txtHeight.Text = 0
        If txtWidth.Text = "" Or Not IsNumeric(txtWidth.Text) OrElse Math.Abs(CDbl(txtWidth.Text)) > Integer.MaxValue Then txtWidth.Text = 0
        If txtCount.Text = "" Or Not IsNumeric(txtCount.Text) OrElse Math.Abs(CDbl(txtCount.Text)) > Integer.MaxValue Then txtCount.Text = 0

        txtHeight.Text = Math.Abs(CInt(txtHeight.Text))
        txtWidth.Text = Math.Abs(CInt(txtWidth.Text))
        txtCount.Text = Math.Abs(CInt(txtCount.Text))

        ' -1 matches the value CalcCount and CalcHeight return when the width is not a multiple of
        ' 8.
        Dim cnt As Integer = -1
        Dim ttlProps As Integer = 0
        Dim w As Integer = txtWidth.Text
        Dim h As Integer = txtHeight.Text
        Dim c As Integer = txtCount.Text
        Dim s As Long = lblSize.Text
        Dim changed As Boolean = False

        If h > 0 Then ttlProps += 1
        If w > 0 Then ttlProps += 1
        If c > 0 Then ttlProps += 1


        If ttlProps < 2 Or s <= 0 Then GoTo SizeControls ' if we don't have at least 2 values, we need to enter more
        ' When the edited box is 0, the code fills whichever value is missing from the other two
        ' instead of recomputing from the edit.
        If CType(sender, LabeledTextBox).Text <= 0 Then
            If w > 0 Then
                If h > 0 Then
                    cnt = CalcCount(w, h, s)
                    If cnt <> -1 Then
                        c = cnt
                        txtCount.Text = cnt
                        changed = True
                    End If
                Else
                    cnt = CalcHeight(w, c, s)
                    If cnt <> -1 Then
                        h = cnt
                        txtHeight.Text = cnt
                        changed = True
                    End If
                End If
            Else
                If h > 0 AndAlso txtCount.Text > 0 Then
                    cnt = CalcWidth(h, c, s)
                    w = cnt
                    txtWidth.Text = cnt
                    changed = True
                End If
            End If
            GoTo SizeControls
        End If

        ' When the edited box is nonzero, one of the other two values is recomputed. For example,
        ' editing width to 8 with height 16 and size 2048 gives count 2048 / (1 * 16) = 128.
        Select Case CType(sender, LabeledTextBox).Name
            Case "txtWidth"
                If h > 0 Then
                    cnt = CalcCount(w, h, s)
                    If cnt <> -1 Then
                        c = cnt
                        txtCount.Text = cnt
                        changed = True
                    End If
                Else
                    cnt = CalcHeight(w, c, s)
                    If cnt <> -1 Then
                        h = cnt
                        txtHeight.Text = cnt
                        changed = True
                    End If
                End If
            Case "txtHeight"
                If w > 0 Then
                    cnt = CalcCount(w, h, s)
                    If cnt <> -1 Then
                        c = cnt
                        txtCount.Text = cnt
                        changed = True
                    End If
                Else
                    cnt = CalcWidth(h, c, s)
                    w = cnt
                    txtWidth.Text = cnt
                    changed = True
                End If
            Case "txtCount"
                If h > 0 Then
                    cnt = CalcWidth(h, c, s)
                    w = cnt
                    txtWidth.Text = cnt
                    changed = True
                Else
                    cnt = CalcHeight(w, c, s)
                    If cnt <> -1 Then
                        h = cnt
                        txtHeight.Text = cnt
                        changed = True
                    End If
                End If
        End Select
SizeControls:
        ' Continue stays disabled unless something was derived and CalcSize reproduces lblSize as
        ' text, e.g. 8 / 8 * 16 * 128 = 2048.
        If changed Then
            lblCalc.Text = CalcSize(w, h, c)
            If lblCalc.Text = lblSize.Text Then
                btnContinue.Enabled = True
            Else
                btnContinue.Enabled = False
            End If
        Else
            btnContinue.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns bytes, as (width in bits / 8) bytes per row, times rows, times glyphs.
    ''' </summary>
    Public Function CalcSize(ByVal w As Integer, ByVal h As Integer, ByVal c As Integer) As Long
        Return (w / 8) * h * c
    End Function

    ''' <summary>
    ''' Returns -1 for widths that aren't whole bytes; otherwise it divides the size by bytes per
    ''' glyph row times count.
    ''' </summary>
    Public Function CalcHeight(ByVal w As Integer, ByVal c As Integer, ByVal s As Long) As Integer
        If w Mod 8 <> 0 Then Return (-1)
        Return s / ((w / 8) * c)
    End Function

    ''' <summary>
    ''' Multiplying by 8 turns bytes per row back into bits. For example, 2048 / (16 * 128) * 8 = 8.
    ''' The Double result is rounded when it is returned as an Integer.
    ''' </summary>
    Public Function CalcWidth(ByVal h As Integer, ByVal c As Integer, ByVal s As Long) As Integer
        Return s / (CLng(h) * c) * 8
    End Function

    ''' <summary>
    ''' Same byte-row rule as CalcHeight: 2048 / ((8 / 8) * 16) = 128 glyphs.
    ''' </summary>
    Public Function CalcCount(ByVal w As Integer, ByVal h As Integer, ByVal s As Long) As Integer
        If w Mod 8 <> 0 Then Return (-1)
        Return s / ((w / 8) * h)
    End Function
End Class
