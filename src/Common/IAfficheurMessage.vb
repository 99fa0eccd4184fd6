Namespace Common
''' <summary>
''' Ce qui montre un message à l'utilisateur.
''' </summary>
Public Interface IAfficheurMessage
   Sub AfficherMessage(ByVal titre As String, ByVal message As String)
End Interface
End Namespace
