Namespace Common
''' <summary>
''' Base des lignes de commande : garde les arguments, et chaque classe dérivée décode les siens.
''' </summary>
Public MustInherit Class BaseLigneCommande

#Region "Champs"
   Private ReadOnly _Arguments() As String
   Private _Initialized As Boolean = False
#End Region

#Region "Constructeurs"
   ''' <summary>
   ''' Garde les arguments sans les décoder : la classe dérivée appelle ProcessArguments.
   ''' </summary>
   Protected Sub New(ParamArray ByVal args() As String)
      _Arguments = If(args, New String() {})
   End Sub
#End Region

#Region "Propriétés"
   ''' <summary>
   ''' Vrai dès qu'au moins un argument a été décodé.
   ''' </summary>
   Public ReadOnly Property Initialized As Boolean
      Get
         Return _Initialized
      End Get
   End Property
#End Region

#Region "Fonctions"
   ''' <summary>
   ''' Passe chaque argument, sauf le premier (le chemin du programme), à DecodeArgument.
   ''' </summary>
   Protected Sub ProcessArguments()
      For index As Integer = 1 To _Arguments.Length - 1
         DecodeArgument(index, _Arguments(index))
         _Initialized = True
      Next
   End Sub

   Protected MustOverride Sub DecodeArgument(ByVal index As Integer, ByVal argument As String)
#End Region

End Class
End Namespace
