Imports System.Drawing.Drawing2D

''' <summary>
''' The themed button of the options and update windows. Its look comes from Customization: six
''' 32-bit ARGB colours in base64, in this order: face top, face bottom, face under the mouse,
''' border, text, inner highlight.
''' </summary>
Public Class CrystalClearButton
    Inherits Control

    ''' <summary>
    ''' Default look, in Customization's order: face top, face bottom, face top under the mouse,
    ''' border, text, inner highlight; OnPaint reads them by index.
    ''' </summary>
    Private Colors As Color() = {Color.FromArgb(230, 230, 230), Color.FromArgb(210, 210, 210), Color.FromArgb(230, 230, 230), Color.FromArgb(170, 170, 170), Color.Black, Color.White}
    Private State As MouseState = MouseState.None
    Private _image As Image
    Private _noRounding As Boolean
    Private _transparent As Boolean

    Public Sub New()
        ' SupportsTransparentBackColor lets Transparent assign Color.Transparent to BackColor,
        ' which WinForms otherwise rejects; ResizeRedraw repaints because the outline depends on
        ' the size.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Public Property Customization As String
        Get
            ' Each colour's ToArgb value becomes four bytes in machine byte order, so six colours
            ' give 24 bytes and a 32-character base64 string.
            Dim bytes As New List(Of Byte)
            For Each c In Colors
                bytes.AddRange(BitConverter.GetBytes(c.ToArgb()))
            Next
            Return Convert.ToBase64String(bytes.ToArray())
        End Get
        Set(value As String)
            ' Reads four bytes per colour at offset i*4, so bytes past 24 are ignored; a shorter
            ' value throws partway, after the earlier colours have already been replaced.
            Dim bytes = Convert.FromBase64String(value)
            For i = 0 To Colors.Length - 1
                Colors(i) = Color.FromArgb(BitConverter.ToInt32(bytes, i * 4))
            Next
            Invalidate()
        End Set
    End Property

    Public Property Image As Image
        Get
            Return _image
        End Get
        Set(value As Image)
            _image = value
            Invalidate()
        End Set
    End Property

    Public Property NoRounding As Boolean
        Get
            Return _noRounding
        End Get
        Set(value As Boolean)
            _noRounding = value
            Invalidate()
        End Set
    End Property

    ''' <summary>When set, the face is not filled and the parent shows through.</summary>
    Public Property Transparent As Boolean
        Get
            Return _transparent
        End Get
        Set(value As Boolean)
            _transparent = value
            ' Turning Transparent off always sets BackColor to SystemColors.Control, whatever
            ' BackColor was before.
            BackColor = If(value, Color.Transparent, SystemColors.Control)
            Invalidate()
        End Set
    End Property

    Private Sub SetState(value As MouseState)
        State = value
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        MyBase.OnMouseEnter(e)
        SetState(MouseState.Over)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        SetState(MouseState.None)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        SetState(MouseState.Down)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' Release returns to Over because the pointer is still on the button; OnMouseLeave later
        ' moves it to None.
        SetState(MouseState.Over)
    End Sub

    Protected Overrides Sub OnEnabledChanged(e As EventArgs)
        MyBase.OnEnabledChanged(e)
        ' Block only greys the text in OnPaint; re-enabling gives None, wherever the pointer is.
        SetState(If(Enabled, MouseState.None, MouseState.Block))
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    Private Function Outline(bounds As Rectangle) As GraphicsPath
        Dim path As New GraphicsPath
        If NoRounding Then
            path.AddRectangle(bounds)
        Else
            ' Arc diameter, so the corner radius is 3 pixels; the arcs run clockwise from the
            ' top-left, and the path joins them with straight edges.
            Const d = 6
            path.AddArc(bounds.X, bounds.Y, d, d, 180, 90)
            path.AddArc(bounds.Right - d, bounds.Y, d, d, 270, 90)
            path.AddArc(bounds.Right - d, bounds.Bottom - d, d, d, 0, 90)
            path.AddArc(bounds.X, bounds.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
        End If
        Return path
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        ' One pixel smaller so the stroked right and bottom edges stay inside the control; below 3
        ' pixels wide or high nothing is painted, the text included.
        Dim bounds As New Rectangle(0, 0, Width - 1, Height - 1)
        If bounds.Width < 2 OrElse bounds.Height < 2 Then Return
        Using path = Outline(bounds)
            If Not Transparent Then
                Dim top = If(State = MouseState.Over, Colors(2), Colors(0))
                Dim bottom = Colors(1)
                ' Pressing swaps the gradient ends, so the default grey of 230 over 210 becomes
                ' 210 over 230.
                If State = MouseState.Down Then
                    Dim t = top : top = bottom : bottom = t
                End If
                Using face As New LinearGradientBrush(bounds, top, bottom, 90.0F)
                    g.FillPath(face, path)
                End Using
                ' Inset one pixel so it traces just inside the border; in Transparent mode only
                ' the border below is drawn.
                Using inner = Outline(New Rectangle(1, 1, Width - 3, Height - 3)), highlight As New Pen(Colors(5))
                    g.DrawPath(highlight, inner)
                End Using
            End If
            Using border As New Pen(Colors(3))
                g.DrawPath(border, path)
            End Using
        End Using
        Dim textBounds = bounds
        If Image IsNot Nothing Then
            ' The image becomes a square of side min(image height, Height − 6), vertically centred
            ' at x 4: with Height 30, a 16-pixel image goes at y 7 and the text starts at x 22
            ' with width Width − 24; a 48-pixel image shrinks to 24 at y 3.
            Dim side = Math.Min(Image.Height, Height - 6)
            g.DrawImage(Image, 4, (Height - side) \ 2, side, side)
            textBounds = New Rectangle(side + 6, 0, Width - side - 8, Height)
        End If
        Dim textColor = If(State = MouseState.Block, SystemColors.GrayText, Colors(4))
        TextRenderer.DrawText(g, Text, Font, textBounds, textColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
    End Sub
End Class
