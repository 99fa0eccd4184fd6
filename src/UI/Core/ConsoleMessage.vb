Imports GallaTor.Common

Namespace UI.Core
''' <summary>
''' Afficheur de messages sur la sortie standard.
''' </summary>
Public NotInheritable Class ConsoleMessage
      : Implements IAfficheurMessage

#Region "Champs"
   Private ReadOnly _ShowTitle As Boolean
#End Region

#Region "Constructeurs"
   Public Sub New(ByVal showTitle As Boolean)
      _ShowTitle = showTitle
   End Sub
#End Region

#Region "Fonctions"
   ''' <summary>
   ''' Écrit « titre : message » sur une ligne, ou le message seul sans titre.
   ''' </summary>
   Public Sub AfficherMessage(ByVal titre As String, ByVal message As String) Implements IAfficheurMessage.AfficherMessage
      If _ShowTitle Then
         System.Console.WriteLine(titre & " : " & message)
      Else
         System.Console.WriteLine(message)
      End If
   End Sub
#End Region

End Class
End Namespace
