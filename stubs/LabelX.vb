' Stand-in for DevComponents.DotNetBar.LabelX, an outside control library that no registry here
' serves. The splash uses only what a plain Label has.
Namespace DevComponents.DotNetBar
Public Class LabelX
    Inherits Label
End Class
End Namespace
