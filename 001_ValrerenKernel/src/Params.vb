' Holds the program's settings in five module-level objects and loads them from the executable's
' configuration file and from OLE DB databases. ChargerParametresSysteme reads the development and
' system sections first. OuvrirBasesSysteme then opens the system and temporary connections and
' sets the version. ChargerParametresUtilisateur closes any previous user database, builds fresh
' user, screen and accounting objects from that user's table rows, and finally fills the treasury
' accounts. The order matters because the user loader queries iSysteme.Base and reads
' iSysteme.Version. Helpers read, write and delete single keyed rows in parameter tables, or
' per-machine appSettings keys that can carry a two-digit user prefix.
Option Explicit On

Imports OleDb
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Configuration

Public Module Params
    Public Const MIN_VERSION_TABLES As Integer = 70001
    Public Const MIN_VERSION_PLANCOMPTABLE As Integer = 200601

    ''' <summary>
    ''' Machine-wide settings, filled by ChargerParametresSysteme and OuvrirBasesSysteme and kept in
    ''' iSysteme. Clone is a shallow MemberwiseClone, so a clone shares the same connection, form
    ''' and version objects as the original.
    ''' </summary>
    Public Class ParametresSysteme
        Implements ICloneable

        Public MainForm As Form
        Public Version As Protection.cVersion
        Public SearchForm As frmRechercheGrille

        'chemins d'accès fichiers
        Public ExecutableAg As String = ""
        ''' <summary>
        ''' ExecutableAg above and this folder are computed only while they are still empty.
        ''' ExecutableAg names the executable whose configuration file LireParametrePoste,
        ''' SauverParametrePoste and EffacerParametrePoste open, so it must be set before any of
        ''' them is called.
        ''' </summary>
        Public CheminApplication As String = ""
        'bases de données
        Public Connexion As String
        ''' <summary>
        ''' Connexion is an OLE DB connection-string prefix. Every database path is appended to it
        ''' with no separator (Connexion + CheminBase), so it must end where a data-source value can
        ''' follow directly.
        ''' </summary>
        Public CheminBase As String
        ''' <summary>
        ''' Opened by OuvrirBasesSysteme and queried by ChargerParametresUtilisateur for the agfuser
        ''' row, so it must be open before any user is loaded.
        ''' </summary>
        Public Base As OleDbConnection
        Public CheminBaseTemp As String
        ''' <summary>
        ''' Second connection opened by OuvrirBasesSysteme, on the path chosen for CheminBaseTemp.
        ''' </summary>
        Public BaseTemp As OleDbConnection
        Public CheminBaseReference As String
        ''' <summary>
        ''' Taken from the Bases section as raw text, without TraiterVariables.
        ''' ChargerParametresUtilisateur reads the same key again and passes it through
        ''' TraiterVariables with the user number.
        ''' </summary>
        Public CheminBaseUtilisateur As String
        'divers
        Public Skin As Int32 = 1
        Public FichierAide As String
        Public FichierTraduction As String
        Public SiteWeb As String
        Public SiteWebDALNERIA As String
        Public CmdExe As String
        Public ControlExe As String
        Public NotepadExe As String
        Public CalcExe As String
        Public ExplorerExe As String
        Public LogExceptions As Boolean
        Public ToolTipActif As String
        Public SauvegardeEnCours As Boolean = False
        Public DossierFISImaj As String

        Public SiteWebDGFIP As String
        Public SiteTelechargement As String
        Public OuvrirExe As String


