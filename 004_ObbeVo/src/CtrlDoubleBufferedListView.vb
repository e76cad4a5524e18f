''' <summary>
''' ListView painted with optimized double buffering to reduce redraw flicker.
''' </summary>
Public Class CtrlDoubleBufferedListview
    Inherits ListView

    Public Sub New()

        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)

    End Sub

End Class
