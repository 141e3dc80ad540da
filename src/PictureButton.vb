''' <summary>
''' The image button of every screen: paints BackgroundImage, PressedImage while pressed, and its
''' Text in ForeColor.
''' </summary>
Public Class PictureButton
    Inherits Control

    Private _pressedImage As Image
    Private pressed As Boolean
    Private clicked As Boolean

    ' A tap on a key leaves the focus in the box being typed into; the keypads check Focused.
    Public Sub New()
        SetStyle(ControlStyles.Selectable, False)
    End Sub

    Public Property PressedImage() As Image
        Get
            Return _pressedImage
        End Get
        Set(ByVal value As Image)
            _pressedImage = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        pressed = True
        clicked = False
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    ' Every tap is a Click, so a key tapped twice quickly types twice (the second tap of a double
    ' click raises no Click of its own).
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        pressed = False
        Invalidate()
        MyBase.OnMouseUp(e)
        If Not clicked And e.Button = MouseButtons.Left And ClientRectangle.Contains(e.Location) Then OnClick(EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        clicked = True
        MyBase.OnClick(e)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        Invalidate()
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim img As Image = BackgroundImage
        If pressed And Not _pressedImage Is Nothing Then img = _pressedImage
        e.Graphics.Clear(BackColor)
        If Not img Is Nothing Then e.Graphics.DrawImage(img, ClientRectangle)
        Dim fmt As New StringFormat
        fmt.Alignment = StringAlignment.Center
        fmt.LineAlignment = StringAlignment.Center
        Using b As New SolidBrush(ForeColor)
            e.Graphics.DrawString(Text, Font, b, New RectangleF(0, 0, Width, Height), fmt)
        End Using
        MyBase.OnPaint(e)
    End Sub
End Class
