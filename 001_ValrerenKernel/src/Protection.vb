Imports OleDb

''' <summary>
''' Retour de TypeDeVersion pour un nom et un code de personnalisation.
''' Déclaré hors du module : le nom ne doit pas entrer en conflit avec la fonction Protection.TypeDeVersion.
''' </summary>
Public Enum typeDeVersion
    tvNonAutoriseNonSaisi = 0
End Enum

''' <summary>
''' Gestionnaire de protection : type de version, limites de la version de démonstration,
''' création et contrôle des utilisateurs, mots de passe.
''' Aucun code de personnalisation n'est reconnu : le logiciel tourne en version de démonstration.
''' </summary>
Public Module Protection

    Public Enum eVersion
        Invalide = 0
        Demo = 1
        Normal = 2
        AvecFlic32 = 3
    End Enum

    ''' <summary>Limites de la version de démonstration (VerifierLimite).</summary>
    Public Enum eTypeLimite
        ''' <summary>La démonstration couvre les six premiers mois de l'exercice.</summary>
        Six = 1
        ''' <summary>Traitement des tiers-payant à l'écran.</summary>
        AffichageEcran = 2
        ''' <summary>Véhicules et emprunts.</summary>
        Emprunts = 3
        ''' <summary>Ecritures générées en fin d'exercice (hors des six mois).</summary>
        ecrituresDansPeriode = 4
        ''' <summary>Ecritures générées par une remise en banque.</summary>
        NbEcrituresGenerees = 5
        ''' <summary>Départ d'un traitement NOEMIE.</summary>
        DepartTraitement = 6
    End Enum

    ''' <summary>Nombre d'écritures (brouillard et validées) qu'une base de démonstration peut contenir.</summary>
    Public Const NB_ECRITURES_DEMO As Integer = 200
    ''' <summary>Numéro de l'utilisateur de démonstration.</summary>
    Public Const UTILISATEUR_DEMO As Integer = 1

    Public Class cVersion
        Public TypeVersion As eVersion = eVersion.Invalide
        ''' <summary>Année des revenus de la déclaration 2035 que produit cette version.</summary>
        Public ExerciceDeclaration2035 As Integer
    End Class

    ''' <summary>
    ''' Détermine la version à partir du nom et du code de personnalisation ; sans code reconnu,
    ''' c'est la version de démonstration. L'exercice de la déclaration 2035 est l'année qui précède
    ''' la date de la version (build de l'exécutable).
    ''' </summary>
    Public Function DeterminerVersion(ByVal Nom As String, ByVal Code As String) As cVersion
        Dim v As New cVersion
        Dim fv As FileVersionInfo = FileVersionInfo.GetVersionInfo(Params.iSysteme.ExecutableAg)
        v.ExerciceDeclaration2035 = New Date(2000, 1, 1).AddDays(fv.FileBuildPart).Year - 1
        If TypeDeVersion(Nom, Code, "") = Global.Valreren.Kernel.typeDeVersion.tvNonAutoriseNonSaisi Then
            v.TypeVersion = eVersion.Demo
        End If
        Return v
    End Function

    ''' <summary>Numéro de version du logiciel sur deux chiffres (7.3 donne 73).</summary>
    Public Function Version() As Integer
        Dim fv As FileVersionInfo = FileVersionInfo.GetVersionInfo(Params.iSysteme.ExecutableAg)
        Return fv.FileMajorPart * 10 + fv.FileMinorPart
    End Function

    ''' <summary>
    ''' Type de version accordé à un nom et un code de six caractères. Aucun code n'est reconnu.
    ''' </summary>
    Public Function TypeDeVersion(ByVal Nom As String, ByVal Code As String, ByVal Complement As String) As Global.Valreren.Kernel.typeDeVersion
        Return Global.Valreren.Kernel.typeDeVersion.tvNonAutoriseNonSaisi
    End Function

    ''' <summary>
    ''' Vérifie la table des utilisateurs au démarrage. En version de démonstration, l'utilisateur de
    ''' démonstration est créé s'il n'existe pas encore. Faux si la table est illisible.
    ''' </summary>
    Public Function VerifierUtilisateurs() As Boolean
        Try
            If Params.iSysteme.Version.TypeVersion = eVersion.Demo _
               AndAlso CompterElements("select * from agfuser where num = " & UTILISATEUR_DEMO, Params.iSysteme.Base) = 0 Then
                CreerUtilisateur(UTILISATEUR_DEMO, "Démonstration", "")
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Vrai si l'utilisateur peut être ouvert : en démonstration, seuls le jeu d'essai (0) et
    ''' l'utilisateur de démonstration le peuvent.
    ''' </summary>
    Public Function VerifierUtilisateur(ByVal NumeroUtilisateur As Integer) As Boolean
        If Params.iSysteme.Version.TypeVersion = eVersion.Demo And NumeroUtilisateur > UTILISATEUR_DEMO Then
            MessageErreur("MsgAttention", "Err00082", "", "", Nothing, Nothing)
            Return False
        End If
        Return True
    End Function

    ''' <summary>Crée (ou renomme) l'utilisateur dans la table agfuser.</summary>
    Public Sub CreerUtilisateur(ByVal NumeroUtilisateur As Integer, ByVal Nom As String, ByVal CodeSecret As String)
        Dim cmd As New OleDbCommand("update agfuser set nom = ? where num = ?", Params.iSysteme.Base)
        cmd.Parameters.AddWithValue("?", Nom)
        cmd.Parameters.AddWithValue("?", NumeroUtilisateur)
        If cmd.ExecuteNonQuery() = 0 Then
            cmd = New OleDbCommand("insert into agfuser (num, nom) values (?, ?)", Params.iSysteme.Base)
            cmd.Parameters.AddWithValue("?", NumeroUtilisateur)
            cmd.Parameters.AddWithValue("?", Nom)
            cmd.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Vrai si la base de l'utilisateur existe et a été positionnée en données réelles
    ''' (agfsys VAT/DOCKVAL, monnaie 2 ; voir OutilsUtilisateur.PositionnerBaseDemoOuReelle).
    ''' </summary>
    Public Function DeterminerSiDonneesReelles(ByVal NumeroUtilisateur As Integer) As Boolean
        Dim CheminBase As String = TraiterVariables(Params.iSysteme.CheminBaseUtilisateur, NumeroUtilisateur)
        If Not IO.File.Exists(CheminBase) Then Return False
        Try
            Using cn As New OleDbConnection(Params.iSysteme.Connexion & CheminBase)
                cn.Open()
                Dim cmd As New OleDbCommand("select monnaie from agfsys where cle = 'VAT' and code = 'DOCKVAL'", cn)
                Return CStr(DBnullDonneVide(cmd.ExecuteScalar())) = "2"
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Vrai si la limite de la version de démonstration est atteinte : le message est affiché et
    ''' l'appelant abandonne. Hors démonstration, jamais atteinte.
    ''' </summary>
    Public Function VerifierLimite(ByVal Limite As eTypeLimite, ByVal CleMessage As String) As Boolean
        If Params.iSysteme.Version.TypeVersion <> eVersion.Demo Then Return False
        Dim Atteinte As Boolean
        Select Case Limite
            Case eTypeLimite.Six
                ' une écriture datée après le sixième mois de l'exercice
                Dim FinPeriode As String = OutilsConv.Date2DateSQL(New Date(Params.iUtilisateur.ExerciceEC, 6, 30))
                Atteinte = CompterElements("select ID from agfbro where DAT > " & FinPeriode, Params.iUtilisateur.Base) _
                         + CompterElements("select ID from agfecr where DAT > " & FinPeriode, Params.iUtilisateur.Base) > 0
            Case eTypeLimite.ecrituresDansPeriode
                ' les écritures générées au 31/12 sortent des six mois
                Atteinte = True
            Case Else
                Atteinte = CompterElements("select ID from agfbro", Params.iUtilisateur.Base) _
                         + CompterElements("select ID from agfecr", Params.iUtilisateur.Base) >= NB_ECRITURES_DEMO
        End Select
        If Atteinte Then MessageErreur("MsgAttention", CleMessage, "", "", Nothing, Nothing)
        Return Atteinte
    End Function

    ''' <summary>Chiffre un mot de passe pour la table agfuser (colonnes MOT et MED).</summary>
    Public Function Crypter(ByVal Texte As String) As String
        If Texte = "" Then Return ""
        Return Convert.ToBase64String(Transformer(Text.Encoding.UTF8.GetBytes(Texte)))
    End Function

    ''' <summary>Déchiffre un mot de passe stocké ; Crypte à Faux rend le texte tel quel.</summary>
    Public Function DeCrypter(ByVal Texte As String, ByVal Crypte As Boolean) As String
        If Not Crypte Or Texte = "" Then Return Texte
        Return Text.Encoding.UTF8.GetString(Transformer(Convert.FromBase64String(Texte)))
    End Function

    Private Function Transformer(ByVal Octets() As Byte) As Byte()
        Dim Cle() As Byte = Text.Encoding.ASCII.GetBytes("Valreren")
        For i As Integer = 0 To Octets.Length - 1
            Octets(i) = Octets(i) Xor Cle(i Mod Cle.Length)
        Next
        Return Octets
    End Function

End Module
