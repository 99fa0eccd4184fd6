Namespace My.Resources
    
    '''<summary>
    '''  Une classe de ressource fortement typée destinée, entre autres, à la consultation des chaînes localisées.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module GallaTor_Progs_JallaLor
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Retourne l'instance ResourceManager mise en cache utilisée par cette classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("GallaTor.GallaTor.Progs.JallaLor", GetType(GallaTor_Progs_JallaLor).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Remplace la propriété CurrentUICulture du thread actuel pour toutes
        '''  les recherches de ressources à l'aide de cette classe de ressource fortement typée.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Arrêt du programme.
        '''</summary>
        Friend ReadOnly Property Main_ArretProg() As String
            Get
                Return ResourceManager.GetString("Main_ArretProg", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Démarrage de {0} ....
        '''</summary>
        Friend ReadOnly Property Main_DemarrageProg() As String
            Get
                Return ResourceManager.GetString("Main_DemarrageProg", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à ERREUR.
        '''</summary>
        Friend ReadOnly Property Main_Erreur_Titel() As String
            Get
                Return ResourceManager.GetString("Main_Erreur_Titel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Indexation du fichier {0} : {1}.
        '''</summary>
        Friend ReadOnly Property Main_FileIndexing() As String
            Get
                Return ResourceManager.GetString("Main_FileIndexing", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fin du programme.
        '''</summary>
        Friend ReadOnly Property Main_FinProg() As String
            Get
                Return ResourceManager.GetString("Main_FinProg", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Usage : JallaLor [Command Line Switch].
        '''</summary>
        Friend ReadOnly Property Main_Help_Usage() As String
            Get
                Return ResourceManager.GetString("Main_Help_Usage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à JallaLor /E: &lt;liste d&apos;extensions séparées par des virgules&gt;.
        '''</summary>
        Friend ReadOnly Property Main_Help_Usage_Extensions() As String
            Get
                Return ResourceManager.GetString("Main_Help_Usage_Extensions", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à JallaLor /P: &lt;nom du programme&gt;.
        '''</summary>
        Friend ReadOnly Property Main_Help_Usage_ProgramName() As String
            Get
                Return ResourceManager.GetString("Main_Help_Usage_ProgramName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à JallaLor /S: &lt;chemin du répertoire source&gt;.
        '''</summary>
        Friend ReadOnly Property Main_Help_Usage_SourceDir() As String
            Get
                Return ResourceManager.GetString("Main_Help_Usage_SourceDir", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Lancement du programme.
        '''</summary>
        Friend ReadOnly Property Main_LancementProg() As String
            Get
                Return ResourceManager.GetString("Main_LancementProg", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Lecture des paramètres.
        '''</summary>
        Friend ReadOnly Property Main_LectureParams() As String
            Get
                Return ResourceManager.GetString("Main_LectureParams", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Extensions : {0}.
        '''</summary>
        Friend ReadOnly Property Main_Param_Extensions() As String
            Get
                Return ResourceManager.GetString("Main_Param_Extensions", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Aucune paramètre n&apos;est pas indiqué en ligne de commande.
        '''</summary>
        Friend ReadOnly Property Main_Param_NoArgs_Message() As String
            Get
                Return ResourceManager.GetString("Main_Param_NoArgs_Message", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Listes des extensions des fichiers non indiqués.
        '''</summary>
        Friend ReadOnly Property Main_Param_NoExtensions_Message() As String
            Get
                Return ResourceManager.GetString("Main_Param_NoExtensions_Message", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Nom du programme non indiqué.
        '''</summary>
        Friend ReadOnly Property Main_Param_NoProg_Message() As String
            Get
                Return ResourceManager.GetString("Main_Param_NoProg_Message", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Répertoire source non indiqué.
        '''</summary>
        Friend ReadOnly Property Main_Param_NoSourceDir_Message() As String
            Get
                Return ResourceManager.GetString("Main_Param_NoSourceDir_Message", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Programme : {0}.
        '''</summary>
        Friend ReadOnly Property Main_Param_Prog() As String
            Get
                Return ResourceManager.GetString("Main_Param_Prog", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Répertoire source : {0}.
        '''</summary>
        Friend ReadOnly Property Main_Param_SourceDir() As String
            Get
                Return ResourceManager.GetString("Main_Param_SourceDir", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Le répertoire source est inexistant.
        '''</summary>
        Friend ReadOnly Property Main_Param_SourceDirNotExists_Message() As String
            Get
                Return ResourceManager.GetString("Main_Param_SourceDirNotExists_Message", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Démarrage de l&apos;indexation.
        '''</summary>
        Friend ReadOnly Property Main_StartIndexing() As String
            Get
                Return ResourceManager.GetString("Main_StartIndexing", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Arrêt de l&apos;indexation.
        '''</summary>
        Friend ReadOnly Property Main_StopIndexing() As String
            Get
                Return ResourceManager.GetString("Main_StopIndexing", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
