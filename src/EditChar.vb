''' <summary>
''' Edits a single font glyph in a borderless window. On load it takes the selected character from
''' FontProcessing, loads it into FntCharEditor1 and sizes the form to the editor and the screen.
''' Button clicks and keyboard shortcuts both call the editor's editing methods, and the editor's
''' UndoReDoStacksChanged event turns the undo and redo buttons on or off. Copy and paste go through
''' FontProcessing.CopyCharData, so a copied glyph is still available the next time this form opens.
''' The form is dragged by three mouse handlers that are attached on press and share bMoving and
''' mouseOffset.
''' </summary>
Public Class EditChar

    'used for moving the form when no titlebar is present
    Public lstTool As New List(Of RadioButton)
    Private Declare Function GetWindow Lib "user32.dll" Alias "GetWindow" (ByVal hwnd As IntPtr, ByVal wCmd As Integer) As IntPtr

    Private Const GW_OWNER As Integer = 4
    ''' <summary>
    ''' Holds the press point inside the sender, negated. Me_MouseMove adds it to the cursor's
    ''' screen position so the form moves without jumping to the cursor.
    ''' </summary>
    Private mouseOffset As Point
    Private mouseOffset2 As Point
    ''' <summary>
    ''' Set by Me_MouseDown and cleared by Me_MouseUp or Escape. Me_MouseMove only moves the form
    ''' while this is True.
    ''' </summary>
    Private bMoving As Boolean = False
    Private bMoving2 As Boolean = False


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.KeyPreview = True 'set true so that this form captures 
        'the keypress event allowing more standard keypress answers

    End Sub
    ''' <summary>
    ''' The steps run in order: style the buttons, draw the window, load the glyph, place pControls
    ''' next to the editor's final width, then size the form to fit.
    ''' </summary>
    Private Sub EditChar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'set new faded color buttons
        InterfaceRoutines.UpdateButton(btnCloseForm,
                                       Color.FromArgb(255, 50, 50, 196),
                                       Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnMinimizeForm,
                                       Color.FromArgb(255, 50, 50, 196),
                                       Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnFullScreen,
                                       Color.FromArgb(255, 50, 50, 196),
                                       Color.FromArgb(255, 96, 96, 255))

        InterfaceRoutines.UpdateButton(btnClose,
                               Color.FromArgb(255, 96, 20, 20),
                               Color.FromArgb(255, 255, 96, 96))
        InterfaceRoutines.UpdateButton(btnSave,
                               Color.FromArgb(255, 20, 96, 20),
                               Color.FromArgb(255, 96, 255, 96))

        InterfaceRoutines.UpdateButton(btnCopyChar,
                               Color.FromArgb(255, 20, 20, 96),
                               Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnPasteChar,
                               Color.FromArgb(255, 20, 96, 20),
                               Color.FromArgb(255, 64, 164, 64))

        InterfaceRoutines.UpdateButton(btnFlipV,
                               Color.FromArgb(255, 64, 64, 64),
                               Color.FromArgb(255, 192, 192, 192))
        InterfaceRoutines.UpdateButton(btnFlipH,
                               Color.FromArgb(255, 64, 64, 64),
                               Color.FromArgb(255, 192, 192, 192))
        InterfaceRoutines.UpdateButton(btnInsCol,
                               Color.FromArgb(255, 64, 64, 64),
                               Color.FromArgb(255, 192, 192, 192))

        InterfaceRoutines.UpdateButton(btnDelCol,
                               Color.FromArgb(255, 64, 64, 64),
                               Color.FromArgb(255, 192, 192, 192))
        InterfaceRoutines.UpdateButton(btnInsRow,
                               Color.FromArgb(255, 64, 64, 64),
                               Color.FromArgb(255, 192, 192, 192))
        InterfaceRoutines.UpdateButton(btnDelRow,
                               Color.FromArgb(255, 64, 64, 64),
                               Color.FromArgb(255, 192, 192, 192))
        InterfaceRoutines.UpdateButton(btnClear,
                               Color.FromArgb(255, 64, 64, 64),
                               Color.FromArgb(255, 192, 192, 192))
        InterfaceRoutines.UpdateButton(btnUndo,
                              Color.FromArgb(255, 64, 64, 64),
                              Color.FromArgb(255, 192, 192, 192))
        InterfaceRoutines.UpdateButton(btnRedo,
                   Color.FromArgb(255, 64, 64, 64),
                   Color.FromArgb(255, 192, 192, 192))

        InterfaceRoutines.UpdateButton(rPenTool,
               Color.FromArgb(255, 64, 64, 128),
               Color.FromArgb(255, 192, 192, 255))
        InterfaceRoutines.UpdateButton(rLineTool,
                               Color.FromArgb(255, 64, 64, 128),
                               Color.FromArgb(255, 192, 192, 255))
        InterfaceRoutines.UpdateButton(rRectTool,
               Color.FromArgb(255, 64, 64, 128),
               Color.FromArgb(255, 192, 192, 255))

        'add tool radio buttons to list so that only one can be checked at a time
        lstTool.Add(rPenTool)
        lstTool.Add(rLineTool)
        lstTool.Add(rRectTool)

        ' Both buttons start disabled. Only StackChanged turns them on, once the editor reports
        ' entries on its stacks.
        btnUndo.Enabled = False
        btnRedo.Enabled = False

        'set window region to be rounded, set background border color,
        InterfaceRoutines.DrawForm(Me, 30)

        ' Raises the three title-bar buttons above any overlapping controls so they stay clickable
        ' after DrawForm.
        btnFullScreen.BringToFront()
        btnMinimizeForm.BringToFront()
        btnCloseForm.BringToFront()

        AddHandler Me.Activated, AddressOf Form_Activated
        AddHandler Me.btnFullScreen.Click, AddressOf btnFullScreen_Click
        AddHandler Me.btnCloseForm.Click, AddressOf btnCloseForm_Click
        AddHandler Me.btnMinimizeForm.Click, AddressOf btnMinimizeForm_Click
        ' btnClose and the title-bar close button both end at CloseForm, so closing this way
        ' always returns DialogResult.Cancel.
        AddHandler Me.btnClose.Click, AddressOf Me.CloseForm

        'set max size of frmChar and adjust for screen size
        'so that form is always visible
        Dim nHeight As Integer = 0
        ' Finds the screen showing this form by comparing device names. If the screen is 1080
        ' pixels tall, the editor can grow to at most 830 pixels.
        For X As Integer = 0 To Screen.AllScreens.Length - 1
            If Screen.AllScreens(X).DeviceName =
                Screen.FromControl(Me).DeviceName Then
                nHeight = Screen.AllScreens(X).Bounds.Height
                Exit For
            End If
        Next

        With Me.FntCharEditor1
            ' A maximum width of 0 leaves the width unlimited, so only the height is capped.
            .MaximumSize = New Size(0, nHeight - 250) 'control height
            ' Loads a glyph only when font data exists and a character is selected. Otherwise the
            ' editor keeps its designer state and the character label is blanked.
            If FontProcessing.EditFontData.Count > 0 _
            And Not FontProcessing.EditFontChar = -1 Then
                Me.lblCharNum.Text = FontProcessing.EditFontChar
                Me.lblCharString.Text = FontProcessing.toChar(FontProcessing.EditFontChar)
                Me.FntCharEditor1.Reset(FontProcessing.EditFontWidth,
                                        FontProcessing.EditFontHeight,
                                        FontProcessing.EditFontData(FontProcessing.EditFontChar),
                                        True)

            Else
                Me.lblCharString.Text = ""
            End If
        End With
        ' Must run after Reset, because the editor's width depends on the loaded glyph's size. The
        ' panel sits 25 pixels to its right.
        Me.pControls.Location = New Point(FntCharEditor1.Left + FntCharEditor1.Width + 25, 33)
        ' All nine edit buttons share Button_Click, which picks the action from the sender's Name.
        AddHandler btnClear.Click, AddressOf Button_Click
        AddHandler btnFlipV.Click, AddressOf Button_Click
        AddHandler btnFlipH.Click, AddressOf Button_Click
        AddHandler btnInsCol.Click, AddressOf Button_Click
        AddHandler btnDelCol.Click, AddressOf Button_Click
        AddHandler btnInsRow.Click, AddressOf Button_Click
        AddHandler btnDelRow.Click, AddressOf Button_Click
        AddHandler btnUndo.Click, AddressOf Button_Click
        AddHandler btnRedo.Click, AddressOf Button_Click

        'Adjust top of form to max characters height
        'if (frmchar.top + form height) is less 
        'than screen height then make new height equal
        'to FntCharEditor height plus location offset
        'plus offset working space
        Dim nNewHeight As Integer
        ' The wanted height is the editor's bottom edge plus 75. For example, an editor 600 tall
        ' at top 40 gives 715.
        nNewHeight = FntCharEditor1.Height +
            FntCharEditor1.Top + 75

        'and if it is bigger than the screen height then
        ' leave the height alone and set it to
        'filling the screen with margin of 100 from
        'top + margin of 100 from bottom
        'then make sure the form is not keeping it
        'off the screen from the bottom
        nHeight = nNewHeight 'initialize return
        ' This caps the height at the working area minus 200. On a 900 pixel working area, 715 is
        ' kept. A glyph needing 750 is cut to 700, and the editor scrolls over a minimum area of
        ' its width + 1 by 690.
        If nHeight > (Screen.PrimaryScreen.WorkingArea.Height - 200) _
        Then
            'Screen minus 100 pixels for margin - form height
            nHeight = (Screen.PrimaryScreen.WorkingArea.Height - 200)
            'now set mininmum scrollbar size for FntCharEditor
            FntCharEditor1.AutoScrollMinSize = New Size(
                FntCharEditor1.Width + 1,
                nHeight - 10) 'offset for label or button to side of charEditor
        End If
        ' The width reaches the right edge of pControls plus a 20 pixel margin.
        Me.ClientSize = New Size(pControls.Location.X +
                                 pControls.Width + 20, nHeight)

        ' A glyph copied in an earlier session is still cached. It is previewed using the current
        ' glyph's width and height, not the width and height it was copied with.
        If Not FontProcessing.CopyCharData Is Nothing Then
            Me.btnPasteChar.Visible = True
            FntCharPreview.Visible = True
            lblCachePreview.Visible = True
            FntCharPreview.Reset(FntCharEditor1.CharacterWidth, FntCharEditor1.CharacterHeight, FontProcessing.CopyCharData, True)
        Else
            Me.btnPasteChar.Visible = False
            FntCharPreview.Visible = False
            lblCachePreview.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Used both as a direct click handler and by btnCloseForm_Click.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' The first matching branch wins. Since AndAlso binds tighter than Or, BrowserBack alone or
    ''' Ctrl+Z undoes, and BrowserForward alone or Ctrl+Y redoes. Ctrl+R, Ctrl+L and Ctrl+P only
    ''' check a radio button, and Tool_CheckedChanged then switches the tool.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
        If e.Control AndAlso e.KeyCode = Keys.C Then
            Me.btnCopyChar_Click(Me.btnCopyChar, EventArgs.Empty)
        ElseIf e.Control AndAlso e.KeyCode = Keys.V Then
            ' Runs even while the paste button is hidden. The handler itself returns when nothing
            ' is cached.
            Me.btnPasteChar_Click(Me.btnPasteChar, EventArgs.Empty)
        ElseIf e.KeyCode = Keys.BrowserBack _
            Or e.Control AndAlso e.KeyCode = Keys.Z Then
            FntCharEditor1.Undo()
        ElseIf e.KeyCode = Keys.BrowserForward _
            Or e.Control AndAlso e.KeyCode = Keys.Y Then
            FntCharEditor1.Redo()
        ElseIf e.KeyCode = Keys.Delete Then
            FntCharEditor1.Clear()
        ElseIf e.Control AndAlso e.KeyCode = Keys.Right Then
            FntCharEditor1.InsertColumn()
        ElseIf e.Control AndAlso e.KeyCode = Keys.Left Then
            FntCharEditor1.DeleteColumn()
        ElseIf e.Control AndAlso e.KeyCode = Keys.D Then
            FntCharEditor1.DeleteRow()
        ElseIf e.Control AndAlso e.KeyCode = Keys.I Then
            FntCharEditor1.InsertRow()
        ElseIf e.Control AndAlso e.KeyCode = Keys.PageDown Then
            FntCharEditor1.FlipVertical()
        ElseIf e.Control AndAlso e.KeyCode = Keys.PageUp Then
            FntCharEditor1.FlipHorizontal()
        ElseIf e.Control AndAlso e.KeyCode = Keys.R Then
            If rRectTool.Checked = False Then rRectTool.Checked = True
        ElseIf e.Control AndAlso e.KeyCode = Keys.L Then
            If rLineTool.Checked = False Then rLineTool.Checked = True
        ElseIf e.Control AndAlso e.KeyCode = Keys.P Then
            If rPenTool.Checked = False Then rPenTool.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Runs on every activation. It re-anchors the title buttons, then rebuilds the gradient
    ''' background at the current size and redraws the rounded region. It stops early when
    ''' minimized, before any background is built.
    ''' </summary>
    Friend Sub Form_Activated(ByVal Sender As Object, ByVal e As EventArgs)

        btnCloseForm.Location = New Point(Me.Width - 40, 10)
        btnFullScreen.Location = New Point(Me.Width - 100, 10)
        btnMinimizeForm.Location = New Point(Me.Width - 70, 10)


        If Me.WindowState = FormWindowState.Minimized Then Return
        If Me.WindowState = FormWindowState.Maximized Then
            Me.btnFullScreen.Visible = False
        Else
            Me.btnFullScreen.Visible = True
        End If

        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = InterfaceRoutines.CreateBGImageForControl(Me,
            System.Drawing.Color.FromArgb(240, 10, 10, 50),
            System.Drawing.Color.FromArgb(240, 80, 80, 180),
            System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        ' The old image is disposed only after the new one is assigned, so the form never paints
        ' with a disposed image.
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Me.BackgroundImageLayout = ImageLayout.Stretch
        InterfaceRoutines.DrawForm(Me, 30)

    End Sub

    ''' <summary>
    ''' Keeps the close, minimize and full-screen buttons at 40, 70 and 100 pixels from the right
    ''' edge, and keeps the height at or above MinimumSize.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)

        btnCloseForm.Location = New Point(Me.Width - 40, 10)
        btnFullScreen.Location = New Point(Me.Width - 100, 10)
        btnMinimizeForm.Location = New Point(Me.Width - 70, 10)


        If Me.Height < Me.MinimumSize.Height Then Me.Height = Me.MinimumSize.Height

    End Sub

    Friend Sub btnCloseForm_Click(ByVal sender As Object, ByVal e As EventArgs)

        CloseForm(sender, e)

    End Sub

    Friend Sub btnMinimizeForm_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' Hides the full-screen button while maximized. btnRestore_Click shows it again and redraws
    ''' the region for the normal size.
    ''' </summary>
    Friend Sub btnFullScreen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.WindowState = FormWindowState.Maximized
        Me.btnFullScreen.Visible = False
        InterfaceRoutines.DrawForm(Me, 30)

    End Sub

    Friend Sub btnRestore_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.WindowState = FormWindowState.Normal
        Me.btnFullScreen.Visible = True
        btnFullScreen.BringToFront()


        InterfaceRoutines.DrawForm(Me, 30)

    End Sub

    ''' <summary>
    ''' A left press on the form or on its tool panel starts a drag: Me_MouseMove follows the
    ''' sender's moves until Me_MouseUp removes the handlers again.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles MyBase.MouseDown, pControls.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' For example, a press at (10,5) on pControls stores (-10,-5).
            mouseOffset = New Point(-e.X, -e.Y)
            bMoving = True
            Me.Cursor = Cursors.SizeAll
            ' The handlers go on the sender, so dragging follows whichever surface was pressed.
            ' Me_MouseUp removes them from that same sender.
            AddHandler CType(sender, Control).MouseMove, AddressOf Me.Me_MouseMove
            AddHandler CType(sender, Control).MouseUp, AddressOf Me.Me_MouseUp
            AddHandler CType(sender, Control).MouseLeave, AddressOf Me.Me_MouseUp
        End If
    End Sub

    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'used in form for moving control
        If e.Button = Windows.Forms.MouseButtons.Left And bMoving = True Then
            ' MousePosition is the cursor in screen coordinates, fetched through late binding on
            ' the sender.
            Dim temp As Object = sender.MousePosition
            ' When the drag began on pControls, the panel's offset inside the form is subtracted
            ' too. With the panel at (300,33), a press at (10,5) and the cursor at (800,400), the
            ' form goes to (490,362).
            If Not (TypeOf sender Is Form) Then
                temp.Offset(-CType(sender, Control).Location.X,
                -CType(sender, Control).Location.Y)
            End If
            temp.Offset(mouseOffset.X, mouseOffset.Y)

            Me.Location = temp

        End If
    End Sub
    ''' <summary>
    ''' The second parameter is typed Object so this one method can handle both MouseUp and
    ''' MouseLeave. Leaving the surface therefore also ends the drag.
    ''' </summary>
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As Object)
        'used in Form for moving control
        If bMoving = True Then
            bMoving = False
            Me.Cursor = Cursors.Default
            ' Uses the same sender type as Me_MouseDown did, so the removals match the handlers
            ' that were added.
            If TypeOf (sender) Is Form Then
                RemoveHandler CType(sender, Form).MouseMove, AddressOf Me.Me_MouseMove
                RemoveHandler CType(sender, Form).MouseLeave, AddressOf Me.Me_MouseUp
                RemoveHandler CType(sender, Form).MouseUp, AddressOf Me.Me_MouseUp
            Else
                RemoveHandler CType(sender, Control).MouseMove, AddressOf Me.Me_MouseMove
                RemoveHandler CType(sender, Control).MouseLeave, AddressOf Me.Me_MouseUp
                RemoveHandler CType(sender, Control).MouseUp, AddressOf Me.Me_MouseUp
            End If
        End If
    End Sub
    ''' <summary>
    ''' Escape stops the move and restores the cursor, but it leaves the mouse handlers attached.
    ''' </summary>
    Private Sub Me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles MyBase.KeyPress
        'used in Form for moving control
        If e.KeyChar = Chr(Keys.Escape) And bMoving = True Then
            bMoving = False
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub btnCopyChar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyChar.Click
        ' Copies the bytes into a fresh array, so later edits in the editor do not change the
        ' cache.
        FontProcessing.CopyCharData = New Byte(FntCharEditor1.CharacterData.Length - 1) {}
        Array.Copy(FntCharEditor1.CharacterData, FontProcessing.CopyCharData, FntCharEditor1.CharacterData.Length)
        Me.btnPasteChar.Visible = True
        FntCharPreview.Visible = True
        lblCachePreview.Visible = True
        ' Shows the paste button and the preview once something has been copied, as the load step
        ' does for a cached glyph.
        FntCharPreview.Reset(FntCharEditor1.CharacterWidth, FntCharEditor1.CharacterHeight, FontProcessing.CopyCharData, True)

    End Sub
    Private Sub btnPasteChar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPasteChar.Click


        Dim newchar() As Byte, w As Integer, h As Integer
        If FontProcessing.CopyCharData Is Nothing Then Exit Sub
        w = FntCharEditor1.CharacterWidth
        h = FntCharEditor1.CharacterHeight

        ' The paste takes the current glyph's length and width and height, not the copied glyph's.
        ' A shorter cache leaves the remaining pixels off, and any extra bytes are ignored.
        newchar = New Byte(FntCharEditor1.CharacterData.Length - 1) {}
        Array.Copy(FontProcessing.CopyCharData, newchar, Math.Min(newchar.Length, FontProcessing.CopyCharData.Length))

        ' The glyph is reloaded with the current width and height, so a paste never changes the
        ' glyph's size.
        Me.FntCharEditor1.Reset(w, h, newchar, True)

    End Sub

    ''' <summary>
    ''' Dispatch compares lowercased control names. A renamed button falls through the Select and
    ''' does nothing.
    ''' </summary>
    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.Name.ToLower
            Case "btnClear".ToLower
                Me.FntCharEditor1.Clear()
            Case "btnFlipV".ToLower
                Me.FntCharEditor1.FlipVertical()
            Case "btnFlipH".ToLower
                Me.FntCharEditor1.FlipHorizontal()
            Case "btnInsCol".ToLower
                Me.FntCharEditor1.InsertColumn()
            Case "btnDelCol".ToLower
                Me.FntCharEditor1.DeleteColumn()
            Case "btnInsRow".ToLower
                Me.FntCharEditor1.InsertRow()
            Case "btnDelRow".ToLower
                Me.FntCharEditor1.DeleteRow()
            Case "btnUndo".ToLower
                Me.FntCharEditor1.Undo()
            Case "btnRedo".ToLower
                Me.FntCharEditor1.Redo()

        End Select
    End Sub
    ''' <summary>
    ''' Raised by the editor whenever its undo or redo stack changes. Each button is enabled only
    ''' while its stack is non-empty.
    ''' </summary>
    Private Sub StackChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FntCharEditor1.UndoReDoStacksChanged
        If Me.FntCharEditor1.UndoStack.Count > 0 Then
            Me.btnUndo.Enabled = True
        Else
            Me.btnUndo.Enabled = False
        End If
        If Me.FntCharEditor1.RedoStack.Count > 0 Then
            Me.btnRedo.Enabled = True
        Else
            Me.btnRedo.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Keeps exactly one tool in lstTool checked and passes the chosen tool to the editor.
    ''' Unchecking the others fires this handler again with checked False, and that call does
    ''' nothing.
    ''' </summary>
    Private Sub Tool_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles rPenTool.CheckedChanged, rRectTool.CheckedChanged, rLineTool.CheckedChanged

        Dim tmpindex As Integer
        If sender.checked Then ' changed to true, now unchecks all others
            For tmpindex = 0 To Me.lstTool.Count - 1
                If Me.lstTool(tmpindex).Equals(sender) Then
                    Me.lstTool(tmpindex).Checked = True 'one option stays enabled
                    ' The tool number comes from the OrgTag of the BtnImgs object stored in the
                    ' sender's Tag. The editor is only assigned when the number differs.
                    If Me.FntCharEditor1.DrawingTool _
                                         <> CInt(CType(sender.tag, InterfaceRoutines.BtnImgs).OrgTag) Then

                        Me.FntCharEditor1.DrawingTool = CInt(CType(sender.tag, InterfaceRoutines.BtnImgs).OrgTag)
                    End If
                Else
                    Me.lstTool(tmpindex).Checked = False
                End If

            Next
        End If

    End Sub

End Class
