' Main window of a bitmap font tool with three modes: Convert, which turns a font image into a
' font file, and Preview and Edit. Each mode button sets FontProcessing.ToolMode and then calls
' ModeSettings to show the matching panels and buttons. Font data lives in FontProcessing's shared
' state (EditlstChars, EditFontData, EditFontNumChars, EditFontWidth, EditFontHeight,
' EditEncoding, History). ProcessPreview is given the current file, and the add, remove and save
' handlers change that state and write it back with SaveFont. After most changes the handlers
' re-run btnPreview_Click, which redraws pPreview and swaps the width, height and count inputs for
' yellow labels. User choices go to My.Settings and are saved from the handlers as they happen;
' the form also draws its own background, has its own caption buttons and can be dragged with the
' left mouse button.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports FontTool.FontProcessing

Public Class MainForm
    ''' <summary>
    ''' Created on demand by FontImageSelected in Convert mode to show the source bitmap inside
    ''' pPreview. Preview and Edit modes remove and dispose it and set the field back to Nothing, so
    ''' the next image selection builds a fresh one.
    ''' </summary>
    Private PreviewPictureBox As PictureBox = Nothing
    ''' <summary>
    ''' Status messages all go to pMsg, which the constructor registers with AddPanel. The first
    ''' flag of SendMessage is True only for the exception text shown by SaveAsCurrFont.
    ''' </summary>
    Private oMsgMgr As New FadeMessageQueueManager
    ''' <summary>
    ''' NewFont stores the current output file name here before putting a placeholder name in
    ''' txtFontFile. AbortNewFont writes it back, and CreateNewFont also ends by calling
    ''' AbortNewFont, so the earlier name returns whether the new font is created or abandoned.
    ''' </summary>
    Private FontFileSave As String = "" 'Used to save/restore the existing font file name when creating 
    ''' <summary>
    ''' Holds the negated click point inside the form. Adding it to the screen cursor position keeps
    ''' the grabbed point under the cursor: a click at (120, 15) stores (-120, -15), and a cursor at
    ''' screen (500, 300) then puts the form at (380, 285).
    ''' </summary>
    Private mouseOffset As Point
    Private mouseOffset2 As Point
    ''' <summary>
    ''' True from a left press on the form until mouse up, mouse leave or Escape; Me_MouseMove moves
    ''' the window only while it is set.
    ''' </summary>
    Private bMoving As Boolean = False
    Private bMoving2 As Boolean = False

    ''' <summary>
    ''' Styles the buttons, wires every handler not declared with Handles, and lays out the
    ''' overlapping panels so that ModeSettings only needs to toggle visibility.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Each call passes a base colour and a lighter colour of the same hue. Blue is used for
        ' navigation, green for convert and save, red for quit and abort, and grey for the two
        ' mode buttons not selected at start. ModeSettings recolours the three mode buttons
        ' whenever the mode changes.
        InterfaceRoutines.UpdateButton(btnCloseForm, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnMinimizeForm, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnFullScreen, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnConvert, Color.FromArgb(255, 50, 196, 50), Color.FromArgb(255, 96, 255, 96))
        InterfaceRoutines.UpdateButton(btnPreview, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnQuit, Color.FromArgb(255, 196, 50, 50), Color.FromArgb(255, 255, 96, 96))
        InterfaceRoutines.UpdateButton(btnAbort, Color.FromArgb(255, 196, 50, 50), Color.FromArgb(255, 255, 96, 96))
        InterfaceRoutines.UpdateButton(btnNewFont, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnCreate, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnReset, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnEditFont, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnSaveFont, Color.FromArgb(255, 50, 196, 50), Color.FromArgb(255, 96, 255, 96))
        InterfaceRoutines.UpdateButton(btnSaveAsFont, Color.FromArgb(255, 50, 196, 50), Color.FromArgb(255, 96, 255, 96))
        InterfaceRoutines.UpdateButton(btnSelConvert, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
        InterfaceRoutines.UpdateButton(btnSelPreview, Color.FromArgb(255, 50, 50, 50), Color.FromArgb(255, 96, 96, 96))
        InterfaceRoutines.UpdateButton(btnSelEdit, Color.FromArgb(255, 50, 50, 50), Color.FromArgb(255, 96, 96, 96))
        ' Activated fires on every return to the form, so the background and encoding selection
        ' are rebuilt each time, not just once.
        AddHandler Me.Activated, AddressOf Form_Activated
        AddHandler btnQuit.Click, AddressOf btnQuit_Click
        AddHandler btnNewFont.Click, AddressOf NewFont
        AddHandler btnFullScreen.Click, AddressOf btnFullScreen_Click
        AddHandler btnCloseForm.Click, AddressOf btnCloseForm_Click
        AddHandler btnMinimizeForm.Click, AddressOf btnMinimizeForm_Click
        AddHandler btnSelConvert.Click, AddressOf SelectConvert
        AddHandler btnSelPreview.Click, AddressOf SelectPreview
        AddHandler btnSelEdit.Click, AddressOf SelectEdit
        ' Edit Font and Preview share one handler, so editing loads the font into pPreview exactly
        ' as previewing does.
        AddHandler btnEditFont.Click, AddressOf btnPreview_Click
        AddHandler btnAbort.Click, AddressOf AbortNewFont
        AddHandler btnCreate.Click, AddressOf CreateNewFont
        AddHandler btnSaveFont.Click, AddressOf SaveCurrFont
        AddHandler btnSaveAsFont.Click, AddressOf SaveAsCurrFont
        AddHandler btnReset.Click, AddressOf ResetSettings
        AddHandler btnAddChars.Click, AddressOf AddChars_Click
        AddHandler btnRemoveChars.Click, AddressOf RemoveChars_Click
        AddHandler btnConvert.Click, AddressOf btnConvert_Click
        AddHandler btnPreview.Click, AddressOf btnPreview_Click
        ' Only the image selector derives other values; the remaining fields just persist settings
        ' through PropertyChanged.
        AddHandler txtFontImage.FileSelected, AddressOf FontImageSelected
        AddHandler txtFontFile.FileSelected, AddressOf PropertyChanged
        AddHandler txtFontPreview.FileSelected, AddressOf PropertyChanged
        AddHandler txtWidth.ValueChanged, AddressOf PropertyChanged
        AddHandler txtHeight.ValueChanged, AddressOf PropertyChanged
        AddHandler txtCharCount.ValueChanged, AddressOf PropertyChanged
        AddHandler txtForeColor.TextChanged, AddressOf PropertyChanged
        AddHandler txtBackColor.TextChanged, AddressOf PropertyChanged
        ' The preview panels sit exactly on top of the convert panels, and only one set is visible
        ' in any mode.
        pPreviewFontFile.Location = pFontFile.Location
        pPreviewProperties.Location = pFontProperties.Location
        pPreviewFontFile.Visible = False
        pPreviewProperties.Visible = False
        ' Moves the label and preview area up by the combined height of the two hidden preview
        ' panels and grows the preview by the same amount, so its bottom edge stays put. With
        ' panel heights of 60 and 40, Top drops by 100 and Height gains 100.
        lblPreviewFont.Top -= (pPreviewProperties.Height + pPreviewFontFile.Height)
        pPreview.Top -= (pPreviewProperties.Height + pPreviewFontFile.Height)
        pPreview.Height += (pPreviewProperties.Height + pPreviewFontFile.Height)
        btnFullScreen.Enabled = False
        ' pMsg covers the same rectangle as pFontProperties. Later code picks which one shows with
        ' BringToFront and SendToBack.
        pMsg.Location = pFontProperties.Location
        pMsg.Size = pFontProperties.Size
        pMsg.Padding = New Padding(50, 10, 0, 0)
        oMsgMgr.AddPanel(pMsg)
        ' Puts the encoding selector on the same row as lblPreviewFont, 4 pixels higher and 40 to
        ' the right, and brings it and its label forward so they draw over the preview area.
        selEncoding.Top = lblPreviewFont.Top - 4
        selEncoding.Left += 40
        lblEncoding.Left += 40
        selEncoding.Width += 100
        lblEncoding.Top = selEncoding.Top
        selEncoding.BringToFront()
        lblEncoding.BringToFront()
        ' The items are EncodingInfo objects, which SetEncoding and selEncodingChanged cast back
        ' to read CodePage.
        selEncoding.DataSource = System.Text.Encoding.GetEncodings()
        selEncoding.DisplayMember = "DisplayName"
        ' Attached only after the data source is bound, so selection changes caused by the binding
        ' itself do not reach the handler or overwrite the stored code page.
        AddHandler selEncoding.SelectedIndexChanged, AddressOf selEncodingChanged
        ' The press is wired here, while move, release, leave and key handling use Handles
        ' clauses; together they form the window drag.
        AddHandler Me.MouseDown, AddressOf Me_MouseDown
    End Sub

    ''' <summary>
    ''' Searches the items in order for the first one with the given code page. It sets EditEncoding
    ''' and selects that row, which also raises selEncodingChanged and stores the same code page
    ''' again. When no item matches, both the selection and the encoding stay as they were.
    ''' </summary>
    Public Sub SetEncoding(ByVal codepage As Integer)
        For i As Integer = 0 To selEncoding.Items.Count - 1
            If CType(selEncoding.Items(i), System.Text.EncodingInfo).CodePage = codepage Then
                FontProcessing.EditEncoding = CType(selEncoding.Items(i), System.Text.EncodingInfo).GetEncoding
                selEncoding.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' SelectedIndex is -1 when nothing is selected, and then nothing is stored. Otherwise the code
    ''' page is saved at once and becomes the encoding used for editing.
    ''' </summary>
    Private Sub selEncodingChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If selEncoding.SelectedIndex <> -1 Then
            Dim info As System.Text.EncodingInfo
            info = selEncoding.Items(selEncoding.SelectedIndex)
            My.Settings.CodePage = info.CodePage
            My.Settings.Save()
            FontProcessing.EditEncoding = info.GetEncoding
        End If
    End Sub
    ''' <summary>
    ''' Saves My.Settings on every file selection, size, count or colour change, so those values
    ''' persist before the program ends.
    ''' </summary>
    Private Sub PropertyChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Reload replaces any in-memory settings with the stored values before anything reads them.
    ''' The caption buttons are brought to the front after DrawForm so they stay above what it
    ''' draws.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Application.SaveMySettingsOnExit = True
        My.Settings.Reload()
        InterfaceRoutines.DrawForm(Me, 30)
        btnFullScreen.BringToFront()
        btnMinimizeForm.BringToFront()
        btnCloseForm.BringToFront()
        ' Save As needs an existing file to copy from, the same rule txtFontPreview_TextChanged
        ' applies whenever the path changes.
        If System.IO.File.Exists(txtFontPreview.Text) Then
            btnSaveAsFont.Enabled = True
        Else
            btnSaveAsFont.Enabled = False
        End If
        ' Called directly with no sender so the restored image path fills in the output file name
        ' and, in Convert mode, shows the bitmap.
        FontImageSelected(Nothing, EventArgs.Empty)

        'Fix the default custom colors to only add the EGA 16 Pallette
        ColorDialog1.CustomColors = New Integer() {toRGB(Color.FromArgb(255, 0, 0, 0)), _
                                                   toRGB(Color.FromArgb(255, 0, 0, 170)), _
                                                   toRGB(Color.FromArgb(255, 0, 170, 0)), _
                                                   toRGB(Color.FromArgb(255, 0, 170, 170)), _
                                                   toRGB(Color.FromArgb(255, 170, 0, 0)), _
                                                   toRGB(Color.FromArgb(255, 170, 0, 170)), _
                                                   toRGB(Color.FromArgb(255, 170, 85, 0)), _
                                                   toRGB(Color.FromArgb(255, 170, 170, 170)), _
                                                   toRGB(Color.FromArgb(255, 85, 85, 85)), _
                                                   toRGB(Color.FromArgb(255, 85, 85, 255)), _
                                                   toRGB(Color.FromArgb(255, 85, 255, 85)), _
                                                   toRGB(Color.FromArgb(255, 85, 255, 255)), _
                                                   toRGB(Color.FromArgb(255, 255, 85, 85)), _
                                                   toRGB(Color.FromArgb(255, 255, 85, 255)), _
                                                   toRGB(Color.FromArgb(255, 255, 255, 85)), _
                                                   toRGB(Color.FromArgb(255, 255, 255, 255))}
        'Fix the default open/save dialog box location
        txtFontImage.InitialDirectory = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "FontTool\Fonts\Bitmaps")
        ' Both font-file selectors start in the same Fnt folder under common application data, and
        ' the image selector starts in the sibling Bitmaps folder.
        txtFontFile.InitialDirectory = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "FontTool\Fonts\Fnt")
        txtFontPreview.InitialDirectory = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "FontTool\Fonts\Fnt")

        'Add an extra label for each control so we can use it for label display mode
        AddReplacementLabel(pFontProperties, txtWidth)
        ' The added labels are named labelWidth, labelHeight and labelCharCount, which every later
        ' ControlByName lookup depends on.
        AddReplacementLabel(pFontProperties, txtHeight)
        AddReplacementLabel(pFontProperties, txtCharCount)
    End Sub
    ''' <summary>
    ''' Does nothing while minimized and hides the full-screen button while maximized. The new
    ''' gradient image is assigned before the old one is disposed, so the form never holds a
    ''' disposed background. Re-applying the stored code page keeps the selector in step with
    ''' settings.
    ''' </summary>
    Friend Sub Form_Activated(ByVal Sender As Object, ByVal e As System.EventArgs)
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If Me.WindowState = FormWindowState.Maximized Then btnFullScreen.Visible = False Else btnFullScreen.Visible = True
        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = InterfaceRoutines.CreateBGImageForControl(Me, Color.FromArgb(240, 10, 10, 50), Color.FromArgb(240, 80, 80, 180), LinearGradientMode.Vertical, 0, 1)
        If oldImage IsNot Nothing Then oldImage.Dispose()

        Me.BackgroundImageLayout = ImageLayout.Stretch
        DrawForm(Me, 30)
        SetEncoding(My.Settings.CodePage)
    End Sub

    ''' <summary>
    ''' Returns True when any character of the first array also appears in the second, and False
    ''' when either array is empty. Exit For leaves only the inner loop, but once found the result
    ''' stays True. For example, {'&lt;'} against "C:\a&lt;b" gives True.
    ''' </summary>
    Private Function ArrayInArray(ByVal carray1() As Char, ByVal carray2() As Char) As Boolean
        If carray1.Length = 0 Or carray2.Length = 0 Then Return False
        Dim bRetVal As Boolean = False
        For i As Integer = 0 To carray1.Length - 1
            For j As Integer = 0 To carray2.Length - 1
                If carray1(i) = carray2(j) Then
                    'INVALID FILE CHARS 
                    bRetVal = True
                    Exit For
                End If
            Next
        Next
        Return bRetVal
    End Function

    ''' <summary>
    ''' Saves only when edit data is loaded and the full path contains no invalid path character;
    ''' otherwise it does nothing and shows no message.
    ''' </summary>
    Private Sub SaveCurrFont(ByVal sender As Object, ByVal e As System.EventArgs)
        If FontProcessing.EditFontData.Count > 0 Then
            If Not ArrayInArray(IO.Path.GetInvalidPathChars, IO.Path.GetFullPath(txtFontPreview.Text).ToCharArray) Then
                FontProcessing.SaveFont(txtFontPreview.Text)
                oMsgMgr.SendMessage(pMsg, "Font Saved at '" & txtFontPreview.Text & "'", False, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empties the edit history, then reruns the preview handler for the current path when one is
    ''' set, so the display is rebuilt from that path.
    ''' </summary>
    Private Sub ResetSettings(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FontProcessing.History.Clear()
        If txtFontPreview.Text <> "" Then btnPreview_Click(btnPreview, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Asks how many blank characters to append, defaulting to 64, and takes the absolute value so
    ''' -10 adds 10. Non-numeric input does nothing. After appending, the font is saved to the
    ''' current path and the preview is reloaded.
    ''' </summary>
    Private Sub AddChars_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim iNumChars As Integer = 64

        Dim sNumChars As String = InputBox("Number of Characters to Add:", "Add Characters to Font", iNumChars)

        If IsNumeric(sNumChars) Then
            iNumChars = Math.Abs(CInt(sNumChars))
            For x As Integer = 1 To iNumChars
                ' Each new character gets a zeroed Height by Width/8 array for EditlstChars, one
                ' byte per eight pixel columns, and a Width*Height array for EditFontData, one
                ' byte per pixel. For an 8x16 font that is 16 and 128 bytes, and both lists grow
                ' together so their indexes stay aligned.
                Dim BMP(EditFontHeight - 1, (EditFontWidth / 8) - 1) As Byte
                For j As Integer = 0 To EditFontHeight - 1
                    For i As Integer = 0 To (EditFontWidth / 8) - 1
                        BMP(j, i) = 0
                    Next
                Next
                Dim tBMP(EditFontWidth * EditFontHeight - 1) As Byte
                FontProcessing.EditlstChars.Add(BMP)
                FontProcessing.EditFontData.Add(tBMP)
            Next

            ' The count is raised once by the total, matching the number of entries just added to
            ' each list.
            FontProcessing.EditFontNumChars += iNumChars

            ControlByName("labelCharCount", pFontProperties, 3).Text = EditFontNumChars

            txtCharCount.Value = New Decimal(EditFontNumChars)
            ' The change is written straight to the file, with no separate save step.
            FontProcessing.SaveFont(txtFontPreview.Text)
            MsgBox(iNumChars & " characters added successfully.", , "Chars Added")

            btnPreview_Click(btnPreview, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Runs the removal dialog and, on OK, removes the same slice from EditlstChars and
    ''' EditFontData so their indexes stay aligned. It also lowers EditFontNumChars, updates the
    ''' label and input, saves the file and reloads the preview. CInt throws on text that is not a
    ''' number.
    ''' </summary>
    Private Sub RemoveChars_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmRemoveChars

        f.lblNumChars.Text = FontProcessing.EditFontNumChars

        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim iNumRemoved As Integer = 0
            If f.rRange.Checked Then
                ' From is 1-based. From 10 and To 20 gives RemoveRange(9, 10), which removes the
                ' characters numbered 10 to 19.
                Dim delta As Integer = CInt(f.txtTo.Text) - CInt(f.txtFrom.Text)
                FontProcessing.EditlstChars.RemoveRange(CInt(f.txtFrom.Text) - 1, delta)
                FontProcessing.EditFontData.RemoveRange(CInt(f.txtFrom.Text) - 1, delta)
                FontProcessing.EditFontNumChars -= delta
                ControlByName("labelCharCount", pFontProperties, 3).Text = EditFontNumChars
                txtCharCount.Value = New Decimal(EditFontNumChars)
                iNumRemoved = delta
            ElseIf f.rStart.Checked Then
                ' Removes the first N characters, where N is taken from txtFirst.
                FontProcessing.EditlstChars.RemoveRange(0, CInt(f.txtFirst.Text))
                FontProcessing.EditFontData.RemoveRange(0, CInt(f.txtFirst.Text))
                FontProcessing.EditFontNumChars -= CInt(f.txtFirst.Text)
                ControlByName("labelCharCount", pFontProperties, 3).Text = EditFontNumChars
                txtCharCount.Value = New Decimal(EditFontNumChars)
                iNumRemoved = CInt(f.txtFirst.Text)
            ElseIf f.rEnd.Checked Then
                ' Removes the last N characters, starting at Count - N; with 256 characters and N
                ' = 16 that is index 240 onward.
                FontProcessing.EditlstChars.RemoveRange(EditlstChars.Count - CInt(f.txtLast.Text), CInt(f.txtLast.Text))
                FontProcessing.EditFontData.RemoveRange(EditFontData.Count - CInt(f.txtLast.Text), CInt(f.txtLast.Text))
                FontProcessing.EditFontNumChars -= CInt(f.txtLast.Text)
                ControlByName("labelCharCount", pFontProperties, 3).Text = EditFontNumChars
                txtCharCount.Value = New Decimal(EditFontNumChars)
                iNumRemoved = CInt(f.txtLast.Text)
            End If
            ' Runs after any OK, even when no option was checked; in that case zero characters are
            ' reported and the file is simply rewritten.
            FontProcessing.SaveFont(txtFontPreview.Text)
            MsgBox(iNumRemoved & " Characters Removed.", , "Chararacters Removed")
            btnPreview_Click(btnPreview, EventArgs.Empty)
        End If
        ' Disposed whether the dialog was accepted or cancelled.
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Offers the current path as the default name. When that file exists and the chosen name
    ''' differs, the file is copied to the new name and the path switches to it. Loaded edit data is
    ''' then written to whatever txtFontPreview holds.
    ''' </summary>
    Private Sub SaveAsCurrFont(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not ArrayInArray(IO.Path.GetInvalidPathChars, IO.Path.GetFullPath(txtFontPreview.Text).ToCharArray) Then

            SaveFileDialog1.FileName = txtFontPreview.Text
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim sFileName As String = SaveFileDialog1.FileName
                ' Compared in lower case, so a name that differs only in case counts as the same
                ' file and is not copied onto itself.
                If IO.File.Exists(txtFontPreview.Text) And txtFontPreview.Text.ToLower <> sFileName.ToLower Then
                    Try
                        ' File.Copy without an overwrite flag fails when the target exists, so any
                        ' existing target is deleted first.
                        If IO.File.Exists(sFileName) Then IO.File.Delete(sFileName)
                        IO.File.Copy(txtFontPreview.Text, sFileName)
                        ' Changing the text raises txtFontPreview_TextChanged, which reloads the
                        ' preview from the copy while the file panel is visible. If the copy
                        ' throws, the error is shown and nothing is saved.
                        txtFontPreview.Text = sFileName
                    Catch ex As Exception
                        oMsgMgr.SendMessage(pMsg, ex.Message, True, True)
                        Exit Sub
                    End Try
                End If
                ' With no edit data loaded, the copied file stands as it is and only the message
                ' is shown.
                If FontProcessing.EditFontData.Count > 0 Then
                    FontProcessing.SaveFont(txtFontPreview.Text)
                End If
                oMsgMgr.SendMessage(pMsg, "Font Saved at '" & txtFontPreview.Text & "'", False, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates an empty font only when width, height and count are all positive and the width is a
    ''' multiple of 8. A width of 12 gives 12 Mod 8 = 4 and is rejected; 16 passes.
    ''' </summary>
    Private Sub CreateNewFont(ByVal Sender As Object, ByVal e As System.EventArgs)
        If txtWidth.Value > 0 And txtHeight.Value > 0 And txtCharCount.Value > 0 Then
            If txtWidth.Value Mod 8 <> 0 Then
                MsgBox("Font width must be a multiple of 8 (8, 16, 24, 32 etc.)", MsgBoxStyle.Exclamation, "Invalid Font Width")
                txtWidth.Focus()
                Exit Sub
            End If
            If Not ArrayInArray(IO.Path.GetInvalidPathChars, IO.Path.GetFullPath(txtFontFile.Text).ToCharArray) Then
                FontProcessing.CreateEmptyFont(txtWidth.Value, txtHeight.Value, txtCharCount.Value, txtFontFile.Text)
                ' This raises txtFontPreview_TextChanged, but pPreviewFontFile is hidden while the
                ' new-font panel is open, so the handler only updates Save As. AbortNewFont then
                ' restores the panels and previews the new file.
                txtFontPreview.Text = IO.Path.GetFullPath(txtFontFile.Text)
                AbortNewFont(Nothing, EventArgs.Empty)
                ' AbortNewFont may have sent pMsg behind the properties panel, so it is raised
                ' again for the creation message to be seen.
                pMsg.BringToFront()
                oMsgMgr.SendMessage(pMsg, "Font '" & txtFontPreview.Text & "' created.", False, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a hidden bold yellow label with the same place, size and text as the control, named
    ''' by replacing "txt" with "label" in the control's name. Callers show it and set its text when
    ''' a loaded font's fixed size is displayed.
    ''' </summary>
    Private Sub AddReplacementLabel(ByVal p As Panel, ByVal c As Control)
        Dim l As New Label
        l.Name = c.Name.Replace("txt", "label")
        l.AutoSize = False
        l.BackColor = Color.Transparent
        l.ForeColor = Color.Yellow
        l.TextAlign = ContentAlignment.MiddleCenter
        l.Font = New Font(c.Font.FontFamily, c.Font.Size, FontStyle.Bold, c.Font.Unit)
        p.Controls.Add(l)
        l.Location = c.Location
        l.Visible = False
        l.Size = c.Size
        l.Text = c.Text
    End Sub

    ''' <summary>
    ''' Undoes the layout of NewFont, restores the saved output file name and previews the current
    ''' font file. Shows the size labels when the font has characters; otherwise it hides the
    ''' properties panel.
    ''' </summary>
    Private Sub AbortNewFont(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.pFontFile.Visible = False
        Me.txtFontFile.Text = Me.FontFileSave
        Me.btnEditFont.Enabled = True
        Me.btnNewFont.Enabled = True
        Me.btnSelConvert.Enabled = True
        Me.btnSelPreview.Enabled = True
        Me.btnSelEdit.Enabled = True
        Me.pPreviewFontFile.Visible = True
        btnCreate.Visible = False
        btnAbort.Visible = False
        FontProcessing.ProcessPreview(pPreview, txtFontPreview.Text, txtForeColor.Text, txtBackColor.Text)
        ' A positive count shows the width, height and count as labels in place of the numeric
        ' inputs; zero hides the whole properties panel.
        If FontProcessing.EditFontNumChars > 0 Then
            txtWidth.Visible = False
            txtHeight.Visible = False
            txtCharCount.Visible = False

            ControlByName("labelWidth", pFontProperties, 3).Visible = True
            ControlByName("labelHeight", pFontProperties, 3).Visible = True
            ControlByName("labelCharCount", pFontProperties, 3).Visible = True

            ControlByName("labelWidth", pFontProperties, 3).Text = FontProcessing.EditFontWidth
            ControlByName("labelHeight", pFontProperties, 3).Text = FontProcessing.EditFontHeight
            ControlByName("labelCharCount", pFontProperties, 3).Text = FontProcessing.EditFontNumChars
            pFontProperties.Visible = True
            ' pMsg shares this rectangle, so it goes behind for the properties to show.
            pMsg.SendToBack()
            pFontProperties.Refresh()
        Else
            pFontProperties.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Switches to entering a new font: the properties become editable inputs, a placeholder file
    ''' name replaces the saved one, and the mode and edit buttons are disabled so only Create or
    ''' Abort can leave this state.
    ''' </summary>
    Private Sub NewFont(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtWidth.Visible = True
        txtHeight.Visible = True
        txtCharCount.Visible = True

        ControlByName("labelWidth", pFontProperties, 3).Visible = False
        ControlByName("labelHeight", pFontProperties, 3).Visible = False
        ControlByName("labelCharCount", pFontProperties, 3).Visible = False
        pFontProperties.Visible = True

        pFontFile.Visible = True
        FontFileSave = txtFontFile.Text
        txtFontFile.Text = "NEW_FONT_FILE.FNT"
        btnConvert.Visible = False
        btnEditFont.Enabled = False
        btnNewFont.Enabled = False
        btnSelConvert.Enabled = False
        btnSelPreview.Enabled = False
        btnSelEdit.Enabled = False
        pPreviewFontFile.Visible = False
        btnCreate.Visible = True
        btnCreate.BringToFront()
        btnAbort.Visible = True
        btnAbort.BringToFront()
        ' An empty path leaves the preview area without a font while the new font is being
        ' defined.
        FontProcessing.ProcessPreview(pPreview, "", txtForeColor.Text, txtBackColor.Text)
        pMsg.SendToBack()
    End Sub

    ''' <summary>
    ''' Each mode button sets the shared mode, lets ModeSettings apply its layout and stores
    ''' settings right away.
    ''' </summary>
    Private Sub SelectEdit(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FontProcessing.ToolMode = FontProcessing.eToolMode.Edit
        ModeSettings()
        My.Settings.Save()
    End Sub

    Private Sub SelectConvert(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FontProcessing.ToolMode = FontProcessing.eToolMode.Convert
        ModeSettings()
        My.Settings.Save()
    End Sub

    Private Sub SelectPreview(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FontProcessing.ToolMode = FontProcessing.eToolMode.Preview
        ModeSettings()
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Saves settings first, then hands the image path, output path, glyph size and character count
    ''' to ConvertFont.
    ''' </summary>
    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.Save()
        FontProcessing.ConvertFont(txtFontImage.Text, txtFontFile.Text, txtWidth.Value, txtHeight.Value, txtCharCount.Value)
    End Sub

    ''' <summary>
    ''' Shared by Preview, Edit Font, Reset, add, remove and the path TextChanged handler. It
    ''' redraws pPreview from the current path and then shows fixed size labels, or hides the
    ''' properties panel when the count is zero.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.Save()
        FontProcessing.ProcessPreview(pPreview, txtFontPreview.Text, txtForeColor.Text, txtBackColor.Text)
        If FontProcessing.EditFontNumChars > 0 Then
            txtWidth.Visible = False
            txtHeight.Visible = False
            txtCharCount.Visible = False

            ControlByName("labelWidth", pFontProperties, 3).Visible = True
            ControlByName("labelHeight", pFontProperties, 3).Visible = True
            ControlByName("labelCharCount", pFontProperties, 3).Visible = True

            ControlByName("labelWidth", pFontProperties, 3).Text = FontProcessing.EditFontWidth
            ControlByName("labelHeight", pFontProperties, 3).Text = FontProcessing.EditFontHeight
            ControlByName("labelCharCount", pFontProperties, 3).Text = FontProcessing.EditFontNumChars
            btnConvert.Visible = False
            pFontProperties.Visible = True
            pMsg.SendToBack()
            pFontProperties.Refresh()
        Else
            pFontProperties.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each case is guarded by a control that is visible only in that mode: pFontFile for Convert,
    ''' pPreviewProperties for Preview and btnNewFont for Edit. Choosing the mode already shown
    ''' therefore changes nothing.
    ''' </summary>
    Private Sub ModeSettings()
        Select Case FontProcessing.ToolMode
            Case FontProcessing.eToolMode.Convert
                If Not pFontFile.Visible Then
                    pFontFile.Visible = True
                    pFontImage.Visible = True
                    pFontProperties.Visible = True

                    Me.txtWidth.Visible = True
                    Me.txtHeight.Visible = True
                    Me.txtCharCount.Visible = True

                    ControlByName("labelWidth", pFontProperties, 3).Visible = False
                    ControlByName("labelHeight", pFontProperties, 3).Visible = False
                    ControlByName("labelCharCount", pFontProperties, 3).Visible = False

                    pPreviewProperties.Visible = False
                    pPreviewFontFile.Visible = False
                    ' The selected mode button gets the blue colours and a border of 2; the other
                    ' two get grey colours and no border.
                    UpdateButton(btnSelConvert, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
                    UpdateButton(btnSelPreview, Color.FromArgb(255, 50, 50, 50), Color.FromArgb(255, 96, 96, 96))
                    UpdateButton(btnSelEdit, Color.FromArgb(255, 50, 50, 50), Color.FromArgb(255, 96, 96, 96))
                    btnSelConvert.FlatAppearance.BorderSize = 2
                    btnSelPreview.FlatAppearance.BorderSize = 0
                    btnSelEdit.FlatAppearance.BorderSize = 0
                    lblPreviewFont.Text = "Preview Font"
                    btnNewFont.Visible = False
                    btnEditFont.Visible = False
                    btnSaveFont.Visible = False
                    btnSaveAsFont.Visible = False
                    btnRemoveChars.Visible = False
                    btnAddChars.Visible = False
                    btnReset.Visible = False
                    btnConvert.Visible = True
                    pMsg.Visible = False
                    selEncoding.Visible = False
                    lblEncoding.Visible = False
                    pPreview.Controls.Clear()
                    FontImageSelected(Nothing, EventArgs.Empty)
                End If
            Case FontProcessing.eToolMode.Preview
                If Not pPreviewProperties.Visible Then
                    pFontFile.Visible = False
                    pFontImage.Visible = False
                    pFontProperties.Visible = False
                    pPreviewProperties.Visible = True
                    pPreviewFontFile.Visible = True

                    UpdateButton(btnSelConvert, Color.FromArgb(255, 50, 50, 50), Color.FromArgb(255, 96, 96, 96))
                    UpdateButton(btnSelPreview, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
                    UpdateButton(btnSelEdit, Color.FromArgb(255, 50, 50, 50), Color.FromArgb(255, 96, 96, 96))
                    btnSelConvert.FlatAppearance.BorderSize = 0
                    btnSelPreview.FlatAppearance.BorderSize = 2
                    btnSelEdit.FlatAppearance.BorderSize = 0
                    btnNewFont.Visible = False
                    btnEditFont.Visible = False
                    btnSaveFont.Visible = False
                    btnSaveAsFont.Visible = False
                    btnReset.Visible = True
                    btnRemoveChars.Visible = False
                    btnAddChars.Visible = False
                    pMsg.Visible = False
                    selEncoding.Visible = False
                    lblEncoding.Visible = False

                    txtFontPreview.LabelText = "Preview Font File:"
                    lblPreviewFont.Text = "Preview Font"

                    'Clean up the preview field
                    Try
                        ' When no picture box exists, its first use throws and the exception is ignored.
                        ' Either way the field ends as Nothing.
                        pPreview.Controls.Remove(PreviewPictureBox)
                        If PreviewPictureBox.Image IsNot Nothing Then PreviewPictureBox.Image.Dispose()
                        PreviewPictureBox.Dispose()
                        PreviewPictureBox = Nothing
                    Catch ex As Exception
                    End Try
                    ' With a font loaded, it is redrawn and its size shown as labels, as in
                    ' btnPreview_Click; otherwise the properties panel is hidden.
                    If FontProcessing.EditFontNumChars <> 0 Then
                        FontProcessing.ProcessPreview(pPreview, txtFontPreview.Text, txtForeColor.Text, txtBackColor.Text)
                        txtWidth.Visible = False
                        txtHeight.Visible = False
                        txtCharCount.Visible = False

                        ControlByName("labelWidth", pFontProperties, 3).Visible = True
                        ControlByName("labelHeight", pFontProperties, 3).Visible = True
                        ControlByName("labelCharCount", pFontProperties, 3).Visible = True

                        ControlByName("labelWidth", pFontProperties, 3).Text = FontProcessing.EditFontWidth
                        ControlByName("labelHeight", pFontProperties, 3).Text = FontProcessing.EditFontHeight
                        ControlByName("labelCharCount", pFontProperties, 3).Text = FontProcessing.EditFontNumChars
                        btnConvert.Visible = False
                        pFontProperties.Visible = True
                        pMsg.SendToBack()
                        pFontProperties.Refresh()
                    Else
                        pFontProperties.Visible = False
                    End If
                End If
            Case FontProcessing.eToolMode.Edit
                ' Entering Edit shows every edit button, but Save, Add and Remove start disabled.
                If Not btnNewFont.Visible Then
                    btnNewFont.Visible = True
                    btnEditFont.Visible = True
                    btnSaveFont.Visible = True
                    btnSaveAsFont.Visible = True
                    btnRemoveChars.Visible = True
                    btnAddChars.Visible = True
                    btnReset.Visible = True
                    btnSaveFont.Enabled = False
                    btnRemoveChars.Enabled = False
                    btnAddChars.Enabled = False
                    pFontFile.Visible = False
                    pFontImage.Visible = False
                    pPreviewProperties.Visible = False
                    pPreviewFontFile.Visible = True

                    UpdateButton(btnSelConvert, Color.FromArgb(255, 50, 50, 50), Color.FromArgb(255, 96, 96, 96))
                    UpdateButton(btnSelPreview, Color.FromArgb(255, 50, 50, 50), Color.FromArgb(255, 96, 96, 96))
                    UpdateButton(btnSelEdit, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))
                    btnSelConvert.FlatAppearance.BorderSize = 0
                    btnSelPreview.FlatAppearance.BorderSize = 0
                    btnSelEdit.FlatAppearance.BorderSize = 2

                    ' The message panel shows only in Edit mode, where the save and create
                    ' messages are sent.
                    pMsg.Visible = True
                    txtFontPreview.LabelText = "Edit Font File:"
                    lblPreviewFont.Text = "Edit Font"

                    ' Same cleanup as in Preview mode: any errors are ignored and the field ends
                    ' as Nothing.
                    Try
                        pPreview.Controls.Remove(PreviewPictureBox)
                        If PreviewPictureBox.Image IsNot Nothing Then PreviewPictureBox.Image.Dispose()
                        PreviewPictureBox.Dispose()
                        PreviewPictureBox = Nothing
                    Catch ex As Exception
                    End Try

                    ' The encoding selector appears only in Edit mode, since it sets EditEncoding.
                    selEncoding.Visible = True
                    lblEncoding.Visible = True

                    If FontProcessing.EditFontNumChars <> 0 Then
                        FontProcessing.ProcessPreview(pPreview, txtFontPreview.Text, txtForeColor.Text, txtBackColor.Text)
                        txtWidth.Visible = False
                        txtHeight.Visible = False
                        txtCharCount.Visible = False

                        ControlByName("labelWidth", pFontProperties, 3).Visible = True
                        ControlByName("labelHeight", pFontProperties, 3).Visible = True
                        ControlByName("labelCharCount", pFontProperties, 3).Visible = True

                        ControlByName("labelWidth", pFontProperties, 3).Text = FontProcessing.EditFontWidth
                        ControlByName("labelHeight", pFontProperties, 3).Text = FontProcessing.EditFontHeight
                        ControlByName("labelCharCount", pFontProperties, 3).Text = FontProcessing.EditFontNumChars
                        btnConvert.Visible = False
                        pFontProperties.Visible = True
                        pMsg.SendToBack()
                        pFontProperties.Refresh()
                    Else
                        pFontProperties.Visible = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Saves settings and derives the output path from the image path, keeping its folder and base
    ''' name: C:\img\font8x16.png gives C:\img\font8x16.fnt. In Convert mode, an existing image file
    ''' is then loaded into the preview picture box.
    ''' </summary>
    Private Sub FontImageSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Settings.Save()
        If txtFontImage.Text <> "" Then
            txtFontFile.Text = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(txtFontImage.Text), System.IO.Path.GetFileNameWithoutExtension(txtFontImage.Text) & ".fnt")
        End If
        If txtFontImage.Text <> "" And System.IO.File.Exists(txtFontImage.Text) And ToolMode = eToolMode.Convert Then
            Try
                ' A Bitmap built from a path keeps the file open until it is disposed, which
                ' happens below when the next image replaces it.
                Dim tMap As Bitmap = New Bitmap(txtFontImage.Text)
                If PreviewPictureBox Is Nothing Then
                    PreviewPictureBox = New PictureBox
                    PreviewPictureBox.Name = "PreviewPictureBox"
                    pPreview.Controls.Add(PreviewPictureBox)
                    ' Sits 3 pixels in from the corner and sizes itself to the image, so a large
                    ' bitmap is shown at full size.
                    PreviewPictureBox.Top = 3
                    PreviewPictureBox.Left = 3
                    PreviewPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
                End If
                ' The new image is assigned before the old one is disposed, so the box never shows
                ' a disposed image. A load error is ignored and leaves the previous image in
                ' place.
                Dim oldImage As Image = PreviewPictureBox.Image
                PreviewPictureBox.Image = tMap
                If oldImage IsNot Nothing Then oldImage.Dispose()

            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' End stops the program immediately instead of closing the form through the normal close
    ''' sequence.
    ''' </summary>
    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End
    End Sub

    ''' <summary>
    ''' The caption close button behaves exactly like Quit.
    ''' </summary>
    Friend Sub btnCloseForm_Click(ByVal sender As Object, ByVal e As EventArgs)
        btnQuit_Click(sender, e)
    End Sub

    Friend Sub btnMinimizeForm_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Maximizes, hides the full-screen button and redraws the form at its new size.
    ''' </summary>
    Friend Sub btnFullScreen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.WindowState = FormWindowState.Maximized
        btnFullScreen.Visible = False
        DrawForm(Me, 30)
    End Sub
    ''' <summary>
    ''' Returns to normal size, shows the full-screen button above the other controls and redraws
    ''' the form.
    ''' </summary>
    Friend Sub btnRestore_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.WindowState = FormWindowState.Normal
        btnFullScreen.Visible = True
        btnFullScreen.BringToFront()
        DrawForm(Me, 30)
    End Sub

    ''' <summary>
    ''' Text that is not six hex digits is first reset to AAAAAA. The dialog opens on the parsed
    ''' colour, and on OK each channel is written back as two upper-case hex digits, so R = 10
    ''' becomes "0A". Settings are saved even after Cancel.
    ''' </summary>
    Private Sub btnSelectForeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectForeColor.Click
        If Not FontTool.Bin.BinFunctions.isHex(txtForeColor.Text) Or txtForeColor.Text.Length <> 6 Then txtForeColor.Text = "AAAAAA"
        ' Each pair is parsed as a hex literal: "&h" & "1F" converts to 31.
        ColorDialog1.Color = Color.FromArgb(255, CInt("&h" & txtForeColor.Text.Substring(0, 2)), CInt("&h" & txtForeColor.Text.Substring(2, 2)), CInt("&h" & txtForeColor.Text.Substring(4, 2)))
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtForeColor.Text = Hex(ColorDialog1.Color.R).ToUpper.PadLeft(2, "0") & Hex(ColorDialog1.Color.G).ToUpper.PadLeft(2, "0") & Hex(ColorDialog1.Color.B).ToUpper.PadLeft(2, "0")
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Same steps as the foreground picker, but the fallback colour is 000000.
    ''' </summary>
    Private Sub btnSelectBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectBackColor.Click
        If Not FontTool.Bin.BinFunctions.isHex(txtBackColor.Text) Or txtBackColor.Text.Length <> 6 Then txtBackColor.Text = "000000"
        ColorDialog1.Color = Color.FromArgb(255, CInt("&h" & txtBackColor.Text.Substring(0, 2)), CInt("&h" & txtBackColor.Text.Substring(2, 2)), CInt("&h" & txtBackColor.Text.Substring(4, 2)))
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtBackColor.Text = Hex(ColorDialog1.Color.R).ToUpper.PadLeft(2, "0") & Hex(ColorDialog1.Color.G).ToUpper.PadLeft(2, "0") & Hex(ColorDialog1.Color.B).ToUpper.PadLeft(2, "0")
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' A left press starts the drag that Me_MouseMove carries and Me_MouseUp ends.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Stores the click point negated, so Me_MouseMove only needs to add it to the cursor's
        ' screen position.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            mouseOffset = New Point(-e.X, -e.Y)
            bMoving = True
            Me.Cursor = Cursors.SizeAll
        End If
    End Sub

    ''' <summary>
    ''' MousePosition is in screen coordinates. Offsetting it by the negated grab point gives the
    ''' new top-left corner, so the form follows the cursor without jumping.
    ''' </summary>
    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left And bMoving Then
            Dim Pos = sender.MousePosition
            Pos.Offset(mouseOffset.X, mouseOffset.Y)
            Me.Location = Pos
        End If
    End Sub

    ''' <summary>
    ''' Also handles MouseLeave, so a drag ends as soon as the cursor leaves the form, and the
    ''' cursor shape is restored.
    ''' </summary>
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseUp, MyBase.MouseLeave
        If bMoving Then
            bMoving = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Escape ends the drag, and the form stays where it was last moved.
    ''' </summary>
    Private Sub Me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Escape) And bMoving Then
            bMoving = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Enables Save As only for an existing file. The preview is reloaded only while the font-file
    ''' panel is visible, so path changes during new-font entry do not trigger it.
    ''' </summary>
    Private Sub txtFontPreview_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFontPreview.TextChanged
        If System.IO.File.Exists(txtFontPreview.Text) Then
            btnSaveAsFont.Enabled = True
        Else
            btnSaveAsFont.Enabled = False
        End If
        If pPreviewFontFile.Visible Then
            btnPreview_Click(btnPreview, EventArgs.Empty)
        End If
    End Sub
End Class
