Imports System.ComponentModel

''' <summary>
''' A text entry control that checks its value on Validated through ValidateMe and colors the
''' background while typing. Focus and click flags decide when text is trimmed and when it is fully
''' selected.
''' </summary>
Public Class jTextBox
    Private g As Graphics
    Private _Text As String
    Private _IsNumeric As Boolean
    ''' <summary>
    ''' Set by the first click and cleared by ValidateMe. Only the first click after validation
    ''' selects all the text.
    ''' </summary>
    Private _SelFirst As Boolean
    Private _UseMaxValue As Boolean
    Private _UseMinValue As Boolean
    Private _MaxValue As Single
    Private _MinValue As Single
    Private _DefValue As Single = 0
    Private _AllowBlank As Boolean = False
    ''' <summary>
    ''' True between Enter/GotFocus and LostFocus. While it is set, OnTextChanged leaves leading and
    ''' trailing spaces in place.
    ''' </summary>
    Private _IsFocus As Boolean

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        g = Me.CreateGraphics
        'Add any initialization after the InitializeComponent() call

    End Sub


#Region " Property Overloads "

    <Description("Only allow numeric entry."), _
    Category("Text_Entry"), _
    DefaultValue(GetType(String), "True")> _
    Public Property IsANumber() As Boolean
        Get
            Return _IsNumeric
        End Get
        Set(ByVal Value As Boolean)
            _IsNumeric = Value
        End Set
    End Property
    <Description("Only allow numeric entry."), _
        Category("Text_Entry"), _
        DefaultValue(GetType(String), "True")> _
        Public Property AllowBlank() As Boolean
        Get
            Return _AllowBlank
        End Get
        Set(ByVal Value As Boolean)
            _AllowBlank = Value
        End Set
    End Property

    <Description("Apply a maximum value to this control."), _
        Category("Text_Entry"), _
        DefaultValue(GetType(String), "False")> _
    Public Property ApplyMaximum() As Boolean
        Get
            Return _UseMaxValue
        End Get
        Set(ByVal Value As Boolean)
            _UseMaxValue = Value
        End Set
    End Property
    <Description("Apply a minimum value to this control."), _
        Category("Text_Entry"), _
        DefaultValue(GetType(String), "True")> _
    Public Property ApplyMinimum() As Boolean
        Get
            Return _UseMinValue
        End Get
        Set(ByVal Value As Boolean)
            _UseMinValue = Value
        End Set
    End Property
    <Description("Minimum number value allowed by the control."), _
        Category("Text_Entry"), _
        DefaultValue(GetType(String), "0")> _
    Public Property MinimumValue() As String
        Get
            Return _MinValue
        End Get
        Set(ByVal Value As String)
            _MinValue = Value
        End Set
    End Property
    <Description("Maximum number value allowed by the control."), _
        Category("Text_Entry"), _
        DefaultValue(GetType(String), "1000")> _
    Public Property MaximumValue() As String
        Get
            Return _MaxValue
        End Get
        Set(ByVal Value As String)
            _MaxValue = Value
        End Set
    End Property

#End Region
#Region " ShowError() "
    ''' <summary>
    ''' Leaves a salmon background, which OnTextChanged or ValidateMe clears later. Selecting all
    ''' lets the user overtype the bad value.
    ''' </summary>
    Private Sub ShowError(ByVal mes As String)
        Me.BackColor = Color.LightSalmon
        MessageBox.Show(mes, "Input ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Try
            Me.SelectAll()
        Catch ex As Exception
        End Try
        Exit Sub
    End Sub
#End Region

#Region " ValidateMe() "

    ''' <summary>
    ''' Runs after focus has already left. Corrections are written into Text, which also passes
    ''' through OnTextChanged.
    ''' </summary>
    Private Sub ValidateMe()
        Dim tmpTxt As String = Trim(Me.Text)
        Me._SelFirst = False
        If tmpTxt = "" Then
            If _AllowBlank Then
                Exit Sub
            Else
                ShowError("Value cannot be blank.")
                Exit Sub
            End If
        End If
        If _IsNumeric Then
            If IsNumeric(tmpTxt) Then
                'Check min/max values
                Me.BackColor = SystemColors.Window
                ' Single is compared with String, so the text is converted and compared as a
                ' number. Example: with a minimum of 5, "3" shows an error and the text becomes
                ' "5". The maximum is checked only when the minimum test passes.
                If _UseMinValue And _MinValue > tmpTxt Then
                    ShowError("Value of " & tmpTxt & " must greater or equal to the minimum value of " & _MinValue & ".")
                    Me.Text = _MinValue
                    Exit Sub
                Else
                    If _UseMaxValue And _MaxValue < tmpTxt Then
                        ShowError("Value of " & tmpTxt & " must less than or equal to the maximum value of " & _MaxValue & ".")
                        Me.Text = _MaxValue
                    Else
                        'valid
                    End If
                End If
            Else
                ShowError("Value must be numeric '" & tmpTxt & "'")
                ' Example: "abc" with a minimum of 0 and blanks not allowed becomes "0".
                If _AllowBlank Then tmpTxt = "" Else tmpTxt = _MinValue
                Me.Text = tmpTxt
            End If
        Else
            'Non numeric value
        End If
    End Sub
#End Region

    Private Sub jTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validated
        ValidateMe()
    End Sub
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        ' Text typed into the box keeps its spaces; ValidateMe trims what it checks.
        If Not _IsFocus Then Me.Text = Trim(Me.Text)
        If _IsNumeric Then
            'Check if this is a number yet
            If IsNumeric(Trim(Me.Text)) Then
                Me.BackColor = SystemColors.Window
            Else
                If Me.Text = "" And _AllowBlank Then
                    'Nothing to do
                Else
                    Me.BackColor = Color.LightSalmon
                End If
            End If
        Else
        End If
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' Both entry paths select all the text and mark the box as focused. SelectAll failures are
    ''' ignored.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        MyBase.OnEnter(e)
        Try
            Me.SelectAll()
        Catch ex As Exception
        End Try
        _IsFocus = True
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        Try
            Me.SelectAll()
        Catch ex As Exception
        End Try
        _IsFocus = True
    End Sub
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        MyBase.OnClick(e)
        ' Later clicks place the caret normally until ValidateMe clears the flag.
        If Not _SelFirst Then
            Try
                Me.SelectAll()
            Catch ex As Exception
            End Try
        End If
        _SelFirst = True
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
        Try
            ' Enter moves focus to the next control by sending a Tab keystroke.
            If e.KeyCode = Keys.Return Then SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub WndProc(ByRef m As _
    System.Windows.Forms.Message)
        MyBase.WndProc(m)
        Select Case m.Msg
            Case 15
        End Select
    End Sub

    Private Sub PaintNumericMark()
        Dim g As Graphics = Me.CreateGraphics
        Dim Br As New SolidBrush(SystemColors.ControlDark)
        Dim f As New Font("Tahoma", 8, FontStyle.Bold, GraphicsUnit.Pixel)
        Dim newLeft As Single = Me.Width - 21
        g.DrawString("1", f, Br, newLeft, 0)
        g.DrawString("2", f, Br, newLeft + 5, 5)
        g.DrawString("3", f, Br, newLeft + 10, 10)
    End Sub
    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        MyBase.OnLostFocus(e)
        ' Clearing the flag lets the trimming in OnTextChanged apply again.
        _IsFocus = False
    End Sub


End Class
