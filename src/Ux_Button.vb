''' <summary>
''' The button of every form: it shows UxText with UxImage or UxIcon, takes the colour UxOver while the
''' mouse is over it, UxDown while the left button is down on it, UxUp once released and UxLeave once the
''' mouse has left, and raises UxClick on a left click (a disabled control gets no mouse events).
''' </summary>
Public Class Ux_Button
    Inherits Control

    Public Event UxClick(ByVal sender As Object)

    Private _UxText As String

    Public Property UxUp As Color
    Public Property UxDown As Color
    Public Property UxOver As Color
    Public Property UxLeave As Color
    Public Property UxImage As Image
    Public Property UxIcon As Image

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Public Property UxText As String
        Get
            Return _UxText
        End Get
        Set(ByVal value As String)
            _UxText = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        BackColor = UxOver
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        BackColor = UxLeave
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then BackColor = UxDown
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then BackColor = UxUp
        MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        If e.Button = MouseButtons.Left Then RaiseEvent UxClick(Me)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim Area As Rectangle = ClientRectangle
        If UxImage IsNot Nothing Then
            e.Graphics.DrawImage(UxImage, (Width - UxImage.Width) \ 2, (Height - UxImage.Height) \ 2, UxImage.Width, UxImage.Height)
        End If
        If UxIcon IsNot Nothing Then
            e.Graphics.DrawImage(UxIcon, 4, (Height - UxIcon.Height) \ 2, UxIcon.Width, UxIcon.Height)
            Area = New Rectangle(UxIcon.Width + 8, 0, Width - UxIcon.Width - 8, Height)
        End If
        If Not String.IsNullOrEmpty(_UxText) Then
            TextRenderer.DrawText(e.Graphics, _UxText, Font, Area, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End If
    End Sub
End Class
