Imports Xunit

''' <summary>
''' Règles du décodage de la ligne de commande.
''' </summary>
Public Class LigneCommandeTests

   <Fact>
   Public Sub Extensions_SeparateursPointsEtoilesEtRepetitions()
      ' Separators ; : | - _ and , all split the list; leading dots and star-dots are dropped,
      ' case is kept, empty pieces are skipped, and the repeated txt is counted once.
      Dim lc As New LigneCommande("JallaLor.exe", "/E:.txt;*.DLL:a|b-c_d,,", "/E:txt,e")
      Assert.Equal("*.txt *.DLL *.a *.b *.c *.d *.e", lc.ExtensionsString)
      Assert.Equal(7, lc.ExtensionsCount)
   End Sub

   <Fact>
   Public Sub Extensions_RienDUtilisable()
      ' Patterns that reduce to nothing still mark the line as decoded, but leave no extension and
      ' a null list.
      Dim lc As New LigneCommande("JallaLor.exe", "/E:.*;,*", "/E:")
      Assert.True(lc.Initialized)
      Assert.Equal(0, lc.ExtensionsCount)
      Assert.Null(lc.Extensions)
   End Sub

   <Fact>
   Public Sub Commutateurs_SansCasseValeursAvecCasse()
      ' Switch letters match in any case, while values keep their case and slashes.
      Dim lc As New LigneCommande("JallaLor.exe", "/h", "/p:MonProg", "/s:Source/Dir")
      Assert.True(lc.ShowHelp)
      Assert.Equal("MonProg", lc.Programme)
      Assert.Equal("Source/Dir", lc.RepertoireSource)
   End Sub

   <Fact>
   Public Sub SansArgument_NonInitialise()
      Assert.False(New LigneCommande("JallaLor.exe").Initialized)
   End Sub

End Class
