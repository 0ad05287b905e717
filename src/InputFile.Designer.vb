Partial Class InputFile
	Inherits LabeledTextBox

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso _button IsNot Nothing Then
			_button.Dispose()
		End If
		If disposing AndAlso _OpenFileDialog IsNot Nothing Then
			_OpenFileDialog.Dispose()
		End If
		If disposing AndAlso (components IsNot Nothing) Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer = Nothing

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
		components = New System.ComponentModel.Container
	End Sub

End Class
