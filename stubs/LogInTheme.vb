' Stand-in for the third-party "LogIn" GDI+ theme controls (LogInThemeContainer, LogInButton,
' LogInPlayButtonWithProgress, LogInLabel, LogInGroupBox, LogInProgressBar, LogInUserTextBox,
' LogInPassTextBox, LogInRichTextBox). Written from the launcher's callers (its designers and code):
' only the members they use, drawn plainly with GDI+.
Imports System.Drawing.Drawing2D

Friend Module LogInDraw
    Friend ReadOnly Centre As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}

    ''' <summary>User-painted, double-buffered, and accepting Color.Transparent as BackColor.</summary>
    Friend Const Styles As ControlStyles = ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                                           ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor

    Friend Sub Border(g As Graphics, c As Control, colour As Color)
        Using p As New Pen(colour)
            g.DrawRectangle(p, 0, 0, c.Width - 1, c.Height - 1)
        End Using
    End Sub
End Module

''' <summary>The frame of the borderless forms: title bar with text, icon and caption buttons; dragging it moves the form.</summary>
Public Class LogInThemeContainer
    Inherits ContainerControl

    Private Const HeaderHeight As Integer = 35
    Private Const ButtonWidth As Integer = 30
    Private _hover As String = ""
    Private _dragFrom As Point? = Nothing

    Public Property AllowClose As Boolean = True
    Public Property AllowMaximize As Boolean = True
    Public Property AllowMinimize As Boolean = True
    Public Property ShowIcon As Boolean = True
    Public Property BaseColour As Color = Color.FromArgb(35, 35, 35)
    Public Property BorderColour As Color = Color.FromArgb(60, 60, 60)
    Public Property ContainerColour As Color = Color.FromArgb(54, 54, 54)
    Public Property FontColour As Color = Color.White
    Public Property HoverColour As Color = Color.FromArgb(42, 42, 42)
    Public Property FontSize As Single = 12

    Public Sub New()
        SetStyle(Styles, True)
    End Sub

    ''' <summary>The caption buttons shown, right to left: "X" close, "M" maximise, "_" minimise.</summary>
    Private Function CaptionButtons() As List(Of KeyValuePair(Of String, Rectangle))
        Dim list As New List(Of KeyValuePair(Of String, Rectangle))
        Dim x As Integer = Width - 1
        For Each b In {New KeyValuePair(Of String, Boolean)("X", AllowClose), New KeyValuePair(Of String, Boolean)("M", AllowMaximize), New KeyValuePair(Of String, Boolean)("_", AllowMinimize)}
            If b.Value Then
                x -= ButtonWidth
                list.Add(New KeyValuePair(Of String, Rectangle)(b.Key, New Rectangle(x, 1, ButtonWidth, HeaderHeight - 2)))
            End If
        Next
        Return list
    End Function

    Private Function ButtonAt(p As Point) As String
        For Each b In CaptionButtons()
            If b.Value.Contains(p) Then Return b.Key
        Next
        Return ""
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        g.Clear(BaseColour)
        Using body As New SolidBrush(ContainerColour)
            g.FillRectangle(body, 1, HeaderHeight, Width - 2, Height - HeaderHeight - 1)
        End Using
        Dim textX As Integer = 10
        If ShowIcon AndAlso ParentForm IsNot Nothing AndAlso ParentForm.Icon IsNot Nothing Then
            g.DrawIcon(ParentForm.Icon, New Rectangle(10, (HeaderHeight - 16) \ 2, 16, 16))
            textX = 32
        End If
        Using f As New Font(Font.FontFamily, FontSize), b As New SolidBrush(FontColour), p As New Pen(FontColour, 1.5F)
            g.DrawString(Text, f, b, New RectangleF(textX, 0, Width, HeaderHeight), New StringFormat With {.LineAlignment = StringAlignment.Center})
            For Each cb In CaptionButtons()
                Dim r = cb.Value
                If cb.Key = _hover Then
                    Using h As New SolidBrush(HoverColour)
                        g.FillRectangle(h, r)
                    End Using
                End If
                Dim cx As Integer = r.X + r.Width \ 2, cy As Integer = r.Y + r.Height \ 2
                Select Case cb.Key
                    Case "X"
                        g.DrawLine(p, cx - 5, cy - 5, cx + 5, cy + 5)
                        g.DrawLine(p, cx - 5, cy + 5, cx + 5, cy - 5)
                    Case "M"
                        g.DrawRectangle(p, cx - 5, cy - 5, 10, 10)
                    Case "_"
                        g.DrawLine(p, cx - 5, cy + 4, cx + 5, cy + 4)
                End Select
            Next
        End Using
        Border(g, Me, BorderColour)
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button = MouseButtons.Left AndAlso e.Y < HeaderHeight AndAlso ButtonAt(e.Location) = "" Then _dragFrom = e.Location
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim form = ParentForm
        If _dragFrom.HasValue AndAlso form IsNot Nothing AndAlso form.WindowState = FormWindowState.Normal Then
            form.Location = New Point(form.Left + e.X - _dragFrom.Value.X, form.Top + e.Y - _dragFrom.Value.Y)
        End If
        Dim over = ButtonAt(e.Location)
        If over <> _hover Then
            _hover = over
            Invalidate(New Rectangle(0, 0, Width, HeaderHeight))
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        If _hover <> "" Then
            _hover = ""
            Invalidate(New Rectangle(0, 0, Width, HeaderHeight))
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        _dragFrom = Nothing
        Dim form = ParentForm
        If e.Button <> MouseButtons.Left OrElse form Is Nothing Then Return
        Select Case ButtonAt(e.Location)
            Case "X"
                form.Close()
            Case "M"
                form.WindowState = If(form.WindowState = FormWindowState.Maximized, FormWindowState.Normal, FormWindowState.Maximized)
            Case "_"
                form.WindowState = FormWindowState.Minimized
        End Select
    End Sub
End Class

''' <summary>Flat button: BaseColour, HoverColour under the mouse, PressedColour while held; Text in FontColour.</summary>
Public Class LogInButton
    Inherits Control

    Protected Hovered As Boolean
    Protected Pressed As Boolean

    Public Property BaseColour As Color = Color.FromArgb(35, 35, 35)
    Public Property BorderColour As Color = Color.FromArgb(25, 25, 25)
    Public Property FontColour As Color = Color.White
    Public Property HoverColour As Color = Color.FromArgb(42, 42, 42)
    Public Property PressedColour As Color = Color.FromArgb(47, 47, 47)
    Public Property ProgressColour As Color = Color.FromArgb(0, 191, 255)

    Public Sub New()
        SetStyle(Styles, True)
    End Sub

    Protected Function FaceColour() As Color
        If Not Enabled Then Return BaseColour
        If Pressed Then Return PressedColour
        If Hovered Then Return HoverColour
        Return BaseColour
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Using b As New SolidBrush(FaceColour())
            e.Graphics.FillRectangle(b, ClientRectangle)
        End Using
        DrawTextAndBorder(e.Graphics)
    End Sub

    Protected Sub DrawTextAndBorder(g As Graphics)
        Using b As New SolidBrush(If(Enabled, FontColour, Color.FromArgb(140, FontColour)))
            g.DrawString(Text, Font, b, New RectangleF(0, 0, Width, Height), Centre)
        End Using
        Border(g, Me, BorderColour)
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnEnabledChanged(e As EventArgs)
        MyBase.OnEnabledChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        MyBase.OnMouseEnter(e)
        Hovered = True
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        Hovered = False
        Pressed = False
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button = MouseButtons.Left Then Pressed = True : Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        Pressed = False
        Invalidate()
    End Sub
