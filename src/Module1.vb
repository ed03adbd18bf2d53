Imports System.IO
Imports System.Collections.Concurrent
Module Module1
    ''' <summary>
    ''' Total number of names wanted by TrovaCorsi, which returns from a saved list that holds them
    ''' all.
    ''' </summary>
    Private nProgrammi As Integer
    Public numerocorso As Integer
    Public aiutolettura As Boolean


    'Preparazione delle liste delle cartelle con percorsi e dimensione
    Private Function CaricaPercorsi() As List(Of String)
        ' Roots in order are the install folder, Desktop and Program Files (x86). Folders that do
        ' not exist are left out, so the list may be empty.
        Dim Percorsi As New List(Of String)
        'Cartella installazione
        Dim PercorsoPrincipale As String = My.Application.Info.DirectoryPath
        'Aggiungi cartella di installazione
        If Directory.Exists(PercorsoPrincipale) Then
            Percorsi.Add(PercorsoPrincipale)
        End If
        'Aggiungi Desktop
        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If Directory.Exists(desktop) Then
            Percorsi.Add(desktop)
        End If

        'Aggiungi Programmi
        Dim programmi = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
        If Directory.Exists(programmi) Then
            Percorsi.Add(programmi)
        End If
        Return Percorsi
    End Function


    ''' <summary>
    ''' Depth-first walk with an explicit stack, which avoids recursion on deep trees. The stack
    ''' belongs to one root, while the set and both dictionaries are shared by all parallel roots.
    ''' </summary>
    Private Sub ScanDirectorySafe(ByVal root As String,
                                 ByVal setNomi As HashSet(Of String),
                                 ByVal risultati As ConcurrentDictionary(Of String, String),
                                 ByVal nomiTrovati As ConcurrentDictionary(Of String, Boolean))
        'Percorsi da visitare
        Dim Stack = New Stack(Of String)()
        'Inserisci la cartella iniziale
        Stack.Push(root)
        'Esamina la cartella
        Dim ignoraCartella =
         Function(path As String) As Boolean
             Dim attrs As FileAttributes = File.GetAttributes(path)
             ' Reparse points such as junctions and symbolic links are skipped, so a link back up
             ' the tree cannot make the walk loop.
             Return (attrs And FileAttributes.ReparsePoint) = FileAttributes.ReparsePoint
         End Function

        While Stack.Count > 0
            ' Stops once every name in setNomi is found. Checked before each folder, not after
            ' each file.
            If risultati.Count = setNomi.Count Then
                Exit While
            End If
            Dim current = Stack.Pop()
            ' Only access-denied errors are swallowed. Any other IO error ends this root's walk
            ' and surfaces from Parallel.ForEach.
            Try
                'Trova file .exe
                For Each FilePath In Directory.EnumerateFiles(current, "*.exe", SearchOption.TopDirectoryOnly)
                    Try
                        'Estrai .exe dal percorso e verfica se uguale a percorso target
                        Dim fileName = Path.GetFileNameWithoutExtension(FilePath)
                        If setNomi.Contains(fileName, StringComparer.OrdinalIgnoreCase) Then
                            ' The name is claimed before the PE check, so across all roots only
                            ' the first file seen with that name is examined.
                            If nomiTrovati.TryAdd(fileName, True) Then
                                If IsExe(FilePath) Then
                                    risultati.TryAdd(fileName, FilePath) ' aggiunge solo se non già presente
                                End If
                            End If
                        End If
                    Catch ex As UnauthorizedAccessException
                        'Skip permission denied
                    End Try
                Next

                'Inserimento sottocartelle controllo duplicati
                For Each subDir In Directory.EnumerateDirectories(current, "*", SearchOption.TopDirectoryOnly)
                    Try
                        If Not ignoraCartella(subDir) Then
                            Stack.Push(subDir)
                        End If
                    Catch ex As UnauthorizedAccessException
                        'Skip permission denied from here
                    End Try
                Next

            Catch ex As UnauthorizedAccessException
                'Skip permission denied
            End Try
        End While
    End Sub

    ' Verifica se un file è un vero eseguibile Windows
    Public Function IsExe(path As String) As Boolean
        'Eseguibili Windows iniziano con MZ
        Try
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read)
                Using br As New BinaryReader(fs)
                    ' The bytes "M","Z" read little-endian give 0x5A4D.
                    If br.ReadUInt16() <> &H5A4D Then Return False ' "MZ" = 0x4D5A
                    ' Seek offset 0x3C (60 decimal) to get e_lfanew
                    fs.Seek(60, SeekOrigin.Begin)
                    ' e_lfanew at offset 0x3C is the file offset of the PE header.
                    Dim peOffset = br.ReadInt32()
                    ' Vai all'offset PE
                    fs.Seek(peOffset, SeekOrigin.Begin)
                    Dim peSig = br.ReadUInt32()
                    ' "PE" followed by two zero bytes reads little-endian as 0x00004550.
                    Return peSig = &H4550 ' "PE\0\0"
                End Using
            End Using
        Catch
            ' Short files, locked files and offsets past the end all count as not executable.
            Return False
        End Try
    End Function
    'Cerca un solo corso.
    Public Async Function TrovaMagic(nameProg As String, Optional cartella As String = "") As Task(Of Dictionary(Of String, String))
        Dim Percorsi As New List(Of String)
        ' An empty folder argument means the default roots.
        If cartella = "" Then
            'Costruisci liste percorsi principali
            Percorsi = CaricaPercorsi()
        Else
            Percorsi.Add(cartella)
        End If
        'Trova le cartelle di primo livello
        Dim risultati As New ConcurrentDictionary(Of String, String)
        Dim nomiTrovati As New ConcurrentDictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
        Dim SetTrovarNomi As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {nameProg}

        'Scannerizziamo tutte le cartelle (ogni ramo in parallelo)
        Await Task.Run(Sub()
                           ' With a single root, its first-level subfolders are added as extra
                           ' roots so Parallel.ForEach has several branches. nomiTrovati keeps a
                           ' name from being recorded twice where branches overlap.
                           If Percorsi.Count = 1 Then
                               For Each subDir In Directory.EnumerateDirectories(Percorsi.First(), "*", SearchOption.TopDirectoryOnly)
                                   Try
                                       Percorsi.Add(subDir)
                                   Catch ex As Exception
                                   End Try
                               Next
                           End If
                           ' The scan stops early once the one name is found.
                           Parallel.ForEach(Percorsi,
                                Sub(root) ScanDirectorySafe(root, SetTrovarNomi, risultati, nomiTrovati))
                       End Sub)
        ' Settings.Save() non serve qui, il singolo corso non viene salvato
        Return risultati.ToDictionary(Function(kvp) kvp.Key, Function(kvp) kvp.Value)
    End Function

    ''Scannerizziamo tutte le cartelle per cercare la lista dei progarmmi
    Public Async Function TrovaCorsi(nomiFile As IEnumerable(Of String)) As Task(Of Dictionary(Of String, String))
        Dim sw As New Stopwatch()
        Dim risultati As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim percorsiDaCercare As String = My.Settings.RootPath
        nProgrammi = nomiFile.Count

        ' 1. Cerca nella lista salvata 
        Dim listaSalvata = My.Settings.ListaPercorsiProgrammi
        If listaSalvata IsNot Nothing AndAlso listaSalvata.Count > 0 Then
            For Each file In listaSalvata
                If IO.File.Exists(file) OrElse Directory.Exists(file) Then
                    ' Keys are file names without extension, so two saved paths with the same name
                    ' make Add throw. A folder is accepted as well as a file.
                    risultati.Add(Path.GetFileNameWithoutExtension(file), file)
                End If
            Next
            'Torniamo se troviamo tutto'
            If risultati.Count = nProgrammi Then
                Return risultati
            End If
        End If

        Dim risultatiConcorrente As New ConcurrentDictionary(Of String, String)
        Dim nomiTrovati As New ConcurrentDictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
        ' 2. Cerca nel percorso del settings se specificato
        ' Togli dalla lista quelli già trovati
        Dim DaTrovare As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        ' For example, 5 names with 3 valid saved paths leave 2 names to search.
        For Each nomeProg In nomiFile
            If Not risultati.ContainsKey(nomeProg) Then
                DaTrovare.Add(nomeProg)
            End If
        Next

        'Costruisci liste percorsi principali
        Dim Percorsi As List(Of String) = New List(Of String)
        ' Se percorsiDaCercare è una cartella valida, cerca solo lì
        If percorsiDaCercare Is Nothing OrElse Not Directory.Exists(percorsiDaCercare) Then
            Percorsi = CaricaPercorsi()
        Else
            Percorsi.Add(percorsiDaCercare)
        End If

        ' 3. Cerca nei percorsi di installazione, desktop e programmi
        sw.Start()
        Await Task.Run(Sub()
                           If Percorsi.Count = 1 Then
                               For Each subDir In Directory.EnumerateDirectories(Percorsi.First(), "*", SearchOption.TopDirectoryOnly)
                                   Try
                                       Percorsi.Add(subDir)
                                   Catch ex As Exception
                                   End Try
                               Next
                           End If
                           Parallel.ForEach(Percorsi,
                                Sub(root) ScanDirectorySafe(root, DaTrovare, risultatiConcorrente, nomiTrovati))
                       End Sub)
        ' Gli statement dopo il Run devono essere eseguiti sequenzialmente, non in parallelo tra loro.

        ' Aggiungi risultati trovati
        For Each kvp In risultatiConcorrente
            ' Only names still missing were searched, so these keys do not repeat the saved ones.
            risultati.Add(kvp.Key, kvp.Value)
        Next

        ' Aggiorna la lista salvata SOLO qui!
        If My.Settings.ListaPercorsiProgrammi IsNot Nothing Then
            My.Settings.ListaPercorsiProgrammi.Clear()
        Else
            My.Settings.ListaPercorsiProgrammi = New Specialized.StringCollection()
        End If
        For Each kvp In risultati
            My.Settings.ListaPercorsiProgrammi.Add(kvp.Value)
        Next

        Return risultati
    End Function
End Module
