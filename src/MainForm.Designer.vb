Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports FontTool.FontProcessing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pFontProperties = New System.Windows.Forms.Panel()
        Me.lblNumCharacters = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.txtCharCount = New System.Windows.Forms.NumericUpDown()
        Me.txtHeight = New System.Windows.Forms.NumericUpDown()
        Me.txtWidth = New System.Windows.Forms.NumericUpDown()
        Me.lblFontProperties = New System.Windows.Forms.Label()
        Me.btnConvert = New System.Windows.Forms.Button()
        Me.pFontImage = New System.Windows.Forms.Panel()
        Me.txtFontImage = New FontTool.InputFile()
        Me.pFontFile = New System.Windows.Forms.Panel()
        Me.txtFontFile = New FontTool.OutputFile()
        Me.btnSelectBackColor = New System.Windows.Forms.Button()
        Me.btnSelectForeColor = New System.Windows.Forms.Button()
        Me.txtBackColor = New System.Windows.Forms.TextBox()
        Me.lblBackColor = New System.Windows.Forms.Label()
        Me.txtForeColor = New System.Windows.Forms.TextBox()
        Me.lblForeColor = New System.Windows.Forms.Label()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.pPreviewFontFile = New System.Windows.Forms.Panel()
        Me.txtFontPreview = New FontTool.InputFile()
        Me.lblPreviewFont = New System.Windows.Forms.Label()
        Me.pPreview = New System.Windows.Forms.Panel()
        Me.btnQuit = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnSelConvert = New System.Windows.Forms.Button()
        Me.btnSelPreview = New System.Windows.Forms.Button()
        Me.btnSelEdit = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.lblPreviewProperties = New System.Windows.Forms.Label()
        Me.pPreviewProperties = New System.Windows.Forms.Panel()
        Me.lblCredits = New System.Windows.Forms.Label()
        Me.btnMinimizeForm = New System.Windows.Forms.Button()
        Me.btnCloseForm = New System.Windows.Forms.Button()
        Me.btnFullScreen = New System.Windows.Forms.Button()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnNewFont = New System.Windows.Forms.Button()
        Me.btnEditFont = New System.Windows.Forms.Button()
        Me.btnSaveFont = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.btnSaveAsFont = New System.Windows.Forms.Button()
        Me.pMsg = New FontTool.FadingLabelPanel()
        Me.selEncoding = New System.Windows.Forms.ComboBox()
        Me.lblEncoding = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnRemoveChars = New System.Windows.Forms.Button()
        Me.btnAddChars = New System.Windows.Forms.Button()
        Me.pFontProperties.SuspendLayout()
        CType(Me.txtCharCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pFontImage.SuspendLayout()
        Me.pFontFile.SuspendLayout()
        Me.pPreviewFontFile.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pPreviewProperties.SuspendLayout()
        Me.SuspendLayout()
        '
        'pFontProperties
        '
        Me.pFontProperties.BackColor = System.Drawing.Color.Transparent
        Me.pFontProperties.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pFontProperties.Controls.Add(Me.lblNumCharacters)
        Me.pFontProperties.Controls.Add(Me.lblHeight)
        Me.pFontProperties.Controls.Add(Me.lblWidth)
        Me.pFontProperties.Controls.Add(Me.txtCharCount)
        Me.pFontProperties.Controls.Add(Me.txtHeight)
        Me.pFontProperties.Controls.Add(Me.txtWidth)
        Me.pFontProperties.Controls.Add(Me.lblFontProperties)
        Me.pFontProperties.Controls.Add(Me.btnConvert)
        Me.pFontProperties.Location = New System.Drawing.Point(8, 88)
        Me.pFontProperties.Name = "pFontProperties"
        Me.pFontProperties.Size = New System.Drawing.Size(625, 35)
        Me.pFontProperties.TabIndex = 0
        '
        'lblNumCharacters
        '
        Me.lblNumCharacters.BackColor = System.Drawing.Color.Transparent
        Me.lblNumCharacters.ForeColor = System.Drawing.Color.White
        Me.lblNumCharacters.Location = New System.Drawing.Point(335, 0)
        Me.lblNumCharacters.Name = "lblNumCharacters"
        Me.lblNumCharacters.Size = New System.Drawing.Size(75, 18)
        Me.lblNumCharacters.TabIndex = 5
        Me.lblNumCharacters.Text = "# Characters:"
        Me.lblNumCharacters.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHeight
        '
        Me.lblHeight.BackColor = System.Drawing.Color.Transparent
        Me.lblHeight.ForeColor = System.Drawing.Color.White
        Me.lblHeight.Location = New System.Drawing.Point(228, 0)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(45, 18)
        Me.lblHeight.TabIndex = 4
        Me.lblHeight.Text = "Height:"
        Me.lblHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWidth
        '
        Me.lblWidth.BackColor = System.Drawing.Color.Transparent
        Me.lblWidth.ForeColor = System.Drawing.Color.White
        Me.lblWidth.Location = New System.Drawing.Point(131, 0)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(40, 18)
        Me.lblWidth.TabIndex = 3
        Me.lblWidth.Text = "Width:"
        Me.lblWidth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCharCount
        '
        Me.txtCharCount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtCharCount.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "NumChars", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCharCount.Location = New System.Drawing.Point(415, 0)
        Me.txtCharCount.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.txtCharCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtCharCount.Name = "txtCharCount"
        Me.txtCharCount.Size = New System.Drawing.Size(49, 20)
        Me.txtCharCount.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtCharCount, "Specify the total number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " of characters in the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  font image file")
        Me.txtCharCount.Value = My.MySettings.Default.NumChars
        '
        'txtHeight
        '
        Me.txtHeight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtHeight.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "CharHeight", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtHeight.Location = New System.Drawing.Point(275, 0)
        Me.txtHeight.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.txtHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(49, 20)
        Me.txtHeight.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtHeight, "Specify the Height" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per Character in the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Font Image File")
        Me.txtHeight.Value = My.MySettings.Default.CharHeight
        '
        'txtWidth
        '
        Me.txtWidth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtWidth.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "CharWidth", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtWidth.Increment = New Decimal(New Integer() {8, 0, 0, 0})
        Me.txtWidth.Location = New System.Drawing.Point(175, 0)
        Me.txtWidth.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.txtWidth.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(49, 20)
        Me.txtWidth.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtWidth, "Specify the Width " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " per Character in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the Font Image File")
        Me.txtWidth.Value = My.MySettings.Default.CharWidth
        '
        'lblFontProperties
        '
        Me.lblFontProperties.BackColor = System.Drawing.Color.Transparent
        Me.lblFontProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontProperties.ForeColor = System.Drawing.Color.Yellow
        Me.lblFontProperties.Location = New System.Drawing.Point(3, 1)
        Me.lblFontProperties.Name = "lblFontProperties"
        Me.lblFontProperties.Size = New System.Drawing.Size(115, 16)
        Me.lblFontProperties.TabIndex = 6
        Me.lblFontProperties.Text = "Font Properties"
        Me.lblFontProperties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnConvert
        '
        Me.btnConvert.BackColor = System.Drawing.Color.Gainsboro
        Me.btnConvert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConvert.FlatAppearance.BorderSize = 0
        Me.btnConvert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConvert.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConvert.ForeColor = System.Drawing.Color.White
        Me.btnConvert.Location = New System.Drawing.Point(475, 2)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(125, 26)
        Me.btnConvert.TabIndex = 4
        Me.btnConvert.Text = "Convert"
        Me.ToolTip1.SetToolTip(Me.btnConvert, "Convert Image" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  to .FNT File")
        Me.btnConvert.UseVisualStyleBackColor = False
        '
        'pFontImage
        '
        Me.pFontImage.BackColor = System.Drawing.Color.Transparent
        Me.pFontImage.Controls.Add(Me.txtFontImage)
        Me.pFontImage.Location = New System.Drawing.Point(5, 33)
        Me.pFontImage.Name = "pFontImage"
        Me.pFontImage.Size = New System.Drawing.Size(900, 25)
        Me.pFontImage.TabIndex = 1
        '
        'txtFontImage
        '
        Me.txtFontImage.ButtonBackColor = System.Drawing.Color.Transparent
        Me.txtFontImage.ButtonFlatAppearance = System.Windows.Forms.FlatStyle.Flat
        Me.txtFontImage.ButtonFont = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFontImage.ButtonForeColor = System.Drawing.Color.White
        Me.txtFontImage.ButtonTextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.txtFontImage.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FontImage", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFontImage.DefaultExt = "GIF"
        Me.txtFontImage.FileDialogTag = Nothing
        Me.txtFontImage.FileName = ""
        Me.txtFontImage.Filter = "Image Files (*.GIF;*.PNG;*.BMP;*.JPG)|*.GIF;*.PNG;*.BMP;*.JPG|All Files (*.*)|*.*"
        Me.txtFontImage.InitialDirectory = "C:\Users\User\Desktop"
        Me.txtFontImage.LabelBackColor = System.Drawing.Color.Transparent
        Me.txtFontImage.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFontImage.LabelForeColor = System.Drawing.Color.White
        Me.txtFontImage.LabelText = "Font Image:"
        Me.txtFontImage.Location = New System.Drawing.Point(73, 2)
        Me.txtFontImage.Name = "txtFontImage"
        Me.txtFontImage.offset = 5
        Me.txtFontImage.ReadOnlyChecked = False
        Me.txtFontImage.ShowReadOnly = False
        Me.txtFontImage.Size = New System.Drawing.Size(784, 20)
        Me.txtFontImage.SupportMultiDottedExtensions = False
        Me.txtFontImage.TabIndex = 0
        Me.txtFontImage.Text = My.MySettings.Default.FontImage
        Me.txtFontImage.Title = "Select Font Image File"
        Me.ToolTip1.SetToolTip(Me.txtFontImage, "Select Font " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Image File")
        '
        'pFontFile
        '
        Me.pFontFile.BackColor = System.Drawing.Color.Transparent
        Me.pFontFile.Controls.Add(Me.txtFontFile)
        Me.pFontFile.Location = New System.Drawing.Point(5, 60)
        Me.pFontFile.Name = "pFontFile"
        Me.pFontFile.Size = New System.Drawing.Size(900, 25)
        Me.pFontFile.TabIndex = 2
        '
        'txtFontFile
        '
        Me.txtFontFile.ButtonBackColor = System.Drawing.Color.Transparent
        Me.txtFontFile.ButtonFlatAppearance = System.Windows.Forms.FlatStyle.Flat
        Me.txtFontFile.ButtonFont = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFontFile.ButtonForeColor = System.Drawing.Color.White
        Me.txtFontFile.ButtonTextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.txtFontFile.CreatePrompt = False
        Me.txtFontFile.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FontFile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFontFile.DefaultExt = "FNT"
        Me.txtFontFile.FileDialogTag = Nothing
        Me.txtFontFile.FileName = ""
        Me.txtFontFile.Filter = "Font Files (*.FNT)|*.FNT|All Files (*.*)|*.*"
        Me.txtFontFile.InitialDirectory = "C:\Users\User\Desktop"
        Me.txtFontFile.LabelBackColor = System.Drawing.Color.Transparent
        Me.txtFontFile.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFontFile.LabelForeColor = System.Drawing.Color.White
        Me.txtFontFile.LabelText = "Output Font:"
        Me.txtFontFile.Location = New System.Drawing.Point(73, 2)
        Me.txtFontFile.Name = "txtFontFile"
        Me.txtFontFile.offset = 5
        Me.txtFontFile.Size = New System.Drawing.Size(784, 20)
        Me.txtFontFile.SupportMultiDottedExtensions = False
        Me.txtFontFile.TabIndex = 0
        Me.txtFontFile.Text = My.MySettings.Default.FontFile
        Me.txtFontFile.Title = "Select Output Font File"
        Me.ToolTip1.SetToolTip(Me.txtFontFile, "Select Output " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   Font File")
        '
        'btnSelectBackColor
        '
        Me.btnSelectBackColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectBackColor.Location = New System.Drawing.Point(443, -1)
        Me.btnSelectBackColor.Name = "btnSelectBackColor"
        Me.btnSelectBackColor.Size = New System.Drawing.Size(23, 23)
        Me.btnSelectBackColor.TabIndex = 12
        Me.btnSelectBackColor.Text = ">"
        Me.ToolTip1.SetToolTip(Me.btnSelectBackColor, "  Select a Background " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Color from the Color Picker" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnSelectBackColor.UseCompatibleTextRendering = True
        Me.btnSelectBackColor.UseVisualStyleBackColor = True
        '
        'btnSelectForeColor
        '
        Me.btnSelectForeColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectForeColor.Location = New System.Drawing.Point(297, -1)
        Me.btnSelectForeColor.Name = "btnSelectForeColor"
        Me.btnSelectForeColor.Size = New System.Drawing.Size(23, 23)
        Me.btnSelectForeColor.TabIndex = 11
        Me.btnSelectForeColor.Text = ">"
        Me.ToolTip1.SetToolTip(Me.btnSelectForeColor, "  Select a Foreground " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Color from the Color Picker")
        Me.btnSelectForeColor.UseCompatibleTextRendering = True
        Me.btnSelectForeColor.UseVisualStyleBackColor = True
        '
        'txtBackColor
        '
        Me.txtBackColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtBackColor.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBackColor.Location = New System.Drawing.Point(391, 1)
        Me.txtBackColor.MaxLength = 6
        Me.txtBackColor.Name = "txtBackColor"
        Me.txtBackColor.Size = New System.Drawing.Size(53, 19)
        Me.txtBackColor.TabIndex = 10
        Me.txtBackColor.Text = My.MySettings.Default.BackColor
        Me.ToolTip1.SetToolTip(Me.txtBackColor, "Specify the Background" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Color to use in the preview" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RRGGBB using Hex 00-FF")
        '
        'lblBackColor
        '
        Me.lblBackColor.ForeColor = System.Drawing.Color.White
        Me.lblBackColor.Location = New System.Drawing.Point(325, 0)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(65, 20)
        Me.lblBackColor.TabIndex = 9
        Me.lblBackColor.Text = "Back Color:"
        Me.lblBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtForeColor
        '
        Me.txtForeColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ForeColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtForeColor.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForeColor.Location = New System.Drawing.Point(245, 1)
        Me.txtForeColor.MaxLength = 6
        Me.txtForeColor.Name = "txtForeColor"
        Me.txtForeColor.Size = New System.Drawing.Size(53, 19)
        Me.txtForeColor.TabIndex = 8
        Me.txtForeColor.Text = My.MySettings.Default.ForeColor
        Me.ToolTip1.SetToolTip(Me.txtForeColor, "Specify the Foreground" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Color to use in the preview" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RRGGBB using Hex 00-FF")
        '
        'lblForeColor
        '
        Me.lblForeColor.ForeColor = System.Drawing.Color.White
        Me.lblForeColor.Location = New System.Drawing.Point(178, 0)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(65, 20)
        Me.lblForeColor.TabIndex = 7
        Me.lblForeColor.Text = "Fore Color:"
        Me.lblForeColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.Color.Gainsboro
        Me.btnPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPreview.FlatAppearance.BorderSize = 0
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.ForeColor = System.Drawing.Color.White
        Me.btnPreview.Location = New System.Drawing.Point(472, 1)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(125, 26)
        Me.btnPreview.TabIndex = 6
        Me.btnPreview.Text = "&Preview"
        Me.ToolTip1.SetToolTip(Me.btnPreview, "  Render Preview" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for selected .FNT file")
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'pPreviewFontFile
        '
        Me.pPreviewFontFile.BackColor = System.Drawing.Color.Transparent
        Me.pPreviewFontFile.Controls.Add(Me.txtFontPreview)
        Me.pPreviewFontFile.Location = New System.Drawing.Point(5, 163)
        Me.pPreviewFontFile.Name = "pPreviewFontFile"
        Me.pPreviewFontFile.Size = New System.Drawing.Size(900, 25)
        Me.pPreviewFontFile.TabIndex = 2
        Me.pPreviewFontFile.Visible = False
        '
        'txtFontPreview
        '
        Me.txtFontPreview.ButtonBackColor = System.Drawing.Color.Transparent
        Me.txtFontPreview.ButtonFlatAppearance = System.Windows.Forms.FlatStyle.Flat
        Me.txtFontPreview.ButtonFont = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFontPreview.ButtonForeColor = System.Drawing.Color.White
        Me.txtFontPreview.ButtonTextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.txtFontPreview.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FontPreviewFile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFontPreview.DefaultExt = "FNT"
        Me.txtFontPreview.FileDialogTag = Nothing
        Me.txtFontPreview.FileName = ""
        Me.txtFontPreview.Filter = "Font Files (*.FNT)|*.FNT|All Files (*.*)|*.*"
        Me.txtFontPreview.ForeColor = System.Drawing.Color.Black
        Me.txtFontPreview.InitialDirectory = "C:\Users\User\Desktop"
        Me.txtFontPreview.LabelBackColor = System.Drawing.Color.Transparent
        Me.txtFontPreview.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFontPreview.LabelForeColor = System.Drawing.Color.White
        Me.txtFontPreview.LabelText = "Preview Font File:"
        Me.txtFontPreview.Location = New System.Drawing.Point(97, 3)
        Me.txtFontPreview.Name = "txtFontPreview"
        Me.txtFontPreview.offset = 5
        Me.txtFontPreview.ReadOnlyChecked = False
        Me.txtFontPreview.Size = New System.Drawing.Size(760, 20)
        Me.txtFontPreview.SupportMultiDottedExtensions = False
        Me.txtFontPreview.TabIndex = 0
        Me.txtFontPreview.Text = My.MySettings.Default.FontPreviewFile
        Me.txtFontPreview.Title = "Select Font File to Preview"
        Me.ToolTip1.SetToolTip(Me.txtFontPreview, "Select Font File " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  to Preview")
        '
        'lblPreviewFont
        '
        Me.lblPreviewFont.BackColor = System.Drawing.Color.Transparent
        Me.lblPreviewFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewFont.ForeColor = System.Drawing.Color.Yellow
        Me.lblPreviewFont.Location = New System.Drawing.Point(5, 191)
        Me.lblPreviewFont.Name = "lblPreviewFont"
        Me.lblPreviewFont.Size = New System.Drawing.Size(112, 16)
        Me.lblPreviewFont.TabIndex = 1
        Me.lblPreviewFont.Text = "Preview Font"
        '
        'pPreview
        '
        Me.pPreview.AutoScroll = True
        Me.pPreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pPreview.Location = New System.Drawing.Point(5, 210)
        Me.pPreview.Name = "pPreview"
        Me.pPreview.Size = New System.Drawing.Size(900, 318)
        Me.pPreview.TabIndex = 0
        '
        'btnQuit
        '
        Me.btnQuit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnQuit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnQuit.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnQuit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQuit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnQuit.ForeColor = System.Drawing.Color.White
        Me.btnQuit.Location = New System.Drawing.Point(843, 90)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(65, 26)
        Me.btnQuit.TabIndex = 5
        Me.btnQuit.Text = "&Quit"
        Me.ToolTip1.SetToolTip(Me.btnQuit, "Quit the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Font Tool")
        Me.btnQuit.UseCompatibleTextRendering = True
        Me.btnQuit.UseVisualStyleBackColor = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'btnSelConvert
        '
        Me.btnSelConvert.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSelConvert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelConvert.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.btnSelConvert.FlatAppearance.BorderSize = 2
        Me.btnSelConvert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelConvert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelConvert.ForeColor = System.Drawing.Color.White
        Me.ErrorProvider1.SetIconAlignment(Me.btnSelConvert, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.btnSelConvert.Location = New System.Drawing.Point(127, 5)
        Me.btnSelConvert.Name = "btnSelConvert"
        Me.btnSelConvert.Size = New System.Drawing.Size(125, 23)
        Me.btnSelConvert.TabIndex = 76
        Me.btnSelConvert.Text = "Convert"
        Me.ToolTip1.SetToolTip(Me.btnSelConvert, "Select Font Image to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Font File Converter")
        Me.btnSelConvert.UseCompatibleTextRendering = True
        Me.btnSelConvert.UseVisualStyleBackColor = False
        '
        'btnSelPreview
        '
        Me.btnSelPreview.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSelPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelPreview.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.btnSelPreview.FlatAppearance.BorderSize = 0
        Me.btnSelPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelPreview.ForeColor = System.Drawing.Color.White
        Me.ErrorProvider1.SetIconAlignment(Me.btnSelPreview, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.btnSelPreview.Location = New System.Drawing.Point(258, 5)
        Me.btnSelPreview.Name = "btnSelPreview"
        Me.btnSelPreview.Size = New System.Drawing.Size(125, 23)
        Me.btnSelPreview.TabIndex = 77
        Me.btnSelPreview.Text = "Preview"
        Me.ToolTip1.SetToolTip(Me.btnSelPreview, "Select Font File" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Preview Tool")
        Me.btnSelPreview.UseCompatibleTextRendering = True
        Me.btnSelPreview.UseVisualStyleBackColor = False
        '
        'btnSelEdit
        '
        Me.btnSelEdit.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSelEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelEdit.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.btnSelEdit.FlatAppearance.BorderSize = 0
        Me.btnSelEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelEdit.ForeColor = System.Drawing.Color.White
        Me.ErrorProvider1.SetIconAlignment(Me.btnSelEdit, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.btnSelEdit.Location = New System.Drawing.Point(389, 5)
        Me.btnSelEdit.Name = "btnSelEdit"
        Me.btnSelEdit.Size = New System.Drawing.Size(125, 23)
        Me.btnSelEdit.TabIndex = 78
        Me.btnSelEdit.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.btnSelEdit, "Select Font File" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Editor Tool")
        Me.btnSelEdit.UseCompatibleTextRendering = True
        Me.btnSelEdit.UseVisualStyleBackColor = False
        '
        'lblPreviewProperties
        '
        Me.lblPreviewProperties.BackColor = System.Drawing.Color.Transparent
        Me.lblPreviewProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewProperties.ForeColor = System.Drawing.Color.Yellow
        Me.lblPreviewProperties.Location = New System.Drawing.Point(3, 1)
        Me.lblPreviewProperties.Name = "lblPreviewProperties"
        Me.lblPreviewProperties.Size = New System.Drawing.Size(150, 16)
        Me.lblPreviewProperties.TabIndex = 7
        Me.lblPreviewProperties.Text = "Preview Properties"
        Me.lblPreviewProperties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pPreviewProperties
        '
        Me.pPreviewProperties.BackColor = System.Drawing.Color.Transparent
        Me.pPreviewProperties.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pPreviewProperties.Controls.Add(Me.btnSelectBackColor)
        Me.pPreviewProperties.Controls.Add(Me.lblForeColor)
        Me.pPreviewProperties.Controls.Add(Me.txtBackColor)
        Me.pPreviewProperties.Controls.Add(Me.btnSelectForeColor)
        Me.pPreviewProperties.Controls.Add(Me.lblBackColor)
        Me.pPreviewProperties.Controls.Add(Me.txtForeColor)
        Me.pPreviewProperties.Controls.Add(Me.btnPreview)
        Me.pPreviewProperties.Controls.Add(Me.lblPreviewProperties)
        Me.pPreviewProperties.Location = New System.Drawing.Point(8, 129)
        Me.pPreviewProperties.Name = "pPreviewProperties"
        Me.pPreviewProperties.Size = New System.Drawing.Size(625, 35)
        Me.pPreviewProperties.TabIndex = 8
        Me.pPreviewProperties.Visible = False
        '
        'lblCredits
        '
        Me.lblCredits.BackColor = System.Drawing.Color.Transparent
        Me.lblCredits.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredits.ForeColor = System.Drawing.Color.Yellow
        Me.lblCredits.Location = New System.Drawing.Point(568, 532)
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Size = New System.Drawing.Size(300, 14)
        Me.lblCredits.TabIndex = 9
        Me.lblCredits.Text = "Font Tool V1.3 by John Doe (c)2014"
        Me.lblCredits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMinimizeForm
        '
        Me.btnMinimizeForm.BackColor = System.Drawing.Color.Black
        Me.btnMinimizeForm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMinimizeForm.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnMinimizeForm.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnMinimizeForm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinimizeForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimizeForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinimizeForm.ForeColor = System.Drawing.Color.White
        Me.btnMinimizeForm.Location = New System.Drawing.Point(850, 10)
        Me.btnMinimizeForm.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMinimizeForm.Name = "btnMinimizeForm"
        Me.btnMinimizeForm.Size = New System.Drawing.Size(20, 20)
        Me.btnMinimizeForm.TabIndex = 20
        Me.btnMinimizeForm.Text = "-"
        Me.btnMinimizeForm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.btnMinimizeForm, "Minimize the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Font Tool")
        Me.btnMinimizeForm.UseCompatibleTextRendering = True
        Me.btnMinimizeForm.UseMnemonic = False
        Me.btnMinimizeForm.UseVisualStyleBackColor = False
        '
        'btnCloseForm
        '
        Me.btnCloseForm.BackColor = System.Drawing.Color.Black
        Me.btnCloseForm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCloseForm.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnCloseForm.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnCloseForm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCloseForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseForm.ForeColor = System.Drawing.Color.White
        Me.btnCloseForm.Location = New System.Drawing.Point(880, 10)
        Me.btnCloseForm.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCloseForm.Name = "btnCloseForm"
        Me.btnCloseForm.Size = New System.Drawing.Size(20, 20)
        Me.btnCloseForm.TabIndex = 23
        Me.btnCloseForm.Text = "X"
        Me.btnCloseForm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.btnCloseForm, "Quit the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Font Tool")
        Me.btnCloseForm.UseCompatibleTextRendering = True
        Me.btnCloseForm.UseMnemonic = False
        Me.btnCloseForm.UseVisualStyleBackColor = False
        '
        'btnFullScreen
        '
        Me.btnFullScreen.BackColor = System.Drawing.Color.Black
        Me.btnFullScreen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFullScreen.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnFullScreen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.btnFullScreen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnFullScreen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFullScreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFullScreen.ForeColor = System.Drawing.Color.White
        Me.btnFullScreen.Location = New System.Drawing.Point(820, 10)
        Me.btnFullScreen.Margin = New System.Windows.Forms.Padding(1)
        Me.btnFullScreen.Name = "btnFullScreen"
        Me.btnFullScreen.Size = New System.Drawing.Size(20, 20)
        Me.btnFullScreen.TabIndex = 74
        Me.btnFullScreen.Text = "^"
        Me.btnFullScreen.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFullScreen.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnFullScreen.UseCompatibleTextRendering = True
        Me.btnFullScreen.UseMnemonic = False
        Me.btnFullScreen.UseVisualStyleBackColor = False
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Yellow
        Me.lblHeader.Location = New System.Drawing.Point(20, 8)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(150, 20)
        Me.lblHeader.TabIndex = 75
        Me.lblHeader.Text = "Font Tool"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 200
        Me.ToolTip1.BackColor = System.Drawing.Color.Yellow
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.StripAmpersands = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Quick Help"
        '
        'btnNewFont
        '
        Me.btnNewFont.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnNewFont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewFont.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnNewFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnNewFont.ForeColor = System.Drawing.Color.White
        Me.btnNewFont.Location = New System.Drawing.Point(775, 121)
        Me.btnNewFont.Name = "btnNewFont"
        Me.btnNewFont.Size = New System.Drawing.Size(65, 26)
        Me.btnNewFont.TabIndex = 79
        Me.btnNewFont.Text = "&New"
        Me.ToolTip1.SetToolTip(Me.btnNewFont, "Create a New Font")
        Me.btnNewFont.UseCompatibleTextRendering = True
        Me.btnNewFont.UseVisualStyleBackColor = False
        Me.btnNewFont.Visible = False
        '
        'btnEditFont
        '
        Me.btnEditFont.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnEditFont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditFont.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEditFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnEditFont.ForeColor = System.Drawing.Color.White
        Me.btnEditFont.Location = New System.Drawing.Point(775, 91)
        Me.btnEditFont.Name = "btnEditFont"
        Me.btnEditFont.Size = New System.Drawing.Size(65, 26)
        Me.btnEditFont.TabIndex = 80
        Me.btnEditFont.Text = "&Load"
        Me.ToolTip1.SetToolTip(Me.btnEditFont, "Load/Re-Load Font to Edit")
        Me.btnEditFont.UseCompatibleTextRendering = True
        Me.btnEditFont.UseVisualStyleBackColor = False
        Me.btnEditFont.Visible = False
        '
        'btnSaveFont
        '
        Me.btnSaveFont.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSaveFont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveFont.Enabled = False
        Me.btnSaveFont.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSaveFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.btnSaveFont.ForeColor = System.Drawing.Color.White
        Me.btnSaveFont.Location = New System.Drawing.Point(710, 91)
        Me.btnSaveFont.Name = "btnSaveFont"
        Me.btnSaveFont.Size = New System.Drawing.Size(60, 26)
        Me.btnSaveFont.TabIndex = 81
        Me.btnSaveFont.Text = "&Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveFont, "Save Font")
        Me.btnSaveFont.UseCompatibleTextRendering = True
        Me.btnSaveFont.UseVisualStyleBackColor = False
        Me.btnSaveFont.Visible = False
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAbort.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAbort.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnAbort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbort.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnAbort.ForeColor = System.Drawing.Color.White
        Me.btnAbort.Location = New System.Drawing.Point(843, 121)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(65, 26)
        Me.btnAbort.TabIndex = 82
        Me.btnAbort.Text = "&Abort"
        Me.ToolTip1.SetToolTip(Me.btnAbort, "Abort Create New Font")
        Me.btnAbort.UseCompatibleTextRendering = True
        Me.btnAbort.UseVisualStyleBackColor = False
        Me.btnAbort.Visible = False
        '
        'btnCreate
        '
        Me.btnCreate.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCreate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreate.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnCreate.ForeColor = System.Drawing.Color.White
        Me.btnCreate.Location = New System.Drawing.Point(775, 121)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(65, 26)
        Me.btnCreate.TabIndex = 83
        Me.btnCreate.Text = "&Create"
        Me.ToolTip1.SetToolTip(Me.btnCreate, "Create the New Font")
        Me.btnCreate.UseCompatibleTextRendering = True
        Me.btnCreate.UseVisualStyleBackColor = False
        Me.btnCreate.Visible = False
        '
        'btnSaveAsFont
        '
        Me.btnSaveAsFont.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSaveAsFont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveAsFont.Enabled = False
        Me.btnSaveAsFont.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSaveAsFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAsFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.btnSaveAsFont.ForeColor = System.Drawing.Color.White
        Me.btnSaveAsFont.Location = New System.Drawing.Point(639, 91)
        Me.btnSaveAsFont.Name = "btnSaveAsFont"
        Me.btnSaveAsFont.Size = New System.Drawing.Size(65, 26)
        Me.btnSaveAsFont.TabIndex = 87
        Me.btnSaveAsFont.Text = "&SaveAs"
        Me.ToolTip1.SetToolTip(Me.btnSaveAsFont, "Save Font As")
        Me.btnSaveAsFont.UseCompatibleTextRendering = True
        Me.btnSaveAsFont.UseVisualStyleBackColor = False
        Me.btnSaveAsFont.Visible = False
        '
        'pMsg
        '
        Me.pMsg.BackColor = System.Drawing.Color.Transparent
        Me.pMsg.Borderwidth = 0
        Me.pMsg.DefaultTextColor = System.Drawing.Color.Yellow
        Me.pMsg.ErrorTextColor = System.Drawing.Color.Red
        Me.pMsg.ForeColor = System.Drawing.Color.Yellow
        Me.pMsg.HotKeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        Me.pMsg.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Me.pMsg.Interval = 25
        Me.pMsg.Label = ""
        Me.pMsg.Location = New System.Drawing.Point(442, 187)
        Me.pMsg.Name = "pMsg"
        Me.pMsg.ShowFocus = False
        Me.pMsg.Size = New System.Drawing.Size(400, 20)
        Me.pMsg.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.pMsg.StringFormat = FontTool.FadingLabelPanel.StringFormats.FitBlackBox
        Me.pMsg.TabIndex = 84
        Me.pMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pMsg.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
        Me.pMsg.Visible = False
        '
        'selEncoding
        '
        Me.selEncoding.BackColor = System.Drawing.Color.White
        Me.selEncoding.Cursor = System.Windows.Forms.Cursors.Hand
        Me.selEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.selEncoding.DropDownWidth = 400
        Me.selEncoding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.selEncoding.FormattingEnabled = True
        Me.selEncoding.Location = New System.Drawing.Point(189, 190)
        Me.selEncoding.Name = "selEncoding"
        Me.selEncoding.Size = New System.Drawing.Size(250, 21)
        Me.selEncoding.TabIndex = 85
        Me.selEncoding.Visible = False
        '
        'lblEncoding
        '
        Me.lblEncoding.BackColor = System.Drawing.Color.Transparent
        Me.lblEncoding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEncoding.ForeColor = System.Drawing.Color.Yellow
        Me.lblEncoding.Location = New System.Drawing.Point(110, 191)
        Me.lblEncoding.Name = "lblEncoding"
        Me.lblEncoding.Size = New System.Drawing.Size(75, 16)
        Me.lblEncoding.TabIndex = 86
        Me.lblEncoding.Text = "Encoding:"
        Me.lblEncoding.Visible = False
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReset.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.btnReset.ForeColor = System.Drawing.Color.White
        Me.btnReset.Location = New System.Drawing.Point(710, 121)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(60, 26)
        Me.btnReset.TabIndex = 88
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseCompatibleTextRendering = True
        Me.btnReset.UseVisualStyleBackColor = False
        Me.btnReset.Visible = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "fnt"
        Me.SaveFileDialog1.Filter = "Font Files (*.fnt)|*.fnt|All Files (*.*)|*.*"
        Me.SaveFileDialog1.RestoreDirectory = True
        Me.SaveFileDialog1.Title = "Save As"
        '
        'btnRemoveChars
        '
        Me.btnRemoveChars.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRemoveChars.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoveChars.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnRemoveChars.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveChars.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.25!, System.Drawing.FontStyle.Bold)
        Me.btnRemoveChars.ForeColor = System.Drawing.Color.White
        Me.btnRemoveChars.Location = New System.Drawing.Point(679, 121)
        Me.btnRemoveChars.Name = "btnRemoveChars"
        Me.btnRemoveChars.Size = New System.Drawing.Size(25, 26)
        Me.btnRemoveChars.TabIndex = 89
        Me.btnRemoveChars.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btnRemoveChars, "Remove Characters from Font definition")
        Me.btnRemoveChars.UseCompatibleTextRendering = True
        Me.btnRemoveChars.UseVisualStyleBackColor = False
        Me.btnRemoveChars.Visible = False
        '
        'btnAddChars
        '
        Me.btnAddChars.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddChars.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddChars.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnAddChars.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddChars.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.25!, System.Drawing.FontStyle.Bold)
        Me.btnAddChars.ForeColor = System.Drawing.Color.White
        Me.btnAddChars.Location = New System.Drawing.Point(639, 121)
        Me.btnAddChars.Name = "btnAddChars"
        Me.btnAddChars.Size = New System.Drawing.Size(25, 26)
        Me.btnAddChars.TabIndex = 90
        Me.btnAddChars.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnAddChars, "Add Characters to definition")
        Me.btnAddChars.UseCompatibleTextRendering = True
        Me.btnAddChars.UseVisualStyleBackColor = False
        Me.btnAddChars.Visible = False
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(920, 550)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAddChars)
        Me.Controls.Add(Me.btnRemoveChars)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnSaveAsFont)
        Me.Controls.Add(Me.lblEncoding)
        Me.Controls.Add(Me.selEncoding)
        Me.Controls.Add(Me.pMsg)
        Me.Controls.Add(Me.btnSaveFont)
        Me.Controls.Add(Me.btnEditFont)
        Me.Controls.Add(Me.btnNewFont)
        Me.Controls.Add(Me.btnSelEdit)
        Me.Controls.Add(Me.btnSelPreview)
        Me.Controls.Add(Me.btnSelConvert)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.lblCredits)
        Me.Controls.Add(Me.pPreview)
        Me.Controls.Add(Me.lblPreviewFont)
        Me.Controls.Add(Me.pPreviewProperties)
        Me.Controls.Add(Me.pPreviewFontFile)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.pFontFile)
        Me.Controls.Add(Me.pFontImage)
        Me.Controls.Add(Me.pFontProperties)
        Me.Controls.Add(Me.btnMinimizeForm)
        Me.Controls.Add(Me.btnCloseForm)
        Me.Controls.Add(Me.btnFullScreen)
        Me.Controls.Add(Me.btnAbort)
        Me.Controls.Add(Me.btnCreate)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Font Tool"
        Me.pFontProperties.ResumeLayout(False)
        CType(Me.txtCharCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pFontImage.ResumeLayout(False)
        Me.pFontImage.PerformLayout()
        Me.pFontFile.ResumeLayout(False)
        Me.pFontFile.PerformLayout()
        Me.pPreviewFontFile.ResumeLayout(False)
        Me.pPreviewFontFile.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pPreviewProperties.ResumeLayout(False)
        Me.pPreviewProperties.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pFontProperties As System.Windows.Forms.Panel
    Friend WithEvents lblNumCharacters As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents txtCharCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents pFontImage As System.Windows.Forms.Panel
    Friend WithEvents txtFontImage As FontTool.InputFile
    Friend WithEvents pFontFile As System.Windows.Forms.Panel
    Friend WithEvents txtFontFile As FontTool.OutputFile
    Friend WithEvents pPreviewFontFile As System.Windows.Forms.Panel
    Friend WithEvents txtFontPreview As FontTool.InputFile
    Friend WithEvents lblPreviewFont As System.Windows.Forms.Label
    Friend WithEvents pPreview As System.Windows.Forms.Panel
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents btnQuit As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents txtBackColor As System.Windows.Forms.TextBox
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents txtForeColor As System.Windows.Forms.TextBox
    Friend WithEvents lblForeColor As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents btnSelectForeColor As System.Windows.Forms.Button
    Friend WithEvents btnSelectBackColor As System.Windows.Forms.Button
    Friend WithEvents pPreviewProperties As System.Windows.Forms.Panel
    Friend WithEvents lblPreviewProperties As System.Windows.Forms.Label
    Friend WithEvents lblFontProperties As System.Windows.Forms.Label
    Friend WithEvents lblCredits As System.Windows.Forms.Label
    Public WithEvents btnFullScreen As System.Windows.Forms.Button
    Public WithEvents btnCloseForm As New System.Windows.Forms.Button()
    Public WithEvents btnMinimizeForm As New System.Windows.Forms.Button()
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents btnSelPreview As System.Windows.Forms.Button
    Friend WithEvents btnSelConvert As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSelEdit As System.Windows.Forms.Button
    Friend WithEvents btnNewFont As System.Windows.Forms.Button
    Friend WithEvents btnEditFont As System.Windows.Forms.Button
    Friend WithEvents btnSaveFont As System.Windows.Forms.Button
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents pMsg As FontTool.FadingLabelPanel
    Friend WithEvents selEncoding As System.Windows.Forms.ComboBox
    Friend WithEvents lblEncoding As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnSaveAsFont As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnAddChars As System.Windows.Forms.Button
    Friend WithEvents btnRemoveChars As System.Windows.Forms.Button

End Class
