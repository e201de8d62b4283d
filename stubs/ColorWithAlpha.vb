' Stand-in for BlueActivity.Controls.ColorWithAlpha, an outside library that no registry here
' serves. It holds the members the splash sets and nothing reads them.
Namespace BlueActivity.Controls
Public Class ColorWithAlpha
    Public Property Alpha() As Integer
    Public Property Color() As Color
    Public Property Parent() As Control
End Class
End Namespace
