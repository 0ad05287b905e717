Imports System.IO
Imports System.ComponentModel

''' <summary>
''' Text box with a browse button beside it. The button opens an OpenFileDialog, and the chosen path
''' is written into Text. Most properties below pass straight through to that one dialog, so their
''' values persist between clicks.
''' </summary>
Public Class InputFile

#Region "Events"

	''' <summary>
	''' This signature matches EventHandler, so a handler written for a plain button Click can be
	''' attached to LabeledButtonClick.
	''' </summary>
	Public Delegate Sub ButtonClickDelegate(ByVal sender As Object, ByVal e As System.EventArgs)

	'Occurs when a labeled Button is Clicked
	Public Event LabeledButtonClick As ButtonClickDelegate
	'Occurs when a file is selected
	Public Event FileSelected(ByVal Sender As Object, ByVal e As System.EventArgs)

#End Region

#Region "InputFile Class"

	''' <summary>
	''' The button is not a child of this control. It is added to the parent's Controls, so it can
	''' sit outside this control's bounds, and Dispose releases it here.
	''' </summary>
	Protected _button As Button
	''' <summary>
	''' The button's width is measured from this text, so longer text gives a wider button.
	''' </summary>
	Protected _buttonText As String = ">"
	Protected _OpenFileDialog As New OpenFileDialog

	' constructor
	Public Sub New()
		InitializeComponent()
		' The DefaultValue attributes on the properties below tell the designer which values it
		' need not write into the form's code, so a default changed here should be changed there
		' as well.
		_OpenFileDialog = New OpenFileDialog
		With _OpenFileDialog
			.AddExtension = True
			.CheckFileExists = True
			.CheckPathExists = True
			.DefaultExt = "TXT"
			.DereferenceLinks = True
			.ShowHelp = False
			.Title = "Select Input File"
			.Filter = "Text Files (*.TXT;*.NFO;*.ME)|*.TXT;*.NFO;*.ME|All Files (*.*)|*.*"
			.FilterIndex = 1
			.RestoreDirectory = True
			' The Desktop path is read once, when the control is constructed.
			.InitialDirectory = FileIO.SpecialDirectories.Desktop
			.SupportMultiDottedExtensions = True
			.ReadOnlyChecked = False
			' The checkbox is shown, and the user's choice can be read back through
			' ReadOnlyChecked after the dialog closes.
			.ShowReadOnly = True
		End With
		' The button exists from construction, but it is placed and shown only when this control
		' gets a parent.
		_button = New Button
	End Sub