#Region "implémentation IClonable"
        ''' <summary>
        ''' Shallow copy: reference fields such as Base, BaseTemp, Version and MainForm point at the
        ''' same objects in both copies.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Return MyBase.MemberwiseClone
        End Function
#End Region

    End Class

    ''' <summary>
    ''' Selects the column that LireParametre returns. It also decides what a missing row gives: ""
    ''' for Texte, 0 for every other member.
    ''' </summary>
    Public Enum TypeParametre
        Valeur = 0
        Montant = 1
        Monnaie = 2
        Texte = 3
    End Enum

    ''' <summary>
    ''' Fields keep these defaults unless the Developpement section exists and its ModeDeveloppement
    ''' is true. Only then does ChargerParametresSysteme read the other keys.
    ''' </summary>
    Public Class ParametresDeveloppement
        Implements ICloneable

        Public ModeDeveloppement As Boolean = False
        Public ForcerVersion As Int32 = 0
        Public Utilisateur As Int32 = -1
        Public OuvrirAutoEC As Boolean = False
        Public OuvrirAutoTest As Boolean = False
        Public FormInfos As Boolean = False
        Public PasDeMessagesSauvegarde As Boolean = False
        Public PasDeMotDePasse As Boolean = False
        ''' <summary>
        ''' Used only as a prefix for the executable and application-folder fallbacks. It stays ""
        ''' outside development mode, so those fallbacks then become relative paths.
        ''' </summary>
        Public DossierProjet As String = ""

#Region "implémente IClonable"
        Public Function Clone() As Object Implements ICloneable.Clone
            Return MyBase.MemberwiseClone
        End Function
#End Region

    End Class

    ''' <summary>
    ''' ChargerParametresUtilisateur replaces iUtilisateur with a new instance on every call. Any
    ''' value not reloaded there goes back to these defaults.
    ''' </summary>
    Public Class ParametresUtilisateur
        Implements ICloneable

        'identification
        Public Numero As Int32 = -1
        Public Nom As String
        Public MdpGeneral As String
        Public MdpGeneralOK As Boolean = False
        Public MdpPerso As String
        Public MdpPersoOK As Boolean = False
        'bases
        Public CheminBase As String
        ''' <summary>
        ''' Owned by OuvrirBaseUtilisateur and FermerBaseUtilisateur, which close and dispose it
        ''' before a new connection is assigned.
        ''' </summary>
        Public Base As OleDbConnection
        ''' <summary>
        ''' Starts as True and is changed only when a DOCKVAL row exists; see its case in
        ''' ChargerParametresUtilisateur.
        ''' </summary>
        Public UtilisateurDemo As Boolean = True
        ''' <summary>
        ''' Year taken from the first CLO row. It stays 0 when that row's code cannot be parsed as a
        ''' date.
        ''' </summary>
        Public ExerciceEC As Int32
        'archives
        Public ModeArchive As Boolean = False
        ''' <summary>
        ''' Set to "" for the main database, or to the year-folder path when an archive year is
        ''' opened. It is also the path given to CompacterMDB on repair.
        ''' </summary>
        Public CheminBaseArchive As String
        Public ExerciceArchiveEC As Int32 = 0
        Public DossierUtilisateur As String
        ''' <summary>
        ''' Filled with four-character folder-name suffixes and sorted with the ArrayList default
        ''' comparer, so the entries are compared as strings.
        ''' </summary>
        Public ExercicesArchives As New ArrayList
        'impression
        Public ReportMode As Int32 = 1
        Public ReportZoomMode As Int32 = 1
        Public ReportZoomPercent As Int32 = 100
        'saisie
        Public PointsDeSuite As Boolean = True
        'divers
        Public NePasProposerSauvegarde As Boolean = False
        Public DDE_Applic As String
        Public DDE_File As String
        Public DDE_Name1 As String
        Public DDE_Name2 As String
        Public NePasAfficherLSV As Boolean = False

        ''' <summary>
        ''' These four flags become True only when their agfsys6 row's valeur compares equal to "1".
        ''' Every other stored value leaves them False.
        ''' </summary>
        Public aucuncontrolelegal As Boolean = False
        Public nepascontrolerrecettesnonvalidees As Boolean = False
        Public nepascontrolerdepensesnonvalidees As Boolean = False
        Public nepascontrolerexercicenoncloture As Boolean = False

#Region "implémente IClonable"
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Return MyBase.MemberwiseClone
        End Function
#End Region

    End Class

    ''' <summary>
    ''' Screen settings, reset to these defaults for each user load and then overwritten from agfsys
    ''' and agfsys6 rows. Clone is shallow, but every field here is a value type or a string.
    ''' </summary>
    Public Class ParametresEcran
        Implements ICloneable

        Public CouleurEcrans As Color = Color.FromArgb(255, 174, 196, 247)
        Public CouleurFondEcran As Color
        Public PositionPrincipal As Point
        Public TaillePrincipal As Size
        Public EtatPrincipal As FormWindowState
        Public BoutonsGras As Boolean
        Public LibellesGras As Boolean
        Public SaisieGras As Boolean
        Public ImageFond As String
        Public EcransMinimisables As Boolean
        Public EcransDeplacables As Boolean
        Public SaisieProportionnelle As Boolean
        Public TaillePoliceMemoFiche As Int32
        Public ToolTips As Boolean = False
        Public ToolTipsGrilles As Boolean = True
        Public SauverLargeurColonnes As Boolean = False
        Public AfficherFrancs As Boolean = False
        Public AfficherErreurs As Boolean = False
        Public ReafficherMenus As Boolean = True
        Public QuitterSurEsc As Boolean = True
        Public TitresMajuscules As Boolean = False
        Public NombreFenetresAttente As Int32 = 0
        Public TexteSurBarreOutils As Boolean = False

#Region "implémente IClonable"
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Return MyBase.MemberwiseClone
        End Function
#End Region
    End Class

    ''' <summary>
    ''' Accounting settings rebuilt for each user load. Clone is shallow, so a clone shares the
    ''' ComptesTresorerie array with the original, and replacing an account in one shows in the
    ''' other.
    ''' </summary>
    Public Class ParametresCompta
        Implements ICloneable

        ''' <summary>
        ''' Replaced by the NOMENC row's valeur. That same row also sets PlanComptableAlpha: 2 gives
        ''' "1957", 3 gives "1982", and any other value gives "2035". Without a NOMENC row,
        ''' PlanComptableAlpha stays Nothing while this stays 3.
        ''' </summary>
        Public PlanComptable As Int32 = 3
        Public PlanComptableAlpha As String
        ''' <summary>
        ''' Replaced by the EURO row as montant / 10^valeur. For example, montant 655957 with valeur
        ''' 5 gives 6.55957.
        ''' </summary>
        Public ConvEuro As Double = 6.55957
        Public MonnaieCompta As Int32 = 2
        Public MonnaieSaisie As Int32 = 2
        Public CompteExploitant As String = ""
        Public DefExploitantApport As String = ""
        Public DefExploitantRetrait As String = ""
        Public DefVirInterneApport As String = ""
        Public DefVirInterneRetrait As String = ""
        Public DefImmoAchat As String = ""
        Public DefImmoCession As String = ""
        Public DefAmortDotation As String = ""
        Public DefAmortReinteg As String = ""
        Public DefTP As String = ""
        Public DefActe As String = ""
        Public DefCoef As Double = 1
        Public DefCompteRecette As String = ""
        Public DefCompteTP As String = ""
        Public DefCompteTresorerie As String = ""
        Public DefCompteTresorerieTP As String = ""
        Public DefCompteTresorerieTPDIF As String = ""
        Public SaisieRef As Boolean = True
        Public SaisieCoeff As Boolean = True
        Public SaisieDontAutre As Boolean = True
        ''' <summary>
        ''' Ten slots, indexes 0 to 9, addressed directly by each MOD row's CODE. Slots with no row
        ''' stay Nothing.
        ''' </summary>
        Public ComptesTresorerie(9) As CompteTresorerie
        Public SoldesDebloques As Boolean = False
        Public CaractereSelection As String = "»"
        Public CaracterePointage As String = "#"
        Public CaractereValidation As String = "ü"
        Public CaractereArchivage As String = "<"
        ''' <summary>
        ''' Set by the loader to the current day with its time part removed.
        ''' </summary>
        Public Datevalidation As Date

#Region "implémente IClonable"
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Return MyBase.MemberwiseClone
        End Function
#End Region

    End Class

    ''' <summary>
    ''' One entry per MOD row in agfsys, built by ChargerComptesTresorerieUtilisateur.
    ''' </summary>
    Public Class CompteTresorerie
        Public NoCompte As Int32
        Public Libelle As String
        Public Monnaie As Int32
        ''' <summary>
        ''' Always held in euros. A row whose Monnaie is 1 is converted with Francs2Euros, and any
        ''' other Monnaie stores montant unchanged.
        ''' </summary>
        Public SoldeDebutExEnEuros As Double
        ''' <summary>
        ''' False only when the row's valeur is -1; every other value gives True.
        ''' </summary>
        Public SoldeModifiable As Boolean
        Public CompteNomenclature As String
    End Class

