' Entry point of a console tool that reads its switches and checks them. It then has a Publication
' object save matching files from the source directory into a zip in the current working
' directory, logging each file as it is processed. Validation runs in a fixed order: program name,
' source directory given and existing, then at least one extension. The first failure shows a
' critical message and the usage text, then jumps to Fin. Help prints the usage text and returns
' at once, skipping the closing log lines written at Fin.
Imports GallaTor.Common
Imports GallaTor.Update
Imports GallaTor.UI.Core

Namespace Progs.JallaLor
Module Principal

   Public Sub Main()

      ' Prépare les objets qui servent à afficher les erreurs console
      UserMessage.Initialize(New ConsoleMessage(True), New ConsoleMessage(True), New ConsoleMessage(True),
                             New ConsoleMessage(True), New ConsoleMessage(True))

      ' Lecture de la ligne de commande et décodage des paramètres
      ' ----------------------------------------------------------
      Dim lcOptions As New LigneCommande(System.Environment.GetCommandLineArgs())

      ' Initialized comes from the base parser. When it is false, the no-arguments message is
      ' shown instead of any validation.
      If lcOptions.Initialized Then

         ' Help takes precedence over every other switch and leaves before the start-up log, so
         ' nothing is logged for it.
         If lcOptions.ShowHelp Then
            ShowUsage(0)
            Exit Sub
         End If

         MessageLogger.Logger(LogMode.PriorityLogMessage, My.Resources.Main_DemarrageProg, My.Application.Info.ProductName)

         ' Début de traitement
         MessageLogger.Logger(LogMode.InfoLogMessage, My.Resources.Main_LancementProg)

         ' Décodage des arguments
         MessageLogger.Logger(LogMode.InfoLogMessage, My.Resources.Main_LectureParams)
         If String.IsNullOrEmpty(lcOptions.Programme) Then
            UserMessage.MessageCritical(My.Resources.Main_Erreur_Titel, My.Resources.Main_Param_NoProg_Message)
            ShowUsage(1)
            GoTo Fin
         Else
            MessageLogger.Logger(LogMode.MessageParamLogMessage, My.Resources.Main_Param_Prog, lcOptions.Programme)
         End If

         ' An empty value and a directory that does not exist give distinct messages. Both stop
         ' the run before anything is saved.
         If String.IsNullOrEmpty(lcOptions.RepertoireSource) Then
            UserMessage.MessageCritical(My.Resources.Main_Erreur_Titel, My.Resources.Main_Param_NoSourceDir_Message)
            ShowUsage(1)
            GoTo Fin
         ElseIf Not System.IO.Directory.Exists(lcOptions.RepertoireSource) Then
            UserMessage.MessageCritical(My.Resources.Main_Erreur_Titel, My.Resources.Main_Param_SourceDirNotExists_Message)
            ShowUsage(1)
            GoTo Fin
         Else
            MessageLogger.Logger(LogMode.MessageParamLogMessage, My.Resources.Main_Param_SourceDir, lcOptions.RepertoireSource)
         End If

         ' Zero also covers an /E: switch whose value held only separators, dots or asterisks.
         If lcOptions.ExtensionsCount = 0 Then
            UserMessage.MessageCritical(My.Resources.Main_Erreur_Titel, My.Resources.Main_Param_NoExtensions_Message)
            ShowUsage(1)
            GoTo Fin
         Else
            MessageLogger.Logger(LogMode.MessageParamLogMessage, My.Resources.Main_Param_Extensions, lcOptions.ExtensionsString)
         End If


      Else

         UserMessage.MessageCritical(My.Resources.Main_Erreur_Titel, My.Resources.Main_Param_NoArgs_Message)
         ShowUsage(1)
         GoTo Fin

      End If

      ' Démarrage du programme
      Dim publi As New Publication(lcOptions.Programme)

      MessageLogger.Logger(LogMode.PriorityLogMessage, My.Resources.Main_StartIndexing)
      ' The handler is attached before saving so the FileProcessed events raised during the save
      ' are logged. It is removed once the save returns.
      AddHandler publi.FileProcessed, AddressOf HandleFileProcessed

      ' The zip target is the current working directory, not the source directory.
      publi.SaveFilesToZip(New System.IO.DirectoryInfo(lcOptions.RepertoireSource), lcOptions.Extensions,
                           New System.IO.DirectoryInfo(IO.Directory.GetCurrentDirectory()))
      
      RemoveHandler publi.FileProcessed, AddressOf HandleFileProcessed
      MessageLogger.Logger(LogMode.PriorityLogMessage, My.Resources.Main_StopIndexing)

' Reached after a completed save and after each validation failure, so those paths all end with
' the same stop messages.
Fin:

      MessageLogger.Logger(LogMode.PriorityLogMessage, My.Resources.Main_ArretProg)
      MessageLogger.Logger(LogMode.InfoLogMessage, My.Resources.Main_FinProg)

   End Sub

   ''' <summary>
   ''' nbEmptyLines is 0 for help and 1 after an error, where the blank line separates the usage
   ''' text from the critical message above it.
   ''' </summary>
   Private Sub ShowUsage(ByVal nbEmptyLines As Integer)

      ' Imprime l'utilisation
      Do While nbEmptyLines > 0
         System.Console.WriteLine(String.Empty)
         nbEmptyLines -= 1
      Loop
      System.Console.WriteLine(My.Resources.Main_Help_Usage)
      System.Console.WriteLine(My.Resources.Main_Help_Usage_ProgramName)
      System.Console.WriteLine(My.Resources.Main_Help_Usage_SourceDir)
      System.Console.WriteLine(My.Resources.Main_Help_Usage_Extensions)

   End Sub

   ''' <summary>
   ''' Logs the processed file's Id with OUI when IsIndexed is true and NON otherwise, using the
   ''' same resource format.
   ''' </summary>
   Private Sub HandleFileProcessed(sender As Object, e As FileProcessEventArgs)
      If e.IsIndexed = True Then
         MessageLogger.Logger(LogMode.InfoLogMessage, My.Resources.Main_FileIndexing.ToFormatInvariant(e.CurrentFile.Id, "OUI"))
      Else
         MessageLogger.Logger(LogMode.InfoLogMessage, My.Resources.Main_FileIndexing.ToFormatInvariant(e.CurrentFile.Id, "NON"))
      End If
   End Sub

End Module
End Namespace