#Region "Control Properties"

	''' <summary>Gets or sets a value indicating whether the dialog box automatically adds an extension to a file name if the user omits the extension.</summary>
	''' <value>'true' if the dialog box adds an extension to a file name if the user omits the extension; otherwise, 'false'. The default value is 'true'.</value>
	<Category("File Dialog")>
	<DefaultValue(True)>
	Public Property AddExtension() As Boolean
		Get
			Return _OpenFileDialog.AddExtension
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.AddExtension = value
		End Set
	End Property

	''' <summary>Gets or sets a value indicating whether the file dialog box displays a warning if the user specifies a file name that does not exist.</summary>
	''' <value>'true' if the dialog box displays a warning when the user specifies a file name that does not exist; otherwise, 'false'. The default value is 'true'.</value>
	<Category("File Dialog")>
	<DefaultValue(True)>
	Public Property CheckFileExists() As Boolean
		Get
			Return _OpenFileDialog.CheckFileExists
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.CheckFileExists = value
		End Set
	End Property

	''' <summary>Gets or sets a value indicating whether the Read-Only checkbox is checked on the dialog box</summary>
	''' <value>'true' if the checkbox is checked; otherwise, 'false'. The default value is 'false'.</value>
	<Category("File Dialog")>
	Public Property ReadOnlyChecked() As Boolean
		Get
			Return _OpenFileDialog.ReadOnlyChecked
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.ReadOnlyChecked = value
		End Set
	End Property


	''' <summary>Gets or sets a value indicating whether the dialog box displays a warning if the user specifies a path that does not exist.</summary>
	''' <value>'true' if the dialog box displays a warning when the user specifies a path that does not exist; otherwise, 'false'. The default value is 'true'.</value>
	<Category("File Dialog")>
	<DefaultValue(True)>
	Public Property CheckPathExists() As Boolean
		Get
			Return _OpenFileDialog.CheckPathExists
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.CheckPathExists = value
		End Set
	End Property


	''' <summary>Gets or sets the default extension.</summary>
	''' <value>The default extension, the default value is "txt".</value>
	<Category("File Dialog")>
	<DefaultValue("TXT")>
	Public Property [DefaultExt]() As String
		Get
			Return _OpenFileDialog.DefaultExt
		End Get
		Set(ByVal value As String)
			_OpenFileDialog.DefaultExt = value
		End Set
	End Property


	''' <summary>Gets or sets a value indicating whether the dialog box returns the location of the file referenced by the shortcut or whether it returns the location of the shortcut (.LNK).</summary>
	''' <value>'true' if the dialog box returns the actual file location referenced by a shortcut; 'false' if the dialog box returns the location of the shortcut file selected (.LNK). The default value is 'true'.</value>
	<Category("File Dialog")>
	<DefaultValue(True)>
	Public Property [DeReferenceLinks]() As Boolean
		Get
			Return _OpenFileDialog.DereferenceLinks
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.DereferenceLinks = value
		End Set
	End Property

	''' <summary>Gets or sets a string containing the file name selected in the file dialog box</summary>
	''' <value>A string that is the file name selected in the dialog box. The default value is an empty string ("").</value>
	<Category("File Dialog")>
	Public Property [FileName]() As String
		Get
			Return _OpenFileDialog.FileName
		End Get
		Set(ByVal value As String)
			_OpenFileDialog.FileName = value
		End Set
	End Property

	''' <summary>Gets or sets the current file name filter string, which determines the choices that appear in the a File Dialog box.</summary>
	''' <value>The file filtering options available in the dialog box.</value>
	<Category("File Dialog")>
	<DefaultValue("Text Files (*.TXT;*.NFO;*.ME)|*.TXT;*.NFO;*.ME|All Files (*.*)|*.*")>
	Public Property [Filter]() As String
		Get
			Return _OpenFileDialog.Filter
		End Get
		Set(ByVal value As String)
			_OpenFileDialog.Filter = value
		End Set
	End Property


	''' <summary>Gets or sets the index of the filter currently selected in the file dialog box</summary>
	''' <value>The one-based index of the filter. The default value is 1.</value>
	<Category("File Dialog")>
	<DefaultValue(1)>
	Public Property [FilterIndex]() As Integer
		Get
			Return _OpenFileDialog.FilterIndex
		End Get
		Set(ByVal value As Integer)
			_OpenFileDialog.FilterIndex = value
		End Set
	End Property


	''' <summary>Gets or sets the initial directory displayed by the file dialog box</summary>
	''' <value>The initial directory displayed by the file dialog box.</value>
	<Category("File Dialog")>
	<DefaultValue("Desktop")>
	Public Property [InitialDirectory]() As String
		Get
			Return _OpenFileDialog.InitialDirectory
		End Get
		Set(ByVal value As String)
			_OpenFileDialog.InitialDirectory = value
		End Set
	End Property


	''' <summary>Gets or sets a value that determines whether the Input File Dialog box allows multiple files to be selected.</summary>
	''' <value>'true' if multiple files can be selected; otherwise, 'false'. The default is 'false'</value>
	<Category("File Dialog")>
	<DefaultValue(False)>
	Public Property [MultiSelect]() As Boolean
		Get
			Return _OpenFileDialog.Multiselect
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.Multiselect = value
		End Set
	End Property


	''' <summary>Gets or sets a value indicating whether the file dialog box restores the current directory before closing</summary>
	''' <value>'true' if the dialog box restores the current directory before closing; otherwise 'false'. The default value is 'true'.</value>
	<Category("File Dialog")>
	<DefaultValue(True)>
	Public Property [RestoreDirectory]() As Boolean
		Get
			Return _OpenFileDialog.RestoreDirectory
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.RestoreDirectory = value
		End Set
	End Property


	''' <summary>Gets or sets a value indicating whether the file dialog box is displayed with the Help button.</summary>
	''' <value>'true' if the help button is displayed; otherwise 'false'. The default is 'false'</value>
	<Category("File Dialog")>
	<DefaultValue(False)>
	Public Property [ShowHelp]() As Boolean
		Get
			Return _OpenFileDialog.ShowHelp
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.ShowHelp = value
		End Set
	End Property


	''' <summary>Gets or sets a value indicating whether the Read-Only checkbox is displayed on the dialog box</summary>
	''' <value>'true' if the checkbox is displayed; otherwise 'false'. The default value is 'true'.</value>
	<Category("File Dialog")>
	<DefaultValue(True)>
	Public Property [ShowReadOnly]() As Boolean
		Get
			Return _OpenFileDialog.ShowReadOnly
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.ShowReadOnly = value
		End Set
	End Property


	''' <summary>Gets or sets a value indicating whether the dialog box supports displaying and saving files that have multiple file name extensions</summary>
	''' <value>'true' if the dialog box supports multiple file name extensions; the default value is 'true'.</value>
	<Category("File Dialog")>
	<DefaultValue(True)>
	Public Property [SupportMultiDottedExtensions]() As Boolean
		Get
			Return _OpenFileDialog.SupportMultiDottedExtensions
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.SupportMultiDottedExtensions = value
		End Set
	End Property


	''' <summary>Gets Or sets an arbitrary object associated with this file dialog box.</summary>
	''' <value>An object associated with this file dialog box. The default is a null reference (Nothing in Visual Basic).</value>
	<Category("File Dialog")>
	Public Property FileDialogTag() As Object
		Get
			Return _OpenFileDialog.Tag
		End Get
		Set(ByVal value As Object)
			_OpenFileDialog.Tag = value
		End Set
	End Property


	''' <summary>Gets or sets the file dialog box title.</summary>
	''' <value>The file dialog box title. The default value is "Select Input File".</value>
	<Category("File Dialog")>
	<DefaultValue("Select Input File")>
	Public Property [Title]() As String
		Get
			Return _OpenFileDialog.Title
		End Get
		Set(ByVal value As String)
			_OpenFileDialog.Title = value
		End Set
	End Property


	''' <summary>Gets or sets a value indicating whether the dialog box accepts only valid Win32 file names.</summary>
	''' <value>'true' if the dialog box accepts only valid Win32 file names; otherwise, 'false'. The default value is 'true'.</value>
	<Category("File Dialog")>
	<DefaultValue(True)>
	Public Property [ValidateNames]() As Boolean
		Get
			Return _OpenFileDialog.ValidateNames
		End Get
		Set(ByVal value As Boolean)
			_OpenFileDialog.ValidateNames = value
		End Set
	End Property

	''' <summary>
	''' If the button is missing, the setter ignores the value. Values go straight onto the button
	''' and are not kept anywhere else.
	''' </summary>
	<Category("Button")>
	Public Property ButtonForeColor() As System.Drawing.Color
		Get
			Return CType(IIf(_button Is Nothing, Nothing, _button.ForeColor), System.Drawing.Color)
		End Get
		Set(ByVal value As System.Drawing.Color)
			If _button IsNot Nothing Then
				_button.ForeColor = value
			End If
		End Set
	End Property

	<Category("Button")>
	Public Property ButtonBackColor() As System.Drawing.Color
		Get
			Return CType(IIf(_button Is Nothing, Nothing, _button.BackColor), System.Drawing.Color)
		End Get
		Set(ByVal value As System.Drawing.Color)
			If _button IsNot Nothing Then
				_button.BackColor = value
			End If
		End Set
	End Property

	<Category("Button")>
	Public Property ButtonFont() As System.Drawing.Font
		Get
			Return CType(IIf(_button Is Nothing, Nothing, _button.Font), System.Drawing.Font)
		End Get
		Set(ByVal value As System.Drawing.Font)
			If _button IsNot Nothing Then
				_button.Font = value
			End If
		End Set
	End Property

	<Category("Button")>
	Public Property ButtonFlatAppearance() As System.Windows.Forms.FlatStyle
		Get
			Return CType(IIf(_button Is Nothing, Nothing, _button.FlatStyle), System.Windows.Forms.FlatStyle)
		End Get
		Set(ByVal value As System.Windows.Forms.FlatStyle)
			If _button IsNot Nothing Then
				_button.FlatStyle = value
			End If
		End Set
	End Property

	<Category("Button")>
	Public Property ButtonTextAlign() As System.Drawing.ContentAlignment
		Get
			Return CType(IIf(_button Is Nothing, Nothing, _button.TextAlign), System.Drawing.ContentAlignment)
		End Get
		Set(ByVal value As System.Drawing.ContentAlignment)
			If _button IsNot Nothing Then
				_button.TextAlign = value
			End If
		End Set
	End Property

