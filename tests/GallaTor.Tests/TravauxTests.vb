Imports System.IO
Imports System.IO.Compression
Imports Xunit

''' <summary>
''' Les trois travaux de JallaLor, lancé sous Mono dans un répertoire de travail à lui.
''' </summary>
Public Class TravauxTests

   ''' <summary>
   ''' Expected help text; lines end in vbLf because Lancer strips carriage returns.
   ''' </summary>
   Private Shared ReadOnly Usage As String =
      "Usage : JallaLor [Command Line Switch]" & vbLf &
      "JallaLor /P: <nom du programme>" & vbLf &
      "JallaLor /S: <chemin du répertoire source>" & vbLf &
      "JallaLor /E: <liste d'extensions séparées par des virgules>" & vbLf

   Private Shared Function NouveauDossier() As String
      ' A random name under the temp path gives each test its own empty directory.
      Dim dossier As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
      Directory.CreateDirectory(dossier)
      Return dossier
   End Function

   Private Shared Function Lancer(ByVal dossier As String, ParamArray ByVal args() As String) As String
      Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "JallaLor.exe")
      ' Each argument is wrapped in quotes, so a source path with spaces reaches the program as
      ' one argument.
      Dim info As New ProcessStartInfo("mono", """" & exe & """ " & String.Join(" ", args.Select(Function(a) """" & a & """")))
      ' The working directory is where the program writes the zip, as the publication test checks.
      info.WorkingDirectory = dossier
      info.UseShellExecute = False
      info.RedirectStandardOutput = True
      info.StandardOutputEncoding = System.Text.Encoding.UTF8
      Using p As Process = Process.Start(info)
         ' Reading to the end before waiting keeps a full output pipe from blocking the child.
         Dim sortie As String = p.StandardOutput.ReadToEnd()
         p.WaitForExit()
         Assert.Equal(0, p.ExitCode)
         Return sortie.Replace(vbCr, "")
      End Using
   End Function

   <Fact>
   Public Sub Aide_ImprimeUsageSansJournal()
      ' Output must equal the usage text alone, with no log lines.
      Assert.Equal(Usage, Lancer(NouveauDossier(), "/h"))
   End Sub

   <Fact>
   Public Sub Publication_EcritLeZipDansLeRepertoireCourant()
      Dim travail As String = NouveauDossier()
      Dim source As String = NouveauDossier()
      Directory.CreateDirectory(Path.Combine(source, "sous"))
      File.WriteAllText(Path.Combine(source, "a.txt"), "a")
      File.WriteAllText(Path.Combine(source, "sous", "b.txt"), "b")
      File.WriteAllText(Path.Combine(source, "sous", "c.dll"), "c")
      File.WriteAllText(Path.Combine(source, "d.md"), "d")

      ' Pattern order matters: *.txt adds a.txt and sous/b.txt, *.dll adds sous/c.dll, then *.tx?
      ' finds the two text files again and reports NON; d.md matches no pattern and stays out.
      Dim sortie As String = Lancer(travail, "/P:Prog", "/S:" & source, "/E:txt,dll;tx?")

      Assert.StartsWith("Démarrage de JallaLor ..." & vbLf & "Lancement du programme" & vbLf, sortie)
      Assert.Contains("Extensions : *.txt *.dll *.tx?" & vbLf & "Démarrage de l'indexation" & vbLf, sortie)
      Assert.Contains("Indexation du fichier a.txt : OUI", sortie)
      Assert.Contains("Indexation du fichier sous/b.txt : OUI", sortie)
      Assert.Contains("Indexation du fichier sous/c.dll : OUI", sortie)
      Assert.Contains("Indexation du fichier a.txt : NON", sortie)
      Assert.Contains("Indexation du fichier sous/b.txt : NON", sortie)
      Assert.EndsWith("Arrêt de l'indexation" & vbLf & "Arrêt du programme" & vbLf & "Fin du programme" & vbLf, sortie)
      Using zip As ZipArchive = ZipFile.OpenRead(Path.Combine(travail, "Prog.zip"))
         ' Entry names use / between directories and are sorted ordinally, since the archive order
         ' is not asserted.
         Assert.Equal({"a.txt", "sous/b.txt", "sous/c.dll"}, zip.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n, StringComparer.Ordinal))
         Assert.Equal("b", New StreamReader(zip.GetEntry("sous/b.txt").Open()).ReadToEnd())
      End Using
   End Sub

   <Fact>
   Public Sub LigneCommandeErronee_ImprimeErreurEtUsageSansZip()
      Dim travail As String = NouveauDossier()
      Dim sortie As String = Lancer(travail, "/P:Prog", "/S:" & Path.Combine(travail, "absent"), "/E:txt")

      ' A missing source directory still ends with exit code 0, printing the error, a blank line,
      ' the usage, then the stop lines.
      Assert.EndsWith("ERREUR : Le répertoire source est inexistant" & vbLf & vbLf & Usage &
                      "Arrêt du programme" & vbLf & "Fin du programme" & vbLf, sortie)
      ' No file appears in the working directory, so no zip was created.
      Assert.Empty(Directory.GetFiles(travail))
   End Sub

End Class
