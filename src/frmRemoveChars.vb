''' <summary>
''' Dialog that asks for character positions in one of three modes, chosen by radio button: a From
''' and To range, a First count or a Last count. The constructor styles the buttons, wires each text
''' box's TextChanged and GotFocus and each radio's Click to ValueChanged, and starts the form in
''' range mode. RadioSelected enables only the boxes for the chosen mode. ValueChanged cleans all
''' four inputs to non-negative integers and enables Continue only when the chosen mode's numbers
''' fall below the count shown in lblNumChars. The caller reads the outcome through DialogResult,
''' which the two buttons set.
''' </summary>
Public Class frmRemoveChars
    Public Sub New()
        InitializeComponent()

        UpdateButton(btnAbort, Color.FromArgb(255, 196, 50, 50), Color.FromArgb(255, 255, 96, 96))
        UpdateButton(btnContinue, Color.FromArgb(255, 50, 50, 196), Color.FromArgb(255, 96, 96, 255))

        AddHandler btnAbort.Click, AddressOf Abort_Click
        AddHandler btnContinue.Click, AddressOf Continue_Click

        AddHandler txtFrom.TextChanged, AddressOf ValueChanged
        AddHandler txtTo.TextChanged, AddressOf ValueChanged
        AddHandler txtFirst.TextChanged, AddressOf ValueChanged
        AddHandler txtLast.TextChanged, AddressOf ValueChanged
        AddHandler Me.Activated, AddressOf Form_Activated

        AddHandler rRange.Click, AddressOf RadioSelected
        AddHandler rStart.Click, AddressOf RadioSelected
        AddHandler rEnd.Click, AddressOf RadioSelected
        ' These handlers are added after the RadioSelected ones, so on a radio click the boxes are
        ' restyled first and Continue is then re-checked for the new mode.
        AddHandler rRange.Click, AddressOf ValueChanged
        AddHandler rStart.Click, AddressOf ValueChanged
        AddHandler rEnd.Click, AddressOf ValueChanged

        AddHandler txtFirst.GotFocus, AddressOf ValueChanged
        AddHandler txtLast.GotFocus, AddressOf ValueChanged
        AddHandler txtFrom.GotFocus, AddressOf ValueChanged
        AddHandler txtTo.GotFocus, AddressOf ValueChanged

        ' Called directly so the form opens in range mode; passing rRange as the sender selects
        ' the From/To branch.
        RadioSelected(rRange, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Each branch enables its own mode's boxes, gives them a white background and a 3D border, and
    ''' greys out the other boxes with no border, disabling them after their refresh. The branch is
    ''' chosen late-bound on Sender.Name, so renaming a radio button stops its branch from running
    ''' without any error.
    ''' </summary>
    Friend Sub RadioSelected(ByVal Sender As Object, ByVal e As EventArgs)
        Select Case Sender.Name
            Case "rRange"
                txtFrom.Enabled = True
                txtTo.Enabled = True

                txtFrom.BackColor = Color.White
                txtFrom.LabelForeColor = Color.White
                txtFrom.BorderStyle = BorderStyle.Fixed3D
                txtFrom.Refresh()

                txtTo.BackColor = Color.White
                txtTo.LabelForeColor = Color.White
                txtTo.BorderStyle = BorderStyle.Fixed3D
                txtTo.Refresh()

                txtFirst.BackColor = Color.Gray
                txtFirst.LabelForeColor = Color.DarkGray
                txtFirst.BorderStyle = BorderStyle.None

                txtLast.BackColor = Color.Gray
                txtLast.LabelForeColor = Color.DarkGray
                txtLast.BorderStyle = BorderStyle.None

                txtFirst.Refresh()
                txtLast.Refresh()

                txtFirst.Enabled = False
                txtLast.Enabled = False

            Case "rStart"
                txtFirst.Enabled = True

                txtFirst.BackColor = Color.White
                txtFirst.LabelForeColor = Color.White
                txtFirst.BorderStyle = BorderStyle.Fixed3D
                txtFirst.Refresh()

                txtFrom.BackColor = Color.Gray
                txtFrom.LabelForeColor = Color.DarkGray
                txtFrom.BorderStyle = BorderStyle.None
                txtTo.BackColor = Color.Gray
                txtTo.LabelForeColor = Color.DarkGray
                txtTo.BorderStyle = BorderStyle.None
                txtLast.BackColor = Color.Gray
                txtLast.LabelForeColor = Color.DarkGray
                txtLast.BorderStyle = BorderStyle.None

                txtFrom.Refresh()
                txtTo.Refresh()
                txtLast.Refresh()

                txtFrom.Enabled = False
                txtTo.Enabled = False
                txtLast.Enabled = False

            Case "rEnd"
                txtLast.Enabled = True

                txtLast.BackColor = Color.White
                txtLast.LabelForeColor = Color.White
                txtLast.BorderStyle = BorderStyle.Fixed3D
                txtLast.Refresh()

                txtFrom.BorderStyle = BorderStyle.None
                txtFrom.BackColor = Color.Gray
                txtFrom.LabelForeColor = Color.DarkGray
                txtTo.BorderStyle = BorderStyle.None
                txtTo.BackColor = Color.Gray
                txtTo.LabelForeColor = Color.DarkGray
                txtFirst.BorderStyle = BorderStyle.None
                txtFirst.BackColor = Color.Gray
                txtFirst.LabelForeColor = Color.DarkGray

                txtFrom.Refresh()
                txtTo.Refresh()
                txtFirst.Refresh()

                txtFrom.Enabled = False
                txtTo.Enabled = False
                txtFirst.Enabled = False
        End Select
    End Sub

    Private Sub frmRemoveChars_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Friend Sub Form_Activated(ByVal Sender As Object, ByVal e As EventArgs)
        'Calculate and cache the frame
        If Me.WindowState = FormWindowState.Minimized Then Return
        ' The old image is disposed only after the new one is assigned, so the form never holds a
        ' disposed background and repeated activations do not keep old bitmaps alive.
        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = InterfaceRoutines.CreateBGImageForControl(Me, Color.FromArgb(240, 10, 10, 50), Color.FromArgb(240, 80, 80, 180), Drawing2D.LinearGradientMode.Vertical, 0, 1)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        Me.BackgroundImageLayout = ImageLayout.Stretch

        'Render the caption bar and shadows around the form's border
        DrawForm(Me, 30)

        ' Raised after DrawForm so the two buttons sit at the top of the z-order.
        btnContinue.BringToFront()
        btnAbort.BringToFront()

    End Sub

    Public Sub Abort_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' When the form is shown with ShowDialog, assigning DialogResult closes it and hands this
        ' value to the caller.
        DialogResult = Windows.Forms.DialogResult.Abort

    End Sub
    ''' <summary>
    ''' Works like Abort_Click but returns OK; ValueChanged keeps this button disabled unless the
    ''' active mode's numbers pass.
    ''' </summary>
    Public Sub Continue_Click(ByVal sender As Object, ByVal e As EventArgs)

        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Runs on every text change, on focus and on a radio click, so Continue is re-evaluated for
    ''' the mode that is switched to.
    ''' </summary>
    Public Sub ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Empty, non-numeric or out-of-range text is reset to 0 before any conversion, and OrElse
        ' means CDbl only runs once the text is known to be numeric. The bound is checked on the
        ' absolute value, so "-2147483648" (absolute value 2147483648) is also reset, which keeps
        ' the Math.Abs(CInt(...)) below from overflowing.
        If txtTo.Text = "" Or Not IsNumeric(txtTo.Text) OrElse Math.Abs(CDbl(txtTo.Text)) > Integer.MaxValue Then
            txtTo.Text = 0
        End If
        If txtFrom.Text = "" Or Not IsNumeric(txtFrom.Text) OrElse Math.Abs(CDbl(txtFrom.Text)) > Integer.MaxValue Then
            txtFrom.Text = 0
        End If
        If txtFirst.Text = "" Or Not IsNumeric(txtFirst.Text) OrElse Math.Abs(CDbl(txtFirst.Text)) > Integer.MaxValue Then
            txtFirst.Text = 0
        End If
        If txtLast.Text = "" Or Not IsNumeric(txtLast.Text) OrElse Math.Abs(CDbl(txtLast.Text)) > Integer.MaxValue Then
            txtLast.Text = 0
        End If
        ' Every box is rewritten as a non-negative whole number; CInt rounds half to even, so
        ' "2.5" becomes 2 and "-3.7" becomes 4.
        txtTo.Text = Math.Abs(CInt(txtTo.Text))
        txtFrom.Text = Math.Abs(CInt(txtFrom.Text))
        txtFirst.Text = Math.Abs(CInt(txtFirst.Text))
        txtLast.Text = Math.Abs(CInt(txtLast.Text))

        Dim From As Integer = CInt(txtFrom.Text)
        Dim [To] As Integer = CInt(txtTo.Text)
        Dim First As Integer = CInt(txtFirst.Text)
        Dim Last As Integer = CInt(txtLast.Text)
        Dim NumChars As Integer = CInt(lblNumChars.Text)
        Dim ValueSet As Boolean = False

        ' Only the checked mode is validated, and every limit is strict. With NumChars 10, a range
        ' of From 2 and To 5 enables Continue, while To 10 or To equal to From does not; First or
        ' Last must be between 1 and 9.
        If rRange.Checked Then
            If From > 0 And [To] > 0 And [To] < NumChars Then
                If [To] > From Then ValueSet = True
            End If
        ElseIf rStart.Checked Then
            'First
            If First > 0 And First < NumChars Then
                ValueSet = True
            End If
        ElseIf rEnd.Checked Then
            'Last
            If Last > 0 And Last < NumChars Then
                ValueSet = True
            End If
        End If

        ' If no radio is checked, ValueSet stays False, so Continue is disabled as it is for
        ' failing values.
        If Not ValueSet Then
            btnContinue.Enabled = False
        Else
            btnContinue.Enabled = True
        End If

    End Sub

End Class