End Class

''' <summary>A LogInButton whose face also fills with ProgressColour for Value out of Maximum.</summary>
Public Class LogInPlayButtonWithProgress
    Inherits LogInButton

    Private _value As Integer
    Private _maximum As Integer = 100

    Public Property Value As Integer
        Get
            Return _value
        End Get
        Set(v As Integer)
            _value = v
            Invalidate()
        End Set
    End Property

    Public Property Maximum As Integer
        Get
            Return _maximum
        End Get
        Set(v As Integer)
            _maximum = v
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Using b As New SolidBrush(FaceColour())
            e.Graphics.FillRectangle(b, ClientRectangle)
        End Using
        If _maximum > 0 AndAlso _value > 0 Then
            Using b As New SolidBrush(ProgressColour)
                e.Graphics.FillRectangle(b, 0, 0, CInt(Width * Math.Min(_value, _maximum) / _maximum), Height)
            End Using
        End If
        DrawTextAndBorder(e.Graphics)
    End Sub
End Class

''' <summary>A Label; FontColour is its ForeColor.</summary>
Public Class LogInLabel
    Inherits Label

    Public Property FontColour As Color
        Get
            Return ForeColor
        End Get
        Set(v As Color)
            ForeColor = v
        End Set
    End Property
End Class

''' <summary>A panel with a header strip showing Text.</summary>
Public Class LogInGroupBox
    Inherits Panel

    Private Const HeaderHeight As Integer = 28

    Public Property BorderColour As Color = Color.FromArgb(35, 35, 35)
    Public Property HeaderColour As Color = Color.FromArgb(42, 42, 42)
    Public Property MainColour As Color = Color.FromArgb(47, 47, 47)
    Public Property TextColour As Color = Color.White

    Public Sub New()
        SetStyle(Styles, True)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        Using main As New SolidBrush(MainColour), header As New SolidBrush(HeaderColour), t As New SolidBrush(TextColour)
            g.FillRectangle(main, ClientRectangle)
            g.FillRectangle(header, 0, 0, Width, HeaderHeight)
            g.DrawString(Text, Font, t, New RectangleF(8, 0, Width - 8, HeaderHeight), New StringFormat With {.LineAlignment = StringAlignment.Center})
        End Using
        Using p As New Pen(BorderColour)
            g.DrawLine(p, 0, HeaderHeight, Width, HeaderHeight)
        End Using
        Border(g, Me, BorderColour)
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub
End Class

''' <summary>Progress bar: Value out of Maximum in ProgressColour (a gradient to SecondColour when TwoColour), with the percentage in FontColour.</summary>
Public Class LogInProgressBar
    Inherits Control

    Private _value As Integer
    Private _maximum As Integer = 100

    Public Property BaseColour As Color = Color.FromArgb(42, 42, 42)
    Public Property BorderColour As Color = Color.FromArgb(35, 35, 35)
    Public Property FontColour As Color = Color.FromArgb(50, 50, 50)
    Public Property ProgressColour As Color = Color.FromArgb(0, 191, 255)
    Public Property SecondColour As Color = Color.FromArgb(0, 191, 255)
    Public Property TwoColour As Boolean = True

    Public Sub New()
        SetStyle(Styles, True)
    End Sub

    Public Property Value As Integer
        Get
            Return _value
        End Get
        Set(v As Integer)
            _value = v
            Invalidate()
        End Set
    End Property

    Public Property Maximum As Integer
        Get
            Return _maximum
        End Get
        Set(v As Integer)
            _maximum = v
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        g.Clear(BaseColour)
        Dim fraction As Double = If(_maximum > 0, Math.Max(0, Math.Min(_value, _maximum)) / _maximum, 0)
        Dim filled As Integer = CInt(Width * fraction)
        If filled > 0 Then
            Dim r As New Rectangle(0, 0, filled, Height)
            Using b As Brush = If(TwoColour, CType(New LinearGradientBrush(r, ProgressColour, SecondColour, LinearGradientMode.Vertical), Brush), New SolidBrush(ProgressColour))
                g.FillRectangle(b, r)
            End Using
        End If
        Using t As New SolidBrush(FontColour)
            g.DrawString(CInt(fraction * 100) & "%", Font, t, New RectangleF(0, 0, Width, Height), Centre)
        End Using
        Border(g, Me, BorderColour)
    End Sub
