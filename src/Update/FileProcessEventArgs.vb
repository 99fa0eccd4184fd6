Namespace Update
''' <summary>
''' Données de l'événement Publication.FileProcessed.
''' </summary>
Public NotInheritable Class FileProcessEventArgs
      : Inherits EventArgs

#Region "Champs"
   Private ReadOnly _CurrentFile As FichierPublie
   Private ReadOnly _IsIndexed As Boolean
#End Region

#Region "Constructeurs"
   Public Sub New(ByVal currentFile As FichierPublie, ByVal isIndexed As Boolean)
      _CurrentFile = currentFile
      _IsIndexed = isIndexed
   End Sub
#End Region

#Region "Propriétés"
   Public ReadOnly Property CurrentFile As FichierPublie
      Get
         Return _CurrentFile
      End Get
   End Property

   ''' <summary>
   ''' Vrai si le fichier a été ajouté à l'archive, faux s'il y était déjà.
   ''' </summary>
   Public ReadOnly Property IsIndexed As Boolean
      Get
         Return _IsIndexed
      End Get
   End Property
#End Region

End Class
End Namespace
