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

    ''' <summary>La ricerca dei corsi in corso, o l'ultima fatta.</summary>
    Friend Ricerca As Task = Task.CompletedTask
    ''' <summary>Suoni al passaggio del puntatore.</summary>
    Friend ReadOnly Audio As New AudioManager()

    Private Sub FrmInizioAnno_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Un pulsante per corso, prima di quello di MathMagic
        For Each corso In Corsi
            Dim pulsante As New Button With {
                .Name = corso.Nome,
                .Size = BtnMathMagic.Size,
                .BackgroundImage = My.Resources.pulsante,
                .BackgroundImageLayout = ImageLayout.Stretch,
                .Image = corso.Logo}
            AddHandler pulsante.Click, AddressOf ApriCorso
            FlpCorsi.Controls.Add(pulsante)
            'Il corso si legge solo con l'aiuto lettura
            If corso.Suono IsNot Nothing Then
                Audio.Register(pulsante, Function() If(aiutolettura, corso.Suono(), Nothing), stopOnClick:=True)
            End If
        Next
        'La casella si legge sempre, per chi non sa ancora leggere
        Audio.Register(ChkAiutoLettura, Function() My.Resources.aiutolettura)
        FlpCorsi.Controls.SetChildIndex(BtnMathMagic, FlpCorsi.Controls.Count - 1)

        'Ultima disposizione della finestra
        Size = LayoutManager.LastSize
        If LayoutManager.HasLocation Then
            Location = LayoutManager.LastLocation
        End If
        WindowState = LayoutManager.LastState
        AvviaRicerca()
    End Sub

    Private Async Sub AvviaRicerca()
        Ricerca = CercaCorsi()
        Await Ricerca
    End Sub

    ''' <summary>
    ''' Trova i corsi e MathMagic. Un pulsante è attivo solo se il suo programma è stato trovato; il
    ''' percorso trovato resta nel suo Tag.
    ''' </summary>
    Private Async Function CercaCorsi() As Task
        For Each pulsante As Control In FlpCorsi.Controls
            pulsante.Enabled = False
        Next
        Dim trovati = Await TrovaCorsi(Corsi.Select(Function(c) c.Nome))
        For Each corso In Corsi
            Dim pulsante = FlpCorsi.Controls(corso.Nome)
            pulsante.Enabled = trovati.ContainsKey(corso.Nome)
            pulsante.Tag = If(pulsante.Enabled, trovati(corso.Nome), Nothing)
        Next

        If Not IO.File.Exists(My.Settings.MathMagicPath) Then
            ' Stessa cartella di TrovaCorsi: RootPath se esiste, altrimenti le cartelle predefinite
            Dim cartella = If(IO.Directory.Exists(My.Settings.RootPath), My.Settings.RootPath, "")
            Dim magic = Await TrovaMagic("MathMagic", cartella)
            My.Settings.MathMagicPath = If(magic.Values.FirstOrDefault(), "")
        End If
        BtnMathMagic.Enabled = IO.File.Exists(My.Settings.MathMagicPath)
        BtnMathMagic.Tag = My.Settings.MathMagicPath
    End Function

    ''' <summary>Cerca di nuovo da capo, nella cartella data o ("") in quelle predefinite.</summary>
    Private Sub RicercaDa(cartella As String)
        My.Settings.RootPath = cartella
        My.Settings.ListaPercorsiProgrammi?.Clear()
        My.Settings.MathMagicPath = ""
        AvviaRicerca()
    End Sub

    Private Sub ApriCorso(sender As Object, e As EventArgs) Handles BtnMathMagic.Click
        Process.Start(CStr(CType(sender, Control).Tag))
    End Sub

    Private Sub BtnCartella_Click(sender As Object, e As EventArgs) Handles BtnCartella.Click
        Using dialogo As New FolderBrowserDialog()
            If dialogo.ShowDialog(Me) = DialogResult.OK Then
                RicercaDa(dialogo.SelectedPath)
            End If
        End Using
    End Sub

    Private Sub ChkAiutoLettura_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAiutoLettura.CheckedChanged
        aiutolettura = ChkAiutoLettura.Checked
    End Sub

    Private Sub BtnReset_Click(sender As Object, e As EventArgs) Handles BtnReset.Click
        RicercaDa("")
    End Sub

    Private Sub FrmInizioAnno_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        LayoutManager.Salva(Me)
    End Sub
End Class
