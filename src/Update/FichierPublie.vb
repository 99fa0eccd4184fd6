Namespace Update
''' <summary>
''' Un fichier de la publication.
''' </summary>
Public NotInheritable Class FichierPublie

#Region "Champs"
   Private ReadOnly _Id As String
#End Region

#Region "Constructeurs"
   Public Sub New(ByVal id As String)
      _Id = id
   End Sub
#End Region

#Region "Propriétés"
   ''' <summary>
   ''' Chemin relatif au répertoire source, avec « / » entre les répertoires.
   ''' </summary>
   Public ReadOnly Property Id As String
      Get
         Return _Id
      End Get
   End Property
#End Region

End Class
End Namespace
