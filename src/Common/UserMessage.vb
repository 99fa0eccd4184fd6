Namespace Common
''' <summary>
''' Messages à l'utilisateur, montrés par les afficheurs donnés à Initialize.
''' </summary>
Public NotInheritable Class UserMessage

#Region "Champs"
   Private Shared _AfficheurCritique As IAfficheurMessage = Nothing
#End Region

   Private Sub New()
   End Sub

#Region "Fonctions"
   ''' <summary>
   ''' Les messages critiques passent par le premier afficheur.
   ''' </summary>
   Public Shared Sub Initialize(ByVal critique As IAfficheurMessage, ByVal exclamation As IAfficheurMessage,
                                ByVal information As IAfficheurMessage, ByVal question As IAfficheurMessage,
                                ByVal autre As IAfficheurMessage)
      _AfficheurCritique = critique
   End Sub

   Public Shared Sub MessageCritical(ByVal titre As String, ByVal message As String)
      _AfficheurCritique.AfficherMessage(titre, message)
   End Sub
#End Region

End Class
End Namespace
