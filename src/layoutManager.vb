''' <summary>
''' Holds a form's last window state. Size and location are kept only while the form is Normal, so
''' maximized bounds never replace them.
''' </summary>
Public Class LayoutManager
    ' Campo statico per contenere la dimensione
    Public Shared LastSize As New Size(1000, 710)
    Public Shared LastLocation As Point = Point.Empty
    Public Shared LastState As FormWindowState = FormWindowState.Maximized
    Public Shared HasLocation As Boolean = False

    Public Shared Sub Salva(f As Form)
        LastState = f.WindowState
        If f.WindowState = FormWindowState.Normal Then
            LastSize = f.Size
            LastLocation = f.Location
            HasLocation = True
        End If
    End Sub

End Class
