''' <summary>
''' Panel that paints entirely through its own handler into an off-screen buffer to reduce flicker.
''' </summary>
Public Class PanelNoFlick
    Inherits Panel
    Public Sub New()
        DoubleBuffered = True
        SetStyle(ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.UserPaint Or
                 ControlStyles.OptimizedDoubleBuffer, True)
        UpdateStyles()

    End Sub

End Class
