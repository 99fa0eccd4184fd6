Imports System.Runtime.CompilerServices

Namespace Common
''' <summary>
''' Extensions des chaînes.
''' </summary>
Public Module StringExtensions

   ''' <summary>
   ''' String.Format dans la culture invariante.
   ''' </summary>
   <Extension()>
   Public Function ToFormatInvariant(ByVal format As String, ParamArray ByVal args() As Object) As String
      Return String.Format(System.Globalization.CultureInfo.InvariantCulture, format, args)
   End Function

End Module
End Namespace