#End Region

	''' <summary>
	''' The button is added and positioned before the base call, so handlers of ParentChanged
	''' already see it in place. Removing the control from its parent leaves the button where it
	''' was.
	''' </summary>
	Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
		If Me.Parent IsNot Nothing Then
			Me.Parent.Controls.Add(_button) 'add button
			RemoveHandler _button.Click, AddressOf Me.OnButtonClick
			AddHandler _button.Click, AddressOf Me.OnButtonClick
			Me.setControlsPosition()
		End If

		MyBase.OnParentChanged(e)

	End Sub

	''' <summary>for proper position on move</summary>
	''' <param name="e"></param>
	''' <remarks></remarks>
	Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
		' The button's position comes from this control's Left and Top, so it has to be recomputed
		' every time the box moves.
		Me.setControlsPosition()
		MyBase.OnLocationChanged(e)
	End Sub

	Protected Overrides Sub setControlsPosition()
		MyBase.setControlsPosition()

		If _button IsNot Nothing Then 'and set buttons to its place
			_button.Text = _buttonText
			' The button starts _offset pixels past the right edge. For example, Left 10, Width
			' 200 and _offset 4 put it at 214.
			_button.Left = Me.Left + Me.Width + Me._offset
			_button.Top = Me.Top
			_button.Height = Me.Height
			_button.Cursor = System.Windows.Forms.Cursors.Hand
			' The button's width is the measured text width plus 15 pixels of padding. For
			' example, a text 9 px wide gives a button 24 px wide. TextRenderer measures without a
			' handle, which CreateGraphics would create here before the parent has one.
			_button.Width = TextRenderer.MeasureText(_buttonText, _button.Font).Width + 15
			_button.Visible = True
		End If

	End Sub

	Protected Overridable Sub OnButtonClick(ByVal sender As Object, ByVal e As EventArgs)
		' This is raised before the dialog opens, so a handler can still change Filter, Title or
		' other settings for this showing. The sender is the button, not this control.
		RaiseEvent LabeledButtonClick(sender, e)

		Dim newFile As String
		' When the box holds a valid path whose folder exists, the dialog opens in that folder with
		' the name preselected. Otherwise it keeps whatever folder and name it had last time.
		If Me.Text <> "" AndAlso Me.Text.IndexOfAny(Path.GetInvalidPathChars()) < 0 AndAlso Directory.Exists(Path.GetDirectoryName(Me.Text)) Then
			_OpenFileDialog.InitialDirectory = Path.GetDirectoryName(Me.Text)
			_OpenFileDialog.FileName = Path.GetFileName(Me.Text)
		End If
		' On Cancel, Text is left unchanged and FileSelected is not raised.
		If _OpenFileDialog.ShowDialog = DialogResult.OK Then
			newFile = ""
			Dim isChange As Boolean = False
			If _OpenFileDialog.FileNames.Length > 1 Then
				' Several files are joined with each name quoted and separated by "; ". For
				' example, C:\a.txt and C:\b.txt become "C:\a.txt"; "C:\b.txt".
				newFile = """" & Join(_OpenFileDialog.FileNames, """; """) & """"
			Else
				newFile = _OpenFileDialog.FileName
			End If
			' FileSelected is raised only when the text actually changes, so choosing the same
			' file again raises only LabeledButtonClick.
			If newFile <> Me.Text Then
				isChange = True
			End If
			' Text is set before FileSelected is raised, so handlers read the new path.
			Me.Text = newFile
			If isChange Then
				RaiseEvent FileSelected(Me, EventArgs.Empty)
			End If
		End If
	End Sub

#End Region

End Class
