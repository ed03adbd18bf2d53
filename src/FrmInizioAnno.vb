Public Class FrmInizioAnno

    ' Un corso per riga: nome del file .exe senza estensione, logo e suono al passaggio (Nothing se manca).
    Private ReadOnly Corsi As (Nome As String, Logo As Bitmap, Suono As Func(Of Object))() = {
        ("addizione", My.Resources.logo_addizione, Nothing),
        ("animali", My.Resources.logo_animali, Function() My.Resources.Animali),
        ("classificazioni", My.Resources.logo_classificazioni, Nothing),
        ("decina", My.Resources.logo_decina, Nothing),
        ("futuro", My.Resources.logo_futuro, Function() My.Resources.futuro),
        ("incantesimi", My.Resources.logo_incantesimi, Function() My.Resources.Incantesimi),
        ("mente", My.Resources.logo_mente, Function() My.Resources.poterimentali),
        ("misura", My.Resources.logo_misura, Nothing),
        ("numeri", My.Resources.logo_numeri, Nothing),
        ("percorsi", My.Resources.logo_percorsi, Nothing),
        ("piantei", My.Resources.logo_piantei, Function() My.Resources.piante),
        ("pozioni", My.Resources.logo_pozioni, Function() My.Resources.pozioni),
        ("problemi", My.Resources.logo_problemi, Nothing),
        ("sottrazione", My.Resources.logo_sottrazione, Nothing),
        ("teletrasporto", My.Resources.logo_teletrasporto, Function() My.Resources.teletrasporto),
        ("volo", My.Resources.logo_volo, Function() My.Resources.volo)}

    Private Sub FrmInizioAnno_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Un pulsante per corso, prima di quello di MathMagic
        For Each corso In Corsi
            Dim pulsante As New Button With {
                .Name = corso.Nome,
                .Size = BtnMathMagic.Size,
                .BackgroundImage = My.Resources.pulsante,
                .BackgroundImageLayout = ImageLayout.Stretch,
                .Image = corso.Logo}
            FlpCorsi.Controls.Add(pulsante)
        Next
        FlpCorsi.Controls.SetChildIndex(BtnMathMagic, FlpCorsi.Controls.Count - 1)

        'Ultima disposizione della finestra
        Size = LayoutManager.LastSize
        If LayoutManager.HasLocation Then
            Location = LayoutManager.LastLocation
        End If
        WindowState = LayoutManager.LastState
    End Sub

    Private Sub FrmInizioAnno_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        LayoutManager.Salva(Me)
    End Sub
End Class