End Class

''' <summary>A bordered box around an editable System.Windows.Forms.TextBox, which holds Text.</summary>
Public Class LogInUserTextBox
    Inherits Control

    Private ReadOnly _box As New TextBox With {.BorderStyle = BorderStyle.None}
    Private _border As Color = Color.FromArgb(35, 35, 35)

    Public Sub New()
        SetStyle(Styles, True)
        Controls.Add(_box)
        AddHandler _box.TextChanged, Sub(s, e) OnTextChanged(e)
        BackgroundColour = Color.FromArgb(42, 42, 42)
        TextColour = Color.White
    End Sub

    Public Property BackgroundColour As Color
        Get
            Return _box.BackColor
        End Get
        Set(v As Color)
            _box.BackColor = v
            Invalidate()
        End Set
    End Property

    Public Property TextColour As Color
        Get
            Return _box.ForeColor
        End Get
        Set(v As Color)
            _box.ForeColor = v
        End Set
    End Property

    Public Property BorderColour As Color
        Get
            Return _border
        End Get
        Set(v As Color)
            _border = v
            Invalidate()
        End Set
    End Property

    Public Overrides Property Text As String
        Get
            Return _box.Text
        End Get
        Set(v As String)
            _box.Text = v
        End Set
    End Property

    Public Property UseSystemPasswordChar As Boolean
        Get
            Return _box.UseSystemPasswordChar
        End Get
        Set(v As Boolean)
            _box.UseSystemPasswordChar = v
        End Set
    End Property

    Public Property [ReadOnly] As Boolean
        Get
            Return _box.ReadOnly
        End Get
        Set(v As Boolean)
            _box.ReadOnly = v
        End Set
    End Property

    Public Property MaxLength As Integer
        Get
            Return _box.MaxLength
        End Get
        Set(v As Integer)
            _box.MaxLength = v
        End Set
    End Property

    Public Property Multiline As Boolean
        Get
            Return _box.Multiline
        End Get
        Set(v As Boolean)
            _box.Multiline = v
            PlaceBox()
        End Set
    End Property

    Public Property TextAlign As HorizontalAlignment
        Get
            Return _box.TextAlign
        End Get
        Set(v As HorizontalAlignment)
            _box.TextAlign = v
        End Set
    End Property

    Private Sub PlaceBox()
        If _box.Multiline Then
            _box.SetBounds(5, 5, Width - 10, Height - 10)
        Else
            _box.SetBounds(6, (Height - _box.Height) \ 2, Width - 12, _box.Height)
        End If
    End Sub

    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
        MyBase.OnLayout(e)
        PlaceBox()
    End Sub

    Protected Overrides Sub OnFontChanged(e As EventArgs)
        MyBase.OnFontChanged(e)
        _box.Font = Font
        PlaceBox()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Using b As New SolidBrush(BackgroundColour)
            e.Graphics.FillRectangle(b, ClientRectangle)
        End Using
        Border(e.Graphics, Me, _border)
    End Sub
End Class

''' <summary>The same box, used for passwords (the designer sets UseSystemPasswordChar).</summary>
Public Class LogInPassTextBox
    Inherits LogInUserTextBox
