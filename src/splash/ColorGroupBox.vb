Namespace splash
''' <summary>
''' GroupBox whose border is drawn as a rectangle with rounded corners of BorderRadius, in
''' BorderColor.
''' </summary>
Public Class ColorGroupBox
    Inherits GroupBox

    Private mBorderColor As Color = Color.Black
    Private mBorderRadius As Integer

    Public Property BorderColor() As Color
        Get
            Return mBorderColor
        End Get
        Set(ByVal value As Color)
            mBorderColor = value
            Me.Invalidate()
        End Set
    End Property

    Public Property BorderRadius() As Integer
        Get
            Return mBorderRadius
        End Get
        Set(ByVal value As Integer)
            mBorderRadius = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Using pen As New Pen(mBorderColor), path As Drawing2D.GraphicsPath = RoundedForm.RoundedPath(New Rectangle(0, 0, Me.Width - 1, Me.Height - 1), mBorderRadius)
            e.Graphics.DrawPath(pen, path)
        End Using
    End Sub

End Class
End Namespace
