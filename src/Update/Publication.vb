Imports System.IO
Imports System.IO.Compression

Namespace Update
''' <summary>
''' Publication d'un programme : ses fichiers sont rangés dans « programme.zip ».
''' </summary>
Public NotInheritable Class Publication

#Region "Champs"
   Private ReadOnly _Programme As String
#End Region

#Region "Événements"
   ''' <summary>
   ''' Levé une fois pour chaque fichier trouvé.
   ''' </summary>
   Public Event FileProcessed As EventHandler(Of FileProcessEventArgs)
#End Region

#Region "Constructeurs"
   Public Sub New(ByVal programme As String)
      _Programme = programme
   End Sub
#End Region

#Region "Fonctions"
   ''' <summary>
   ''' Écrit destination\programme.zip, en remplaçant l'ancien, avec les fichiers de source (sous-répertoires
   ''' compris) qui répondent à chaque modèle tour à tour. Un fichier déjà ajouté par un modèle précédent n'est
   ''' pas ajouté une seconde fois.
   ''' </summary>
   Public Sub SaveFilesToZip(ByVal source As DirectoryInfo, ByVal extensions As IEnumerable(Of String),
                             ByVal destination As DirectoryInfo)

      Dim cheminZip As String = Path.Combine(destination.FullName, _Programme & ".zip")
      If File.Exists(cheminZip) Then File.Delete(cheminZip)

      Dim longueurSource As Integer = source.FullName.TrimEnd(Path.DirectorySeparatorChar).Length + 1
      Dim ajoutes As New HashSet(Of String)

      Using archive As ZipArchive = ZipFile.Open(cheminZip, ZipArchiveMode.Create)
         For Each modele As String In extensions
            For Each fichier As FileInfo In source.EnumerateFiles(modele, SearchOption.AllDirectories)
               Dim id As String = fichier.FullName.Substring(longueurSource).Replace(Path.DirectorySeparatorChar, "/"c)
               Dim indexe As Boolean = ajoutes.Add(id)
               If indexe Then archive.CreateEntryFromFile(fichier.FullName, id)
               RaiseEvent FileProcessed(Me, New FileProcessEventArgs(New FichierPublie(id), indexe))
            Next
         Next
      End Using

   End Sub
#End Region

End Class
End Namespace