#Region "Fonctions publiques"
    ''' <summary>
    ''' Shared state for the whole program. ChargerParametresUtilisateur assigns new objects to
    ''' iUtilisateur, iEcran and iCompta, so code that kept a reference to an earlier instance will
    ''' not see the reloaded values.
    ''' </summary>
    Public iSysteme As New ParametresSysteme()
    Public iUtilisateur As New ParametresUtilisateur()
    Public iEcran As New ParametresEcran()
    Public iCompta As New ParametresCompta()
    Public iDeveloppement As New ParametresDeveloppement()

    'charge les paramètres systeme depuis le fichier de configuration
    Public Function ChargerParametresSysteme() As Boolean
        ' Returns False when the system database file is missing or when any general configuration
        ' read throws. A failure inside the development block only turns development mode off and
        ' loading goes on.
        Try
            'paramètres de développemrnt
            Dim dbg As Collections.Hashtable = CType(ConfigurationManager.GetSection("Developpement"), Collections.Hashtable)
            ' No Developpement section leaves every development field at its default.
            If dbg Is Nothing Then
                iDeveloppement.ModeDeveloppement = False
            Else
                'iDeveloppement=True -> charger les paramètres de développement
                iDeveloppement.ModeDeveloppement = CBool(dbg.Item("ModeDeveloppement"))
                ' The other development keys are read only when ModeDeveloppement is true. A
                ' missing key yields Nothing, which CBool and CInt turn into False and 0.
                If iDeveloppement.ModeDeveloppement Then
                    iDeveloppement.ForcerVersion = CInt(dbg.Item("ForcerVersion"))
                    iDeveloppement.Utilisateur = CInt(dbg.Item("Utilisateur"))
                    iDeveloppement.OuvrirAutoEC = CBool(dbg.Item("OuvrirAutoEC"))
                    iDeveloppement.OuvrirAutoTest = CBool(dbg.Item("OuvrirAutoTest"))
                    iDeveloppement.FormInfos = CBool(dbg.Item("FormInfos"))
                    iDeveloppement.PasDeMessagesSauvegarde = CBool(dbg.Item("PasDeMessagesSauvegarde"))
                    iDeveloppement.PasDeMotDePasse = CBool(dbg.Item("PasDeMotDePasse"))
                    iDeveloppement.DossierProjet = CStr(dbg.Item("DossierProjet"))
                    ' CStr of a missing key is Nothing. It is replaced here so the string tests
                    ' and concatenations below do not meet Nothing.
                    If iDeveloppement.DossierProjet Is Nothing Then iDeveloppement.DossierProjet = ""
                    ' The project folder is only a fallback for the executable and application
                    ' paths below. The trailing backslash is needed because "Valreren\bin\Debug" is
                    ' appended directly.
                    If iDeveloppement.DossierProjet = "" Then iDeveloppement.DossierProjet = "C:\Apro8\Ag2035v7.0\"
                    OutilsConv.AjouterAntislash(iDeveloppement.DossierProjet)
                End If
            End If
        Catch ex As Exception
            ' Any conversion error, such as a non-boolean value, lands here. Fields assigned
            ' before the failing key keep what they were given; only ModeDeveloppement is reset.
            iDeveloppement.ModeDeveloppement = False
        End Try
        ' Outside development mode DossierProjet is "". In that case, a missing Valreren.exe in
        ' the startup folder leaves the relative path "Valreren\bin\Debug\Valreren.exe".
        If iSysteme.ExecutableAg = "" Then
            iSysteme.ExecutableAg = Application.StartupPath + "\Valreren.exe"
            If Not System.IO.File.Exists(iSysteme.ExecutableAg) Then
                iSysteme.ExecutableAg = iDeveloppement.DossierProjet + "Valreren\bin\Debug\Valreren.exe"
            End If
        End If
        ' Same fallback pattern as the executable above, but here it tests whether the folder
        ' exists. The startup path gets a trailing backslash so file names can be appended
        ' directly.
        If iSysteme.CheminApplication = "" Then
            iSysteme.CheminApplication = Application.StartupPath
            OutilsConv.AjouterAntislash(iSysteme.CheminApplication)
            If Not System.IO.Directory.Exists(iSysteme.CheminApplication) Then
                iSysteme.CheminApplication = iDeveloppement.DossierProjet + "Valreren\bin\Debug\"
            End If
        End If
        ' One Try covers every general section. If a section is missing, gen is Nothing and the
        ' next gen.Item throws; the Catch at the end reports it and the method returns False.
        Try
            'divers
            Dim gen As Collections.Hashtable = CType(ConfigurationManager.GetSection("General"), Collections.Hashtable)
            ' A default replaces only a missing key (Nothing). A key present with an empty value
            ' stays "".
            iSysteme.SiteWeb = CStr(gen.Item("SiteWeb"))
            If iSysteme.SiteWeb Is Nothing Then iSysteme.SiteWeb = "http://www.editeur.example/Valreren"
            iSysteme.SiteWebDALNERIA = CStr(gen.Item("SiteWebDALNERIA"))
            If iSysteme.SiteWebDALNERIA Is Nothing Then iSysteme.SiteWebDALNERIA = "https://www.editeur.example"
            'automatisation test fichiers FEC
            iSysteme.SiteWebDGFIP = CStr(gen.Item("SiteWebDGFIP"))
            If iSysteme.SiteWebDGFIP Is Nothing Then iSysteme.SiteWebDGFIP = "http://www.economie.gouv.fr/dgfip/outil-test-des-fichiers-des-ecritures-comptables-fec"
            iSysteme.SiteTelechargement = CStr(gen.Item("SiteTelechargement"))
            If iSysteme.SiteTelechargement Is Nothing Then iSysteme.SiteTelechargement = "https://www.telechargement.example"

            ' These three commands get no default and stay Nothing when their keys are absent.
            iSysteme.CmdExe = CStr(gen.Item("CmdExe"))
            iSysteme.ControlExe = CStr(gen.Item("ControlExe"))
            iSysteme.OuvrirExe = CStr(gen.Item("OuvrirExe"))
            iSysteme.NotepadExe = CStr(gen.Item("NotepadExe"))
            If NothingDonneVide(iSysteme.NotepadExe) = "" Then
                iSysteme.NotepadExe = "notepad.exe"
            End If
            iSysteme.CalcExe = CStr(gen.Item("CalcExe"))
            If NothingDonneVide(iSysteme.CalcExe) = "" Then
                iSysteme.CalcExe = "calc.exe"
            End If
            iSysteme.ExplorerExe = CStr(gen.Item("ExplorerExe"))
            If NothingDonneVide(iSysteme.ExplorerExe) = "" Then
                iSysteme.ExplorerExe = "explorer.exe"
            End If
            ' A missing key gives CBool(Nothing), which is False.
            iSysteme.LogExceptions = CBool(gen.Item("LogExceptions"))
            'interface
            gen = CType(ConfigurationManager.GetSection("Interface"), Collections.Hashtable)
            ' A missing Langue key (Nothing.Trim throws) or an unknown culture name is swallowed
            ' here, and the thread's current UI culture is kept.
            Try
                Dim langue As String = CStr(gen.Item("Langue"))
                If langue.Trim <> "" Then
                    System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(langue)
                End If
            Catch ex As Exception

            End Try
            ' CInt of a missing key is 0, so both an absent key and a stored 0 end up as skin 1.
            iSysteme.Skin = CInt(gen.Item("Skin"))
            If iSysteme.Skin = 0 Then iSysteme.Skin = 1
            'fichiers divers
            gen = CType(ConfigurationManager.GetSection("Fichiers"), Collections.Hashtable)
            ' Falls back to VALREREN.CHM in the startup folder when the configured help path is
            ' blank or does not exist.
            iSysteme.FichierAide = TraiterVariables(CStr(gen.Item("Aide")), 0)
            If iSysteme.FichierAide.Trim = "" Or Not IO.File.Exists(iSysteme.FichierAide) Then
                iSysteme.FichierAide = Application.StartupPath + "\VALREREN.CHM"
            End If
            ' Unlike the help file, the translation path is kept as given, with no existence
            ' check.
            iSysteme.FichierTraduction = TraiterVariables(CStr(gen.Item("Traduction")), 0)
            'bases de données
            gen = CType(ConfigurationManager.GetSection("Bases"), Collections.Hashtable)
            iSysteme.Connexion = TraiterVariables(CStr(gen.Item("Connexion")), 0)
            iSysteme.CheminBase = TraiterVariables(CStr(gen.Item("Systeme")), 0)
            ' Only the system database is required. A blank entry selects agfuser.mdb in the
            ' startup folder, and a missing file stops startup with a message that names the
            ' file's folder.
            If iSysteme.CheminBase.Trim = "" Then iSysteme.CheminBase = Application.StartupPath + "\agfuser.mdb"
            If Not System.IO.File.Exists(iSysteme.CheminBase) Then
                MessageErreur("Impossible de démarrer Valreren", "Impossible d'accéder au dossier contenant votre comptabilité (" + System.IO.Path.GetDirectoryName(iSysteme.CheminBase) + ")" + vbCrLf + vbCrLf + "Si ce dossier se trouve sur un autre ordinateur, vérifiez que cet ordinateur est bien démarré. Dans le cas contraire, vérifiez votre configuration.", "", "", Nothing, Nothing)
                Return False
            End If
            iSysteme.CheminBaseTemp = TraiterVariables(CStr(gen.Item("Temporaire")), 0)
            ' The temporary and reference databases fall back silently to the startup folder when
            ' their entry is blank or the file does not exist.
            If iSysteme.CheminBaseTemp.Trim = "" Or Not IO.File.Exists(iSysteme.CheminBaseTemp) Then
                iSysteme.CheminBaseTemp = Application.StartupPath + "\agftemp.mdb"
            End If
            iSysteme.CheminBaseReference = TraiterVariables(CStr(gen.Item("Reference")), 0)
            If iSysteme.CheminBaseReference.Trim = "" Or Not IO.File.Exists(iSysteme.CheminBaseReference) Then
                iSysteme.CheminBaseReference = Application.StartupPath + "\valreren.mdb"
            End If
            iSysteme.CheminBaseUtilisateur = CStr(gen.Item("Utilisateur"))
            ' A blank value is turned into an exception so that it takes the same fallback as a
            ' read error. The fallback folder is not checked for existence.
            Try
                iSysteme.DossierFISImaj = TraiterVariables(CStr(gen.Item("DossierFISImaj")), 0)
                If iSysteme.DossierFISImaj.Trim = "" Then
                    Throw New Exception("DossierFISImaj non défini dans app.config")
                End If
            Catch ex As Exception
                iSysteme.DossierFISImaj = Application.StartupPath + "\FISImaj"
            End Try
        Catch ex As Exception
            AfficherExceptionDemarrage("Params.ChargerParametresSysteme", ex)
            Return False
        End Try
        Return True
    End Function

    'charge les paramètres de l'utilisateur depuis la base de données utilisateur
    Public Function ChargerParametresUtilisateur(ByVal NoUtil As Int32, Optional ByVal ExerciceArchive As Int32 = 0) As Boolean
        ' Closes the previous user's database before anything else. It returns False after a
        ' message when the Bases section cannot be read, the database does not open, the agfuser
        ' row is missing, the parameter tables fail, or no CLO row exists. Failures reading the
        ' year, the agfprm row or the treasury accounts are reported, but the method still returns
        ' True.
        FermerBaseUtilisateur()
        ' A new object resets every user field, including ModeArchive and the archive list, before
        ' this user's values are loaded.
        iUtilisateur = New ParametresUtilisateur
        iUtilisateur.Numero = NoUtil
        'verifie que la base de l'utilisateur existe
        Try
            Dim gen As Collections.Hashtable = CType(ConfigurationManager.GetSection("Bases"), Collections.Hashtable)
            ' The second argument to TraiterVariables is the user number here, while
            ' ChargerParametresSysteme passes 0.
            iUtilisateur.CheminBase = TraiterVariables(CStr(gen.Item("Utilisateur")), NoUtil)
            If iUtilisateur.CheminBase.Trim = "" Or Not System.IO.File.Exists(iUtilisateur.CheminBase) Then
                ' The fallback folder uses the user number on two digits. For example, user 3
                ' gives "<StartupPath>\03\valreren.mdb".
                iUtilisateur.CheminBase = Application.StartupPath + "\" + Format(iUtilisateur.Numero, "00") + "\valreren.mdb"
            End If
            iUtilisateur.DossierUtilisateur = TraiterVariables(CStr(gen.Item("DossierUtilisateur")), NoUtil)
            If iUtilisateur.DossierUtilisateur.Trim = "" Or Not System.IO.Directory.Exists(iUtilisateur.DossierUtilisateur) Then
                iUtilisateur.DossierUtilisateur = Application.StartupPath + "\" + Format(iUtilisateur.Numero, "00")
            End If
            iUtilisateur.ExercicesArchives.Clear()
            ' An archive year is any subfolder whose name ends in four numeric characters and that
            ' holds an valreren.mdb. For example, "...\03\2019" adds "2019".
            For Each Dir As String In System.IO.Directory.GetDirectories(iUtilisateur.DossierUtilisateur)
                ' GetDirectories throws DirectoryNotFoundException when even the fallback user
                ' folder is missing. That case is caught below with its own message.
                If System.IO.File.Exists(Dir + "\valreren.mdb") Then
                    If IsNumeric(Microsoft.VisualBasic.Right(Dir, 4)) Then
                        iUtilisateur.ExercicesArchives.Add(Microsoft.VisualBasic.Right(Dir, 4))
                    End If
                End If
            Next
            iUtilisateur.ExercicesArchives.Sort()
        Catch ex1 As System.IO.DirectoryNotFoundException
            Outils.AfficherException(ex1, "MsgBadUserDirectory", "")
            Return False
        Catch ex As Exception
            Outils.AfficherException(ex, "MsgBadConfigFile", "")
            Return False
        End Try
        'ouvre la base de données utilisateur
        If Not OuvrirBaseUtilisateur(NoUtil, ExerciceArchive) Then Return False
        ' The archive state is recorded only after the database has opened. A failed open
        ' therefore leaves ModeArchive False, as the fresh instance set it.
        If ExerciceArchive = 0 Then
            iUtilisateur.ModeArchive = False
            iUtilisateur.ExerciceArchiveEC = 0
        Else
            iUtilisateur.ModeArchive = True
            iUtilisateur.ExerciceArchiveEC = ExerciceArchive
        End If
        Try
            'charge table utilisateurs pour récupérer les mots de passes
            Dim uaData As New OleDbDataAdapter("select * from agfuser where num =" & CStr(iUtilisateur.Numero), iSysteme.Base)
            Dim utilTbl As New DataTable
            uaData.Fill(utilTbl)
            'nom
            iUtilisateur.Nom = CType(utilTbl.Rows(0)("nom"), String)
            'mots de passes
            If iDeveloppement.ModeDeveloppement And iDeveloppement.PasDeMotDePasse Then
                ' Passwords are blanked only when development mode and PasDeMotDePasse are both
                ' on.
                iUtilisateur.MdpGeneral = ""
                iUtilisateur.MdpPerso = ""
            Else
                iUtilisateur.MdpGeneral = DBnullDonneVide(utilTbl.Rows(0)("mot"))
                iUtilisateur.MdpPerso = DBnullDonneVide(utilTbl.Rows(0)("med"))
            End If
            'infos dde
            iUtilisateur.DDE_Applic = DBnullDonneVide(utilTbl.Rows(0)("applic"))
            iUtilisateur.DDE_File = DBnullDonneVide(utilTbl.Rows(0)("file"))
            iUtilisateur.DDE_Name1 = DBnullDonneVide(utilTbl.Rows(0)("name1"))
            iUtilisateur.DDE_Name2 = DBnullDonneVide(utilTbl.Rows(0)("name2"))
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            Return False
        End Try

        'initialise les defaults des paramètres fenêtre const.defs
        iEcran = New ParametresEcran
        ' The screen and accounting objects are replaced as well, so a setting with no row keeps
        ' its class default rather than the previous user's value.
        iCompta = New ParametresCompta
        'recupere les paramètres de la base de données utilisateur...

        Try
            'charge la table des paramètres utilisateur
            Dim wsdaData As New OleDbDataAdapter("select * from agfsys where cle='VAF' or cle='VAM' or cle='VAT' or cle='VNC' or cle='VCD' or cle='SYS' order by code", iUtilisateur.Base)
            ' Rows are matched on the upper-cased code alone, whatever their cle. If the same code
            ' appears under several of these keys, the last row read wins.
            Dim wsTbl As New DataTable
            wsdaData.Fill(wsTbl)
            'va lire les paramètres un par un
            For Each wsRow As DataRow In wsTbl.Rows
                ' A code column holding DBNull makes this cast throw, which ends the whole load
                ' with False.
                Select Case CType(wsRow("code"), String).ToUpper
                    Case "COULECR"
                        iEcran.CouleurEcrans = CouleurFP2VB(CType(wsRow("montant"), Integer))
                    Case "COULFOND"
                        iEcran.CouleurFondEcran = CouleurFP2VB(CType(wsRow("montant"), Integer))
                    Case "EPHEIGHT"
                        ' TaillePrincipal and PositionPrincipal are fields of structure type, so
                        ' setting Height, X and the others changes the stored value in place.
                        iEcran.TaillePrincipal.Height = CType(wsRow("valeur"), Integer)
                    Case "EPLEFT"
                        iEcran.PositionPrincipal.X = CType(wsRow("valeur"), Integer)
                    Case "EPTOP"
                        iEcran.PositionPrincipal.Y = CType(wsRow("valeur"), Integer)
                    Case "EPWIDTH"
                        iEcran.TaillePrincipal.Width = CType(wsRow("valeur"), Integer)
                    Case "EPWINSTA"
                        ' Only 2 maps to Maximized; any other value, including a minimized state,
                        ' restores as Normal. This matches SauverParametresUtilisateur, which
                        ' writes 2 or 0.
                        Select Case CType(wsRow("valeur"), Integer)
                            Case 2 : iEcran.EtatPrincipal = FormWindowState.Maximized
                            Case Else : iEcran.EtatPrincipal = FormWindowState.Normal
                        End Select
                    ' For these four codes, the mere presence of the row sets the flag to False,
                    ' whatever the row holds.
                    Case "GRBOUT"
                        iEcran.BoutonsGras = False
                    Case "GRLIB"
                        iEcran.LibellesGras = False
                    Case "GRSAI"
                        iEcran.SaisieGras = False
                    Case "PROPSAI"
                        iEcran.SaisieProportionnelle = False
                    Case "IMAFOND"
                        iEcran.ImageFond = TraiterVariables(DBnullDonneVide(wsRow("texte")), 0)
                    Case "MINECR"
                        iEcran.EcransMinimisables = CBool(wsRow("valeur"))
                    Case "MOVECR"
                        iEcran.EcransDeplacables = CBool(wsRow("valeur"))
                    Case "POLMEMO"
                        iEcran.TaillePoliceMemoFiche = CType(wsRow("montant"), Integer)
                    Case "DOCKVAL"
                        ' UtilisateurDemo is False only when monnaie is 2 and the version type is
                        ' AvecFlic32 or Normal. For example, monnaie 1 gives True under any
                        ' version. iSysteme.Version must already be set by OuvrirBasesSysteme.
                        iUtilisateur.UtilisateurDemo = CBool(IIf(CType(wsRow("monnaie"), Integer) = 2, False, True) Or ((Not iSysteme.Version.TypeVersion = Protection.eVersion.AvecFlic32) And (Not iSysteme.Version.TypeVersion = Protection.eVersion.Normal)))
                    Case "EURO"
                        iCompta.ConvEuro = CDbl(wsRow("montant")) / (10 ^ CInt(wsRow("valeur")))
                        iCompta.MonnaieSaisie = CType(wsRow("monnaie"), Integer)
                        ' The accounting currency is always set to 2 whenever an EURO row exists.
                        ' Only the entry currency comes from the row.
                        iCompta.MonnaieCompta = 2
                    Case "NOMENC"
                        iCompta.PlanComptable = CType(wsRow("valeur"), Integer)
                        iCompta.CompteExploitant = Trim(CType(wsRow("texte"), String))
                        If iCompta.PlanComptable = 2 Then
                            iCompta.PlanComptableAlpha = "1957"
                        ElseIf iCompta.PlanComptable = 3 Then
                            iCompta.PlanComptableAlpha = "1982"
                        Else
                            iCompta.PlanComptableAlpha = "2035"
                        End If
                    Case "IMMACH"
                        iCompta.DefImmoAchat = Trim(CType(wsRow("texte"), String))
                    Case "IMMCES"
                        iCompta.DefImmoCession = Trim(CType(wsRow("texte"), String))
                    Case "RETEXPL"
                        iCompta.DefExploitantRetrait = Trim(CType(wsRow("texte"), String))
                    Case "VIRAPP"
                        iCompta.DefVirInterneApport = Trim(CType(wsRow("texte"), String))
                    Case "VIRRET"
                        iCompta.DefVirInterneRetrait = Trim(CType(wsRow("texte"), String))
                    Case "AMOGENE"
                        iCompta.DefAmortDotation = Trim(CType(wsRow("texte"), String))
                    Case "AMOREIN"
                        iCompta.DefAmortReinteg = Trim(CType(wsRow("texte"), String))
                    Case "APPEXPL"
                        iCompta.DefExploitantApport = Trim(CType(wsRow("texte"), String))
                End Select
            Next
            ' Each missing default account produces its own message box. Loading continues even
            ' when all eight are missing.
            If iCompta.DefAmortDotation = "" Then MsgBox("Le compte par défaut de dotation aux amortissements n'est pas défini." + vbCrLf + "Vous devez le définir dans les paramètres système")
            If iCompta.DefAmortReinteg = "" Then MsgBox("Le compte par défaut de réintégration sur amortissements n'est pas défini." + vbCrLf + "Vous devez le définir dans les paramètres système")
            If iCompta.DefExploitantRetrait = "" Then MsgBox("Le compte par défaut de retrait de l'exploitant n'est pas défini." + vbCrLf + "Vous devez le définir dans les paramètres système")
            If iCompta.DefExploitantApport = "" Then MsgBox("Le compte par défaut d'apports de l'exploitant n'est pas défini." + vbCrLf + "Vous devez le définir dans les paramètres système")
            If iCompta.DefVirInterneRetrait = "" Then MsgBox("Le compte par défaut de retraits de virements internes n'est pas défini." + vbCrLf + "Vous devez le définir dans les paramètres système")
            If iCompta.DefVirInterneApport = "" Then MsgBox("Le compte par défaut d'apport de virements internes n'est pas défini." + vbCrLf + "Vous devez le définir dans les paramètres système")
            If iCompta.DefImmoAchat = "" Then MsgBox("Le compte par défaut d'achat d'immobilisation n'est pas défini." + vbCrLf + "Vous devez le définir dans les paramètres système")
            If iCompta.DefImmoCession = "" Then MsgBox("Le compte par défaut de cession d'immobilisation n'est pas défini." + vbCrLf + "Vous devez le définir dans les paramètres système")
            'charge paramètres utilisateur nouvellement créés
            wsdaData = New OleDbDataAdapter("select * from agfsys6 where cle='VAF' order by code", iUtilisateur.Base)
            ' Second pass over agfsys6, restricted to cle VAF. It sets options added later, using
            ' the same last-row-wins matching on code.
            wsTbl = New DataTable
            wsdaData.Fill(wsTbl)
            For Each wsRow As DataRow In wsTbl.Rows
                Select Case CType(wsRow("code"), String).ToUpper
                    Case "TOOLTIP"
                        iEcran.ToolTips = CBool(wsRow("valeur"))
                    Case "TOOLTIPGRID"
                        iEcran.ToolTipsGrilles = CBool(wsRow("valeur"))
                    Case "SAUVERCOLONNES"
                        iEcran.SauverLargeurColonnes = CBool(wsRow("valeur"))
                    Case "AFFICHERFRANCS"
                        iEcran.AfficherFrancs = CBool(wsRow("valeur"))
                    Case "AFFICHERERREURS"
                        iEcran.AfficherErreurs = CBool(wsRow("valeur"))
                    Case "REAFFICHERMENUS"
                        iEcran.ReafficherMenus = CBool(wsRow("valeur"))
                    Case "REPORTMODE"
                        iUtilisateur.ReportMode = CType(wsRow("valeur"), Integer)
                        ' Any stored mode other than 0 or 1 becomes 0; for example, 2 gives 0.
                        If iUtilisateur.ReportMode <> 0 And iUtilisateur.ReportMode <> 1 Then
                            iUtilisateur.ReportMode = 0
                        End If
                    Case "REPORTZOOMMODE"
                        iUtilisateur.ReportZoomMode = CType(wsRow("valeur"), Integer)
                    Case "REPORTZOOMPERCENT"
                        iUtilisateur.ReportZoomPercent = CType(wsRow("valeur"), Integer)
                    Case "POINTSDESUITE"
                        iUtilisateur.PointsDeSuite = CType(wsRow("valeur"), Boolean)
                    Case "QUITTERSURESC"
                        iEcran.QuitterSurEsc = CType(wsRow("valeur"), Boolean)
                    Case "TITRESMAJUSCULES"
                        iEcran.TitresMajuscules = CType(wsRow("valeur"), Boolean)
                    Case "NEPASPROPOSERSAUVEGARDE"
                        iUtilisateur.NePasProposerSauvegarde = CType(wsRow("valeur"), Boolean)
                    Case "NEPASAFFICHERLSV"
                        iUtilisateur.NePasAfficherLSV = CType(wsRow("valeur"), Boolean)
                    Case "TEXTEBARREOUTILS"
                        iEcran.TexteSurBarreOutils = CType(wsRow("valeur"), Boolean)
                    Case "DEFCOMPTETRESORERIETP"
                        iCompta.DefCompteTresorerieTP = Trim(CType(wsRow("texte"), String))
                    Case "DEFCOMPTETRESORERIETPDIF"
                        iCompta.DefCompteTresorerieTPDIF = Trim(CType(wsRow("texte"), String))
                    Case "AUCUNCONTROLELEGAL"
                        ' The value is compared to "1" with late binding, so a numeric 1 also
                        ' matches. Any other value gives False.
                        iUtilisateur.aucuncontrolelegal = CBool(IIf(wsRow("valeur") = "1", True, False))
                    Case "NEPASCONTROLERRECETTESNONVALIDEES"
                        iUtilisateur.nepascontrolerrecettesnonvalidees = CBool(IIf(wsRow("valeur") = "1", True, False))
                    Case "NEPASCONTROLERDEPENSESNONVALIDEES"
                        iUtilisateur.nepascontrolerdepensesnonvalidees = CBool(IIf(wsRow("valeur") = "1", True, False))
                    Case "NEPASCONTROLEREXERCICENONCLOTURE"
                        iUtilisateur.nepascontrolerexercicenoncloture = CBool(IIf(wsRow("valeur") = "1", True, False))
                End Select
            Next
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            Return False
        End Try
        'charge l'exercice EC, si existe
        Try
            ' With no CLO row the database is treated as invalid and the method returns False. The
            ' user database stays open and ExerciceEC keeps 0.
            Dim exdaData As New OleDbDataAdapter("select * from agfsys where cle='CLO' order by code", iUtilisateur.Base)
            Dim exTbl As New DataTable
            exdaData.Fill(exTbl)
            If exTbl.Rows.Count = 0 Then
                MsgBox("Base de donnée invalide ... restaurez une sauvegarde ou contacter le support")
                Return False
            End If
            ' The code text is parsed as a date with the current culture, and only its four-digit
            ' year is kept. A parse failure is reported by the Catch and ExerciceEC stays 0.
            iUtilisateur.ExerciceEC = CInt(Format(DateTime.Parse(CType(exTbl.Rows(0)("code"), String)), "yyyy"))
        Catch ex As Exception : Outils.AfficherException(ex, "", "")
        End Try
        'charge paramètres saisie des précédentes versions
        Try
            ' Only the first agfprm row is read. An empty table keeps the ParametresCompta
            ' defaults.
            Dim prmdaData As New OleDbDataAdapter("select * from agfprm", iUtilisateur.Base)
            Dim prmTbl As New DataTable
            prmdaData.Fill(prmTbl)
            If prmTbl.Rows.Count > 0 Then
                With iCompta
                    .DefTP = Trim(CType(prmTbl.Rows(0)("PRV_TIE"), String))
                    .DefActe = Trim(CType(prmTbl.Rows(0)("PRV_ACT"), String))
                    .DefCoef = CType(prmTbl.Rows(0)("PRV_COE"), Double)
                    ' A zero or negative coefficient becomes 1; for example, 0 or -2 both give 1.
                    If .DefCoef <= 0 Then .DefCoef = 1
                    .DefCompteRecette = Trim(CType(prmTbl.Rows(0)("PRV_CPT"), String))
                    .DefCompteTP = Trim(CType(prmTbl.Rows(0)("PRV_CP9"), String))
                    .DefCompteTresorerie = Trim(CType(prmTbl.Rows(0)("PRV_CTP"), String))
                    .SaisieRef = CType(prmTbl.Rows(0)("PRS_REF"), Boolean)
                    .SaisieCoeff = CType(prmTbl.Rows(0)("PRS_COE"), Boolean)
                    .SaisieDontAutre = CType(prmTbl.Rows(0)("PRS_AUT"), Boolean)
                End With
            End If
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
        ' Formatting to day-month-year text and parsing back with CDate drops the time part.
        iCompta.Datevalidation = CDate(Format(Now, "dd/MM/yyyy"))
        ' Runs after iCompta was replaced above, so the accounts fill the new object's array.
        ChargerComptesTresorerieUtilisateur(iUtilisateur.Base)
        Return True
    End Function

    ''' <summary>
    ''' Fills the global iCompta from the MOD rows of the connection it is given. Each row's CODE is
    ''' used as the array index, so a code outside 0 to 9 throws. The Catch reports it, and rows
    ''' read before it stay loaded.
    ''' </summary>
    Public Sub ChargerComptesTresorerieUtilisateur(ByVal userCon As OleDbConnection)
        Dim tvDataAdap As OleDbDataAdapter
        Dim tvDataTable As DataTable
        tvDataTable = New DataTable
        ' Empties all ten slots first, so an account missing from this database does not survive
        ' from an earlier load.
        Array.Clear(iCompta.ComptesTresorerie, 0, 10)
        Try
            tvDataAdap = New OleDbDataAdapter("select * from agfsys where cle='MOD' order by code", userCon)
            tvDataTable = New DataTable
            tvDataAdap.Fill(tvDataTable)
            For Each tvDataRow As DataRow In tvDataTable.Rows
                With iCompta
                    Dim codeCompte As Int32 = CInt(tvDataRow("CODE"))
                    .ComptesTresorerie(codeCompte) = New CompteTresorerie
                    With .ComptesTresorerie(codeCompte)
                        .NoCompte = codeCompte
                        .Libelle = DBnullDonneVide(tvDataRow("LIBELLE"))
                        .Monnaie = CInt(tvDataRow("MONNAIE"))
                        If .Monnaie = 1 Then
                            .SoldeDebutExEnEuros = Francs2Euros(CDbl(tvDataRow("montant")))
                        Else
                            .SoldeDebutExEnEuros = CDbl(tvDataRow("montant"))
                        End If
                        .CompteNomenclature = CStr(tvDataRow("texte"))
                        .SoldeModifiable = CBool(IIf(tvDataRow("valeur") = -1, False, True))
                    End With
                End With
            Next
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the main window's state, and only while the user database is open. SauverParametre
    ''' rewrites every column, so these rows end with montant 0 and empty monnaie, texte and
    ''' libelle.
    ''' </summary>
    Public Sub SauverParametresUtilisateur(ByVal mainform As Form)
        If Not IsNothing(iUtilisateur.Base) Then
            If iUtilisateur.Base.State = ConnectionState.Open Then
                ' Both Normal and Minimized save 0, and on load 0 restores as Normal.
                If mainform.WindowState = FormWindowState.Maximized Then
                    SauverParametre(iUtilisateur.Base, "agfsys", "VAF", "EPWINSTA", 2)
                Else
                    SauverParametre(iUtilisateur.Base, "agfsys", "VAF", "EPWINSTA", 0)
                End If
                ' Size and position are saved only in the Normal state. A maximized or minimized
                ' window therefore leaves the last normal bounds in place.
                If mainform.WindowState = FormWindowState.Normal Then
                    SauverParametre(iUtilisateur.Base, "agfsys", "VAF", "EPHEIGHT", mainform.Height)
                    SauverParametre(iUtilisateur.Base, "agfsys", "VAF", "EPWIDTH", mainform.Width)
                    SauverParametre(iUtilisateur.Base, "agfsys", "VAF", "EPTOP", mainform.Top)
                    SauverParametre(iUtilisateur.Base, "agfsys", "VAF", "EPLEFT", mainform.Left)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the system database, then the temporary one, then determines the version, in that
    ''' order. Returns False with a message when the version is Invalide or VerifierUtilisateurs
    ''' fails.
    ''' </summary>
    Public Function OuvrirBasesSysteme() As Boolean
        Try
            'ouvre la base de paramètres système
            iSysteme.Base = New OleDbConnection(iSysteme.Connexion + iSysteme.CheminBase)
            iSysteme.Base.Open()
            'ouvre la base de fichiers temporaires
            iSysteme.BaseTemp = New OleDbConnection(iSysteme.Connexion + iSysteme.CheminBaseTemp)
            iSysteme.BaseTemp.Open()
            ' Initialise le gestionnaire de protection
            iSysteme.Version = DeterminerVersion("", "")
            ' Or does not short-circuit, so VerifierUtilisateurs runs even when the version is
            ' already Invalide.
            If (iSysteme.Version.TypeVersion = Protection.eVersion.Invalide) Or (Not VerifierUtilisateurs()) Then
                'corrige bug date de copie associée à mauvais utilisateur
                MessageErreur("MsgAttention", "Err00072", "", "", Nothing, Nothing)
                Return False
            End If
        Catch ex As Exception
            AfficherExceptionDemarrage("Params.OuvrirBasesSysteme", ex)
            Return False
        End Try
        Return True
    End Function

    ' Ouverture de la base utilisateur
    Private Function OuvrirBaseUtilisateur(ByVal NoUtilisateur As Int32, Optional ByVal ExerciceArchive As Int32 = 0) As Boolean
        ' Replaces iUtilisateur.Base with a connection to either the main database or the chosen
        ' archive year, and records the archive path. When the open fails with error "3343", it
        ' offers a repair before trying again.
        Try
            ' A connection that is already closed is replaced without Dispose; only an open one is
            ' closed and disposed here.
            If iUtilisateur.Base IsNot Nothing Then
                If iUtilisateur.Base.State <> ConnectionState.Closed Then
                    iUtilisateur.Base.Close()
                    iUtilisateur.Base.Dispose()
                End If
            End If
            If ExerciceArchive = 0 Then
                iUtilisateur.Base = New OleDbConnection(iSysteme.Connexion + iUtilisateur.CheminBase)
                iUtilisateur.CheminBaseArchive = ""
            Else
                ' Archive databases live in a four-digit year folder under the user folder. For
                ' example, 2019 gives "<DossierUtilisateur>\2019\valreren.mdb".
                iUtilisateur.Base = New OleDbConnection(iSysteme.Connexion + iUtilisateur.DossierUtilisateur + "\" + Format(ExerciceArchive, "0000") + "\valreren.mdb")
                iUtilisateur.CheminBaseArchive = iUtilisateur.DossierUtilisateur + "\" + Format(ExerciceArchive, "0000") + "\valreren.mdb"
            End If
            Try
                iUtilisateur.Base.Open()
            Catch ex2 As OleDbException
                ' Only the error code "3343" goes to the repair prompt. Any other OLE DB error is
                ' shown and the method returns False.
                If LireErreurOleDB(ex2) = "3343" Then
                    If Confirmer("", "MsgErreur", "", "MsgBrokenDatabase", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' CompacterMDB gets the archive path when an archive year is being opened,
                        ' and the main path otherwise.
                        If Not CompacterMDB(If(ExerciceArchive = 0, iUtilisateur.CheminBase, iUtilisateur.CheminBaseArchive), False) Then
                            Confirmer("", "MsgErreur", "", "MsgDeadDatabase", MsgBoxStyle.Critical)
                        End If
                    End If
                    ' The open is retried whatever the user answered and whether or not compaction
                    ' worked. If it throws again, the outer Catch shows MsgInvalidDatabase and the
                    ' method returns False, so the repaired message is never shown.
                    iUtilisateur.Base.Open()
                    MessageInformation("MsgAttention", "MsgDatabaseRepaired", "", "")
                Else
                    AfficherException(ex2, "", "")
                    Return False
                End If
            Catch ex As Exception
                AfficherException(ex, "MsgInvalidDatabase", "")
                Return False
            End Try
        Catch ex As Exception
            AfficherException(ex, "MsgInvalidDatabase", "")
            Return False
        End Try
        Return True
    End Function

    ' Fermeture de la base utilisateur
    Public Sub FermerBaseUtilisateur()
        ' Errors during closing are swallowed. The closed connection object stays in
        ' iUtilisateur.Base.
        Try
            If iUtilisateur.Base IsNot Nothing Then
                If iUtilisateur.Base.State <> ConnectionState.Closed Then
                    iUtilisateur.Base.Close()
                    iUtilisateur.Base.Dispose()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    'récupère un paramètre sauvegardé dans le fichier de configuration
    Public Function LireParametrePoste(ByVal cle As String, Optional ByVal utilisateur As Int32 = -1) As String
        ' A user number of 0 or more prefixes the key with two digits; for example, user 3 and key
        ' "X" give "03_X". The default -1 uses the key alone.
        Dim Cleboost As String = CStr(IIf(utilisateur >= 0, Format(utilisateur, "00") + "_" + cle, cle))
        ' Opens the configuration of the executable found by ChargerParametresSysteme, so that
        ' method must have run first.
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(iSysteme.ExecutableAg)
        Dim valeur As KeyValueConfigurationElement = config.AppSettings.Settings(Cleboost)
        ' A missing key returns "" rather than Nothing.
        If IsNothing(valeur) Then Return "" Else Return valeur.Value
    End Function

    'efface une clé dans le fichier de configuration
    Public Sub EffacerParametrePoste(ByVal cle As String, Optional ByVal utilisateur As Int32 = -1)
        ' Builds the key the same way as LireParametrePoste. Any failure, including a missing key
        ' or a read-only file, is swallowed silently.
        Dim cleboost As String
        Try
            cleboost = CStr(IIf(utilisateur >= 0, Format(utilisateur, "00") + "_" + cle, cle))
            Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(iSysteme.ExecutableAg)
            config.AppSettings.Settings.Remove(cleboost)
            config.Save(ConfigurationSaveMode.Modified)
        Catch ex As Exception
        End Try
    End Sub

    ' sauvegarde un paramètre dans le fichier de configuration
    Public Sub SauverParametrePoste(ByVal cle As String, ByVal valeur As String, Optional ByVal utilisateur As Int32 = -1)
        ' Uses the same key scheme as LireParametrePoste. Removing the key before adding it means
        ' the saved entry holds only the new value. Errors are swallowed.
        Dim cleboost As String
        Try
            cleboost = CStr(IIf(utilisateur >= 0, Format(utilisateur, "00") + "_" + cle, cle))
            Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(iSysteme.ExecutableAg)
            config.AppSettings.Settings.Remove(cleboost)
            config.AppSettings.Settings.Add(cleboost, valeur)
            ' Modified mode writes only the changed settings back to the executable's
            ' configuration file.
            config.Save(ConfigurationSaveMode.Modified)
        Catch ex As Exception
        End Try
    End Sub

    'lit un paramètre de la base utilisateur
    Public Function LireParametre(ByVal conn As OleDbConnection, ByVal table As String, ByVal cle As String, Optional ByVal code As String = "", Optional ByVal TypParam As TypeParametre = TypeParametre.Valeur) As Object
        ' The table name is concatenated into the SQL, while cle and code are positional "?"
        ' parameters, so they must be added in the order of the placeholders. Only the first
        ' matching row is used, and a Nothing cle is sent as "".
        Dim wsTbl As DataTable
        Dim e As DataRow
        Dim wsReq As String = ""
        Dim tmpret As Object = ""
        If code = "" Then
            wsReq = " WHERE " + table + ".CLE=?"
        Else
            wsReq = " WHERE " + table + ".CLE=? AND " + table + ".CODE=?"
        End If
        Dim da As New OleDbDataAdapter("select * from " + table + wsReq, conn)
        da.SelectCommand.Parameters.AddWithValue("?", If(cle, ""))
        If code <> "" Then da.SelectCommand.Parameters.AddWithValue("?", code)
        wsTbl = New DataTable
        da.Fill(wsTbl)
        If wsTbl.Rows.Count = 0 Then
            If (TypParam = TypeParametre.Texte) Then
                tmpret = ""
            Else
                tmpret = 0
            End If
        Else
            e = wsTbl.Rows(0)
            Select Case TypParam
                ' Returns the raw column value, which can be DBNull; callers must convert it
                ' themselves.
                Case TypeParametre.Valeur : tmpret = e.Item("valeur")
                Case TypeParametre.Monnaie : tmpret = e.Item("Monnaie")
                Case TypeParametre.Montant : tmpret = e.Item("Montant")
                Case TypeParametre.Texte : tmpret = e.Item("Texte")
            End Select
        End If
        Return tmpret
    End Function

    'efface un parametre de la base utilisateur
    Public Sub EffacerParametre(ByVal conn As OleDbConnection, ByVal table As String, ByVal cle As String, Optional ByVal code As String = "")
        ' An empty code deletes every row with that cle. Otherwise code is matched with LIKE
        ' rather than =, so wildcard characters in it can remove several rows, unlike the exact
        ' match in LireParametre and SauverParametre.
        Dim wsCmd As String = ""
        Dim wsReq As String = ""
        If code = "" Then
            wsReq = " WHERE CLE=?"
        Else
            wsReq = " WHERE CLE=? AND CODE like ?"
        End If
        wsCmd = "DELETE from " + table + wsReq
        Try
            Dim wsOdbCmd As New OleDbCommand(wsCmd, conn)
            wsOdbCmd.Parameters.AddWithValue("?", If(cle, ""))
            If code <> "" Then wsOdbCmd.Parameters.AddWithValue("?", code)
            wsOdbCmd.ExecuteNonQuery()
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    'sauvegarde un parametre dans la base utilisateur
    Public Sub SauverParametre(ByVal conn As OleDbConnection, ByVal table As String, ByVal cle As String, Optional ByVal code As String = "", Optional ByVal valeur As Int32 = Int32.MinValue, Optional ByVal montant As Double = Double.MinValue, Optional ByVal monnaie As String = Nothing, Optional ByVal texte As String = Nothing, Optional ByVal libelle As String = Nothing)
        ' Updates the first row matching cle and code, or inserts a new one. Each omitted argument
        ' is spotted by its sentinel (Int32.MinValue, Double.MinValue or Nothing) and written as 0
        ' or "". So saving only valeur also clears montant, monnaie, texte and libelle of an
        ' existing row.
        Dim wsCmd As String = ""
        Dim wsReq As String = ""
        If code = "" Then
            wsReq = " WHERE " + table + ".CLE=?"
        Else
            wsReq = " WHERE " + table + ".CLE=? AND " + table + ".CODE=?"
        End If
        Dim da As New OleDbDataAdapter("select * from " + table + wsReq, conn)
        da.SelectCommand.Parameters.AddWithValue("?", If(cle, ""))
        If code <> "" Then da.SelectCommand.Parameters.AddWithValue("?", code)
        ' The command builder generates the INSERT and UPDATE that da.Update uses from the select
        ' above. Updating an existing row therefore needs the table to return a key column.
        Dim comBuilder As New OleDbCommandBuilder(da)
        Dim tbl As New DataTable
        da.Fill(tbl)
        Dim newRow As DataRow
        ' A new row stores the code exactly as given, so an empty code is saved as "".
        If tbl.Rows.Count = 0 Then
            'sauvegarde d'un nouveau paramètre
            newRow = tbl.NewRow
            newRow.Item("cle") = cle
            newRow.Item("libelle") = ""
            newRow.Item("code") = code
            tbl.Rows.Add(newRow)
        Else
            'modification d'un parametre
            newRow = tbl.Rows(0)
        End If
        'mets à jour les différents champs de la ligne de parametres que l'on enregistre
        If Not valeur = Int32.MinValue Then
            ' Int32.MinValue cannot itself be saved, because it is read as "not given" and stored
            ' as 0. The same holds for Double.MinValue in montant.
            newRow.Item("valeur") = valeur
        Else
            newRow.Item("valeur") = 0
        End If
        If Not montant = Double.MinValue Then
            newRow.Item("montant") = montant
        Else
            newRow.Item("montant") = 0
        End If
        If Not IsNothing(monnaie) Then
            newRow.Item("monnaie") = monnaie
        Else
            newRow.Item("monnaie") = ""
        End If
        If Not IsNothing(texte) Then
            newRow.Item("texte") = texte
        Else
            newRow.Item("texte") = ""
        End If
        If Not IsNothing(libelle) Then
            newRow.Item("libelle") = libelle
        Else
            newRow.Item("libelle") = ""
        End If
        ' on sauvegarde
        Try
            ' Update failures are shown but not passed back, so the caller cannot tell whether the
            ' row was saved.
            da.Update(tbl)
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub
#End Region

End Module