End Class

''' <summary>A bordered box around a System.Windows.Forms.RichTextBox, which holds Text.</summary>
Public Class LogInRichTextBox
    Inherits Control

    Private ReadOnly _box As New RichTextBox With {.BorderStyle = BorderStyle.None, .Dock = DockStyle.Fill}
    Public Property BorderColour As Color = Color.FromArgb(35, 35, 35)

    Public Sub New()
        SetStyle(Styles, True)
        Padding = New Padding(3)
        Controls.Add(_box)
        AddHandler _box.TextChanged, Sub(s, e) OnTextChanged(e)
        BaseColour = Color.FromArgb(42, 42, 42)
        TextColour = Color.White
    End Sub

    Public Property BaseColour As Color
        Get
            Return _box.BackColor
        End Get
        Set(v As Color)
            _box.BackColor = v
            Invalidate()
        End Set
    End Property

    Public Property TextColour As Color
        Get
            Return _box.ForeColor
        End Get
        Set(v As Color)
            _box.ForeColor = v
        End Set
    End Property

    Public Overrides Property Text As String
        Get
            Return _box.Text
        End Get
        Set(v As String)
            _box.Text = v
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Using b As New SolidBrush(BaseColour)
            e.Graphics.FillRectangle(b, ClientRectangle)
        End Using
        Border(e.Graphics, Me, BorderColour)
    End Sub
End Class
