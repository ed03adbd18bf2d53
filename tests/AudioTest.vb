Imports System.Reflection

Public Class AudioTest
    <Theory>
    <InlineData(True, False, True)>
    <InlineData(False, False, False)>
    <InlineData(True, True, False)>
    Public Sub IlPassaggioSuUnCorsoSuonaSoloConAiutoLetturaEDopoIlRitardo(aiuto As Boolean, esceSubito As Boolean, suona As Boolean)
        Using f = Apri(NuovaCartella(), {CopiaExe(NuovaCartella(), "volo")})
            ' Due passi, perché la casella cambi comunque stato
            f.ChkAiutoLettura.Checked = Not aiuto
            f.ChkAiutoLettura.Checked = aiuto
            Dim volo = f.FlpCorsi.Controls("volo")
            Evento(volo, "OnMouseEnter")
            If esceSubito Then
                Evento(volo, "OnMouseLeave")
            End If
            ' Waits one second while pumping messages, since the condition never becomes true.
            Attendi(Function() False, 1)
            Assert.Equal(suona, GetType(AudioManager).GetField("_isPlaying", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.Audio))
        End Using
    End Sub

    ''' <summary>
    ''' OnMouseEnter and OnMouseLeave are protected, so they are called through reflection to raise
    ''' the events.
    ''' </summary>
    Private Sub Evento(c As Control, nome As String)
        GetType(Control).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub
End Class
