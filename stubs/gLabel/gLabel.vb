' Stand-in for gLabel.gLabel (a third-party label control drawn with a glow), which no package
' registry serves here: a plain label. Compiled into RaldeFen.exe.
Namespace gLabel
    Public Class gLabel
        Inherits Label
    End Class
End Namespace
