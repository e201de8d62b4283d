Namespace splash.CustomComponents
''' <summary>
''' PictureBox clipped to a rectangle with rounded corners of the given radius.
''' </summary>
Public Class RoundedPictureBox
    Inherits PictureBox

    Private mRadius As Integer

    Public Property radius() As Integer
        Get
            Return mRadius
        End Get
        Set(ByVal value As Integer)
            mRadius = value
            Me.Region = RoundedForm.RoundedRegion(Me.Size, mRadius)
        End Set
    End Property

    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
        MyBase.OnSizeChanged(e)
        Me.Region = RoundedForm.RoundedRegion(Me.Size, mRadius)
    End Sub

End Class
End Namespace
