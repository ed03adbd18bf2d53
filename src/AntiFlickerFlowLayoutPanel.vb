''' <summary>
''' FlowLayoutPanel that reduces flicker: the constructor turns on buffered painting, and
''' CreateParams asks Windows to composite the panel together with its child controls.
''' </summary>
Public Class AntiFlickerFlowLayoutPanel
    Inherits FlowLayoutPanel

    Public Sub New()
        Me.DoubleBuffered = True
        SetStyle(ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.UserPaint, True)
        UpdateStyles()
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Or-ing onto the base flags keeps every existing extended style set.
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
End Class
