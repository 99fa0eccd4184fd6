' Holds the options of a command-line tool. The raw arguments are passed to the base class, and
' this class's DecodeArgument override turns each switch into a program name, a source directory,
' a help flag or a set of file masks. The read-only properties expose the result. The extension
' set stays Nothing until an /E: switch yields a non-blank entry.
Imports GallaTor.Common

Friend NotInheritable Class LigneCommande
      : Inherits BaseLigneCommande

#Region "Champs"
   Private _Programme As String = String.Empty
   Private _RepertoireSource As String = String.Empty
   ''' <summary>
   ''' Stays Nothing until the first non-blank extension is read. The default comparer is
   ''' case-sensitive, so *.cs and *.CS are both kept.
   ''' </summary>
   Private _Extensions As HashSet(Of String) = Nothing
   Private _ShowHelp As Boolean = False
#End Region

#Region "Constructeurs"
   ''' <summary>
   ''' Argument processing is started inside the constructor, so the properties are read after
   ''' construction with no further call.
   ''' </summary>
   Friend Sub New(ParamArray ByVal args() As String)
      MyBase.New(args)

      ' Décodage des paramètres
      MyBase.ProcessArguments()

   End Sub
#End Region

#Region "Propriétés"
   Public ReadOnly Property ShowHelp As Boolean
      Get
         Return _ShowHelp
      End Get
   End Property

   Public ReadOnly Property Programme As String
      Get
         Return _Programme
      End Get
   End Property

   Public ReadOnly Property RepertoireSource As String
      Get
         Return _RepertoireSource
      End Get
   End Property

   ''' <summary>
   ''' Returns Nothing, not an empty sequence, when no extension was given. ExtensionsCount is the
   ''' null-safe check.
   ''' </summary>
   Public ReadOnly Property Extensions As IEnumerable(Of String)
      Get
         Return _Extensions
      End Get
   End Property

   Public ReadOnly Property ExtensionsCount As Integer
      Get
         If _Extensions Is Nothing Then
            Return 0
         Else
            Return _Extensions.Count
         End If
      End Get
   End Property

   ''' <summary>
   ''' Joins the masks with single spaces, for example "*.cs *.vb". TrimEnd drops the separator left
   ''' after the last mask.
   ''' </summary>
   Public ReadOnly Property ExtensionsString As String
      Get
         If ExtensionsCount = 0 Then
            Return String.Empty
         Else
            Dim resultat As System.Text.StringBuilder = New System.Text.StringBuilder()
            For Each ext As String In _Extensions
               resultat.Append(ext & " ")
            Next
            Return resultat.ToString().TrimEnd()
         End If
      End Get
   End Property

#End Region

#Region "Fonctions privées"
   Protected Overrides Sub DecodeArgument(ByVal index As Integer, ByVal argument As String)

      ' Five spaces of padding keep Substring(0, 3) and Substring(3) valid for short arguments
      ' such as /h.
      Dim temp As String = argument & "     "
      ' The first three characters form the switch, compared case-insensitively, and the rest is
      ' its value. Unknown switches fall through the Select and are ignored.
      Dim arg As String = temp.Substring(0, 3).Trim().ToUpperInvariant()
      Dim val As String = temp.Substring(3).Trim()

      ' Vérifier chaque paramètre passé et en extraire la valeur.
      Select Case arg
         Case "/H"
            _ShowHelp = True
         Case "/P:"
            ' Programme
            _Programme = val
         Case "/S:"
            ' Source directory
            _RepertoireSource = val
         Case "/E:"
            ' extensions
            If Not String.IsNullOrEmpty(val) Then

               ' Permissivité : les points et les astérisques sont ignorés
               val = val.Replace(".", "").Replace("*", "")
               ' Worked example: /e:.cs;*.vb gives the value .cs;*.vb, which becomes cs;vb, then
               ' cs,vb, then the masks *.cs and *.vb.
               val = val.Replace(";", ","). _
               Replace(":", ","). _
               Replace("|", ",")
               ' Hyphens and underscores also act as separators, so an extension containing them
               ' is split into several masks.
               val = val.Replace("-", ","). _
                         Replace("_", ",")

               Dim extensions() As String = val.Split(","c)
               If extensions.Length <> 0 Then
                  For Each ext As String In extensions
                     If Not String.IsNullOrWhiteSpace(ext) Then
                        If _Extensions Is Nothing Then _Extensions = New HashSet(Of String)
                        ext = "*." & ext.Trim()
                        If Not _Extensions.Contains(ext) Then
                           _Extensions.Add(ext)
                        End If
                     End If
                  Next
               End If

            End If
      End Select

   End Sub
#End Region

End Class
