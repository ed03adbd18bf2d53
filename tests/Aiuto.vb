Imports System.IO
Imports System.Threading

' Le prove condividono My.Settings e la coda dei messaggi: una alla volta.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Aiuto
    ''' <summary>Apre la finestra come il programma, con le impostazioni date, e attende la ricerca.</summary>
    Function Apri(rootPath As String, Optional salvati As String() = Nothing) As FrmInizioAnno
        My.Settings.RootPath = rootPath
        My.Settings.ListaPercorsiProgrammi = New Specialized.StringCollection()
        My.Settings.ListaPercorsiProgrammi.AddRange(If(salvati, {}))
        My.Settings.MathMagicPath = ""
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim f As New FrmInizioAnno()
        f.Show()
        Attendi(Function() f.Ricerca.IsCompleted)
        Return f
    End Function

    Sub Attendi(fatto As Func(Of Boolean), Optional secondi As Integer = 30)
        Dim limite = Date.Now.AddSeconds(secondi)
        While Not fatto() AndAlso Date.Now < limite
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    Function NuovaCartella() As String
        Dim cartella = Path.Combine(Path.GetTempPath(), "corsi-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        Return cartella
    End Function

    ''' <summary>Copia un vero eseguibile PE (il programma stesso) come cartella\nome.exe.</summary>
    Function CopiaExe(cartella As String, nome As String) As String
        Dim percorso = Path.Combine(cartella, nome & ".exe")
        Directory.CreateDirectory(cartella)
        File.Copy(GetType(FrmInizioAnno).Assembly.Location, percorso)
        Return percorso
    End Function
End Module
