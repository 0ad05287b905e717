Imports System.ComponentModel

''' <summary>
''' Text box with a label beside it on the left. Like the button of InputFile, the label is not a
''' child of this control: it is added to the parent's Controls and placed offset pixels to the
''' left of the box, and Dispose releases it.
''' </summary>
Public Class LabeledTextBox
    Inherits TextBox

    Protected _label As New Label
    Protected _offset As Integer = 5
    Private _parent As Control

    Public Sub New()
        _label.AutoSize = True
        _label.BackColor = Color.Transparent
    End Sub

    <Category("Label")>
    Public Property LabelText() As String
        Get
            Return _label.Text
        End Get
        Set(ByVal value As String)
            _label.Text = value
            ' The label's width follows its text, so the label moves to keep its right edge in place.
            If Me.Parent IsNot Nothing Then Me.setControlsPosition()
        End Set
    End Property

    <Category("Label")>
    Public Property LabelFont() As Font
        Get
            Return _label.Font
        End Get
        Set(ByVal value As Font)
            _label.Font = value
            If Me.Parent IsNot Nothing Then Me.setControlsPosition()
        End Set
    End Property

    <Category("Label")>
    Public Property LabelForeColor() As Color
        Get
            Return _label.ForeColor
        End Get
        Set(ByVal value As Color)
            _label.ForeColor = value
        End Set
    End Property

    <Category("Label")>
    Public Property LabelBackColor() As Color
        Get
            Return _label.BackColor
        End Get
        Set(ByVal value As Color)
            _label.BackColor = value
        End Set
    End Property

    ''' <summary>The gap in pixels between the label and the box.</summary>
    <Category("Label")>
    <DefaultValue(5)>
    Public Property offset() As Integer
        Get
            Return _offset
        End Get
        Set(ByVal value As Integer)
            _offset = value
            If Me.Parent IsNot Nothing Then Me.setControlsPosition()
        End Set
    End Property

    ''' <summary>
    ''' Adds the label to the new parent. The parent's layout, which follows a form's scaling of its
    ''' children, places the label again, since the scaling moves it on its own.
    ''' </summary>
    Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
        If _parent IsNot Nothing Then RemoveHandler _parent.Layout, AddressOf Me.Parent_Layout
        _parent = Me.Parent
        If _parent IsNot Nothing Then
            _parent.Controls.Add(_label)
            AddHandler _parent.Layout, AddressOf Me.Parent_Layout
            Me.setControlsPosition()
        End If
        MyBase.OnParentChanged(e)
    End Sub

    Private Sub Parent_Layout(ByVal sender As Object, ByVal e As LayoutEventArgs)
        Me.setControlsPosition()
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        Me.setControlsPosition()
        MyBase.OnLocationChanged(e)
    End Sub

    ''' <summary>
    ''' Puts the label's right edge offset pixels left of the box, level with it. For example, Left
    ''' 100, a label 40 wide and offset 5 put the label at 55.
    ''' </summary>
    Protected Overridable Sub setControlsPosition()
        If _label IsNot Nothing Then
            _label.Left = Me.Left - Me._offset - _label.Width
            _label.Top = Me.Top + (Me.Height - _label.Height) \ 2
        End If
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _label IsNot Nothing Then
            _label.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
