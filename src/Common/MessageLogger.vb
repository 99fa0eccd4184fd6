Namespace Common
''' <summary>
''' Journal du programme, écrit sur la sortie standard.
''' </summary>
Public NotInheritable Class MessageLogger

   Private Sub New()
   End Sub

   ''' <summary>
   ''' Écrit le message, complété par args dans la culture invariante, sur une ligne.
   ''' </summary>
   Public Shared Sub Logger(ByVal mode As LogMode, ByVal message As String, ParamArray ByVal args() As Object)
      System.Console.WriteLine(message.ToFormatInvariant(args))
   End Sub

End Class
End Namespace
