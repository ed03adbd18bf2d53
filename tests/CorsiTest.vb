Imports System.IO

Public Class CorsiTest
    Private ReadOnly Nomi As String() = {"addizione", "animali", "classificazioni", "decina", "futuro", "incantesimi",
        "mente", "misura", "numeri", "percorsi", "piantei", "pozioni", "problemi", "sottrazione", "teletrasporto", "volo"}

    <Fact>
    Public Sub AttivaSoloICorsiTrovatiESalvaIPercorsi()
        ' Volo lies one level down, Animali in capitals two levels down, futuro.exe is plain text
        ' and MathMagic is at the top, so only animali and volo should be enabled.
        Dim cartella = NuovaCartella()
        Dim volo = CopiaExe(Path.Combine(cartella, "a"), "volo")
        Dim animali = CopiaExe(Path.Combine(cartella, "b", "c"), "Animali")
        File.WriteAllText(Path.Combine(cartella, "futuro.exe"), "non sono un programma")
        Dim magic = CopiaExe(cartella, "MathMagic")
        Using f = Apri(cartella)
            Assert.Equal({"animali", "volo"}, Nomi.Where(Function(n) f.FlpCorsi.Controls(n).Enabled))
            Assert.Equal(volo, f.FlpCorsi.Controls("volo").Tag)
            ' The paths are sorted before comparing, so discovery order does not matter, and the
            ' saved list holds the two course paths but not MathMagic's.
            Assert.Equal({volo, animali}, My.Settings.ListaPercorsiProgrammi.Cast(Of String).OrderBy(Function(p) p))
            Assert.True(f.BtnMathMagic.Enabled)
            Assert.Equal(magic, My.Settings.MathMagicPath)
        End Using
    End Sub

    <Fact>
    Public Sub UnNomeInDueCartelleConMaiuscoleDiverseContaUnaVolta()
        Dim cartella = NuovaCartella()
        ' The two copies differ only in case, so either one may win; the test accepts both but
        ' requires a single saved entry.
        Dim percorsi = {CopiaExe(Path.Combine(cartella, "a"), "volo"), CopiaExe(Path.Combine(cartella, "b"), "Volo")}
        Using f = Apri(cartella)
            Assert.Contains(f.FlpCorsi.Controls("volo").Tag, percorsi)
            Assert.Equal(1, My.Settings.ListaPercorsiProgrammi.Count)
        End Using
    End Sub

    <Fact>
    Public Sub UnaListaSalvataCompletaBastaSenzaCercare()
        ' Every course is copied to its own folder and the root stays empty, so enabled buttons
        ' must come from the saved list; index 15 is volo.
        Dim salvati = Nomi.Select(Function(n) CopiaExe(NuovaCartella(), n)).ToArray()
        Using f = Apri(NuovaCartella(), salvati)
            Assert.All(Nomi, Sub(n) Assert.True(f.FlpCorsi.Controls(n).Enabled))
            Assert.Equal(salvati(15), f.FlpCorsi.Controls("volo").Tag)
        End Using
    End Sub

    <Fact>
    Public Sub TrovaMagicDaSolaTrovaIlSuoProgramma()
        ' Come a un primo avvio, prima di ogni TrovaCorsi
        GetType(FrmInizioAnno).Assembly.GetType("Indice_Corsi_EvneVex.Module1").
            GetField("nProgrammi", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, 0)
        Dim cartella = NuovaCartella()
        Dim magic = CopiaExe(Path.Combine(cartella, "giochi"), "MathMagic")
        ' .Result blocks until the search ends, and because MathMagic sits in the giochi
        ' subfolder, the search must go below the given folder.
        Dim trovati = TrovaMagic("MathMagic", cartella).Result
        Assert.Equal(magic, trovati("MathMagic"))
    End Sub

    <Fact>
    Public Sub IsExeRifiutaMZSenzaPEEFileCorti()
        Dim cartella = NuovaCartella()
        Dim senzaPE = Path.Combine(cartella, "senzape.exe")
        Dim intestazione(127) As Byte
        ' Byte 60 holds the DOS header's offset to the PE header, here 64, where the zeroed buffer
        ' lacks the PE signature; the short file has only the MZ mark.
        intestazione(0) = AscW("M"c) : intestazione(1) = AscW("Z"c) : intestazione(60) = 64
        File.WriteAllBytes(senzaPE, intestazione)
        Dim corto = Path.Combine(cartella, "corto.exe")
        File.WriteAllBytes(corto, {AscW("M"c), AscW("Z"c)})
        Assert.False(IsExe(senzaPE))
        Assert.False(IsExe(corto))
    End Sub
End Class
