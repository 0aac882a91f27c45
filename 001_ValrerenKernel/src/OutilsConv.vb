Public Module OutilsConv
    ''' <summary>
    ''' Fonction de prise en compte de tout type de séparateur décimal
    ''' </summary>
    ''' <param name="mt">Montant passé sous forme d'une chaine de caractère</param>
    ''' <returns>Montant formaté</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 10/02/2010 	Création fonction
    ''' </history>

    Public Function TraiterSeparateurDecimal(ByVal mt As Object) As String
        Dim mt_sComp As String = ""
        Dim mt_sSepDec As String = ","

        If mt Is Nothing Or IsDBNull(mt) Then
            Return "0"
        Else
            Try
                mt_sComp = mt.ToString.Trim
                Try
                    ' Le programme assume que le séparateur décimal courant est la simple virgule ou la simple point (France par défaut)
                    Dim nfo As System.Globalization.NumberFormatInfo = System.Globalization.NumberFormatInfo.CurrentInfo
                    ' If reading the culture fails, the comma default is kept.
                    mt_sSepDec = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
                Catch ex As Exception
                End Try

                ' Both separators become the current culture's one. Example: under a comma culture
                ' "12.50" becomes "12,50". Input must not contain grouping separators, since they
                ' would be converted too.
                If mt_sSepDec = "." Then
                    mt_sComp = mt_sComp.Replace(",", ".")
                Else
                    mt_sComp = mt_sComp.Replace(".", ",")
                End If

                ' The length check ensures that only a value after a double minus loses it: "--5"
                ' becomes "5", while "--" alone stays as it is.
                If Len(mt_sComp) > 2 Then
                    If Mid(mt_sComp, 1, 2) = "--" Then
                        mt_sComp = Mid(mt_sComp, 3, Len(mt_sComp) - 2)
                    End If
                End If

                Return mt_sComp
            Catch ex As Exception
                ' Any failure while cleaning gives "0", like Nothing or DBNull above.
                Return "0"
            End Try
        End If
    End Function
    ''' <summary>
    ''' Le montant est formaté pour affichage
    ''' </summary>
    ''' <param name="mt">Montant à traiter</param>
    ''' <returns>Montant formaté</returns>
    ''' <remarks></remarks>
    Public Function MontantPourAffichage(ByVal mt As Double) As String
        ' The spaces are literal group marks and the decimal separator comes from the current
        ' culture. Example: 1234567.891 gives "1 234 567,89" under a comma culture.
        Return Format(mt, "### ### ### ##0.00")
    End Function
    Public Function NombrePourAffichage(ByVal n As Integer, Optional ByVal sFormat As String = "# ### ##0") As String
        ' Example: 1234567 with the default pattern gives "1 234 567".
        Return Format(n, sFormat)
    End Function

    ''' <summary>
    ''' Conversion d'une couleur Foxpro (Hexadécimal inversé) en une couleur VB.NET
    ''' </summary>
    ''' <param name="cfp">Entier représentant la couleur au format Foxpro</param>
    ''' <returns>Couleur VB.NET</returns>
    ''' <remarks></remarks>
    Public Function CouleurFP2VB(ByVal cfp As Integer) As System.Drawing.Color
        ' FromArgb reads the integer as alpha, red, green, blue from the high byte down, but the
        ' stored value holds blue in the high byte and red in the low byte, so red and blue are
        ' swapped. Alpha is forced to 255 because the stored value has a zero top byte and would
        ' otherwise be transparent. Example: 255 gives pure red.
        Dim col As System.Drawing.Color = System.Drawing.Color.FromArgb(cfp)
        Return System.Drawing.Color.FromArgb(255, col.B, col.G, col.R)
    End Function
    ''' <summary>
    ''' Conversion d'une couleur VB.NET en une couleur Foxpro (Hexadécimal inversé)
    ''' </summary>
    ''' <param name="cvb">Couleur VB.NET</param>
    ''' <returns>Entier représentant la couleur au format Foxpro</returns>
    ''' <remarks></remarks>
    Public Function CouleurVB2FP(ByVal cvb As System.Drawing.Color) As Integer
        ' Alpha 0 keeps the top byte clear, so the result matches the stored form: pure red gives
        ' 255.
        Return System.Drawing.Color.FromArgb(0, cvb.B, cvb.G, cvb.R).ToArgb
    End Function

    ''' <summary>
    ''' Conversion chaine prévue pour être mise dans la BD. Elle peut contenir une quote (apostrophe.
    ''' </summary>
    ''' <param name="p">Chaine à convertir</param>
    ''' <returns>Chaine convertie</returns>
    ''' <remarks>16/08/2012 Suppression quote. Remplacé par cette fonction double quote</remarks>
    ''' <history>
    ''' 10/02/2010 	Création fonction
    ''' 16/08/2012  Ajout de la quote
    ''' 26/11/2013  nouvelle fonction qui permet d'appeler String2StringSQL sans quote (paramètre AutoriserQuote = False par défaut)
    ''' </history>
    Public Function String2StringSQL(ByVal p As String, Optional ByVal AutoriserQuote As Boolean = False) As String
        Dim s As String
        s = p
        ' When quotes are allowed they are kept as they are, not doubled, unlike
        ' String2StringSQLJC.
        If Not AutoriserQuote Then s = s.Replace("'", "")
        s = s.Replace(Chr(34), "")
        ' Removing CR and LF joins lines with no separator. A Nothing argument throws.
        s = s.Replace(Chr(13), "")
        s = s.Replace(Chr(10), "")
        Return s.Trim
    End Function

    ''' <summary>
    ''' Conversion chaine prévue pour être mise dans la BD par JetClasse. Elle peut contenir une quote (apostrophe.
    ''' </summary>
    ''' <param name="p">Chaine à convertir</param>
    ''' <returns>Chaine convertie</returns>
    ''' <remarks>null, cette fonction reproduit son comportement précédent. Nécessaire pour reprise base</remarks>
    ''' <history>
    ''' 26/11/2013  Création, par clonage de String2StringSQL
    ''' </history>
    Public Function String2StringSQLJC(ByVal p As String, Optional ByVal AutoriserQuote As Boolean = False) As String
        Dim s As String
        s = p
        If Not AutoriserQuote Then
            s = s.Replace("'", "")
        Else
            ' Each apostrophe is doubled to escape it inside an SQL literal: l'eau becomes l''eau.
            s = s.Replace("'", "''")
        End If
        s = s.Replace(Chr(34), "")
        s = s.Replace(Chr(13), "")
        s = s.Replace(Chr(10), "")
        Return s.Trim
    End Function
    Public Function TraiterStringPourReprise(ByVal p As String) As String
        Dim s As String
        s = p
        s = s.Replace("'", "")
        s = s.Replace(Chr(34), "")
        ' Every comma becomes a point, including commas inside plain text.
        s = s.Replace(",", ".")
        Return s.Trim
    End Function
    ''' <summary>
    ''' Conversion date devant constituer une commande SQL
    ''' </summary>
    ''' <param name="d">Date à convertir</param>
    ''' <returns>Chaine convertie</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 10/02/2010 	Création fonction 
    ''' 08/12/2010  Remplacement du format de date par date US => obligatoire pour VFP
    ''' </history>
    Public Function Date2DateSQL(ByVal d As DateTime) As String
        ' The '#' delimiters and month-first order are kept literally. The '/' is always a
        ' culture-independent slash. Example: 5 March 2024 gives #03/05/2024#.
        Dim s As String = d.ToString("#MM/dd/yyyy#", System.Globalization.CultureInfo.InvariantCulture)
        Return s
    End Function
    ''' <summary>
    ''' Conversion d'un double pour affectation à un champ de la BD
    ''' </summary>
    ''' <param name="d">Double à convertir</param>
    ''' <param name="precision">Nombre de décimales avec lesquelles on formate</param>
    ''' <returns>Double formaté</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 07/12/2010 	Création fonction 
    ''' </history>
    Public Function Double2DoubleSQL(ByVal d As Double, ByVal precision As Integer) As String
        Dim sformat As String
        sformat = "0." + New String("0", precision)
        ' The '.' in the format pattern prints the current culture's decimal separator, hence the
        ' replace below. Example: 3.14159 with precision 2 gives 3,14 and then 3.14. Negative
        ' precision throws in New String.
        Dim s As String = Format(d, sformat)
        s = s.Replace(",", ".") 'Pour remplacer ','par défaut inséré par format
        Return s
    End Function
    Public Function Montant2MontantSQL(ByVal d As Double) As String
        Dim s As String
        ' The implicit conversion to String uses the current culture, so a decimal comma can
        ' appear and must be turned into a point.
        s = OutilsCompta.Arrondi(d, 2)
        s = s.Replace(",", ".") 'Pour remplacer ','par défaut inséré par format
        Return s
    End Function
    ''' <summary>
    ''' Remplacement de Nothing par une chaine vide (utile pour la récupération des variables)
    ''' </summary>
    ''' <param name="o">Variable objet à tester</param>
    ''' <returns>Chaine vide si variable testée est nothing</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 10/02/2010 	Création fonction 
    ''' </history>
    Public Function NothingDonneVide(ByVal o As Object) As Object
        If IsNothing(o) Then Return ""
        Return o
    End Function
    ''' <summary>
    ''' Remplacement de Nothing par zéro (utile pour la récupération des variables)
    ''' </summary>
    ''' <param name="o">Variable objet à tester</param>
    ''' <returns>Zéro si variable testée est nothing</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 10/02/2010 	Création fonction 
    ''' </history>
    Public Function NothingDonneZero(ByVal o As Object) As Integer
        If IsNothing(o) Then Return 0
        ' The implicit Integer conversion rounds to even, so 2.5 gives 2. A non-numeric value
        ' throws InvalidCastException.
        Return o
    End Function
    ''' <summary>
    ''' Remplacement de DBNULL par une chaine vide (utile pour la récupération de données d'une base)
    ''' </summary>
    ''' <param name="o">Variable objet à tester</param>
    ''' <returns>Chaine vide si variable testée est DBNULL</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 10/02/2010 	Création fonction 
    ''' </history>
    Public Function DBnullDonneVide(ByVal o As Object) As String
        If IsDBNull(o) Then Return ""
        Return o
    End Function
    ''' <summary>
    ''' Remplacement de DBNULL par zéro (utile pour la récupération de données d'une base)
    ''' </summary>
    ''' <param name="o">Variable objet à tester</param>
    ''' <returns>Zéro si variable testée est DBNULL</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 10/02/2010 	Création fonction
    ''' </history>
    Public Function DBnullDonneZero(ByVal o As Object) As Integer
        If IsDBNull(o) Then Return 0
        Return o
    End Function
    ''' <summary>
    ''' Remplacement de DBNULL par zéro (utile pour la récupération de données d'une base)
    ''' </summary>
    ''' <param name="o">Variable objet à tester</param>
    ''' <returns>Zéro si variable testée est DBNULL</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 25/08/2017   Création fonction
    ''' </history>
    Public Function DBnullDonneDoubleZero(ByVal o As Object) As Double
        If IsDBNull(o) Then Return 0
        Return CDbl(o)
    End Function

    Public Function DBnullDonneDateZero(ByVal o As Object) As Date
        ' Nothing for a Date is 01/01/0001, which DateZeroDonneDBnull turns back into DBNull.
        If IsDBNull(o) Then Return Nothing
        Return CDate(o)
    End Function

    ''' <summary>
    ''' Remplacement d'une chaine vide par DBNUL (utile pour la récupération et transfert en BD)
    ''' </summary>
    ''' <param name="o">Variable objet à tester</param>
    ''' <returns>DBNULL si variable testée est une chaine vide</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 10/02/2010 	Création fonction 
    ''' </history>
    Public Function VideDonneDBnull(ByVal o As String) As Object
        ' VB string comparison treats Nothing as "", so Nothing also gives DBNull.
        If o = "" Then Return System.DBNull.Value
        Return o
    End Function
    ''' <summary>
    ''' Remplacement d'une chaine vide par zéro (utile pour la récupération et transfert en BD)
    ''' </summary>
    ''' <param name="o">Variable objet à tester</param>
    ''' <returns>Zéro si variable testée est une chaine vide</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 10/02/2010 	Création fonction
    ''' </history>
    Public Function VideDonneZero(ByVal o As String) As Integer
        ' Nothing also gives 0. Otherwise the conversion follows the current culture and throws on
        ' non-numeric text.
        If o = "" Then Return 0
        Return o
    End Function
    ''' <summary>
    ''' Remplacement d'une chaine vide par zéro (utile pour la récupération et transfert en BD)
    ''' </summary>
    ''' <param name="o">Variable objet à tester</param>
    ''' <returns>Zéro si variable testée est une chaine vide</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 25/08/2017   Création fonction
    ''' </history>
    Public Function VideDonneDoubleZero(ByVal o As String) As Double
        If o = "" Then Return 0
        ' CDbl parses with the current culture: "12,5" gives 12.5 under French settings.
        Return CDbl(o)
    End Function

    ''' <summary>
    ''' Remplacement d'un entier à zéro par DBNUL (utile pour la récupération et transfert en BD)
    ''' </summary>
    ''' <param name="o">Variable objet à tester</param>
    ''' <returns>DBNULL si le nombre est nul</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 10/02/2010 	Création fonction
    ''' </history>
    Public Function ZeroDonneDBnull(ByVal o As Integer) As Object
        ' A genuine zero is also stored as DBNull.
        If o = 0 Then Return System.DBNull.Value
        Return o
    End Function
    Public Function DateZeroDonneDBnull(ByVal d As DateTime) As Object
        ' Nothing here compares against 01/01/0001.
        If d = Nothing Then Return System.DBNull.Value
        Return d
    End Function
    ''' <summary>
    ''' Retourne la chaine passée en remplaçant la première lettre par sa majuscule
    ''' </summary>
    ''' <param name="p">Chaine à traiter</param>
    ''' <returns>Chaine formatée avec majuscule</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 12/02/2010 	Création fonction
    ''' </history>
    Public Function DebutMajuscule(ByVal p As String) As String
        Dim sRetour As String = ""
        ' An empty or Nothing string throws here.
        sRetour &= p.Substring(0, 1).ToUpper
        sRetour &= p.Substring(1)
        Return sRetour
    End Function
    ''' <summary>
    ''' Retourne la chaine passée en lui ajoutant le mois et l'année de le date passée en paramètre
    ''' </summary>
    ''' <param name="Chaine">Début de chaine à mettre</param>
    ''' <param name="Dat">Date testée</param>
    ''' <param name="Majuscule">Indicateur de majuscule</param>
    ''' <returns></returns>
    ''' <remarks>28/08/2015 Recodé pour utiliser les ressources plutôt que les constantes</remarks>
    ''' <history>
    ''' 12/02/2010 	Création fonction 
    ''' 28/08/2015 	Tentative de modification pour utiliser plutôt les ressources que les constantes.
    ''' </history>
    Public Function AjouterMois(ByVal Chaine As String, ByVal Dat As DateTime, Optional ByVal Majuscule As Boolean = False, Optional AvecAnnee As Boolean = True) As String
        Dim sRetour As String = Chaine
        ' April, August and October take their own prefix resource. In French these are the month
        ' names starting with a vowel.
        If (Dat.Month = 4 Or Dat.Month = 8 Or Dat.Month = 10) Then
            sRetour &= Ressources.LireChaine("Lib00005", False)
        Else
            sRetour &= Ressources.LireChaine("Lib00006", False)
        End If
        If AvecAnnee Then
            ' Month names come from the current culture.
            sRetour &= Format(Dat, "MMMM yyyy")
        Else
            sRetour &= Format(Dat, "MMMM")
        End If
        If Majuscule Then
            ' Uppercases the whole result, including the leading text passed in.
            Return sRetour.ToUpper
        Else
            Return sRetour
        End If
    End Function
    Public Function EnleverToutApres(ByVal Chaine As String, ByVal Apres As Char) As String
        Dim p As Integer
        ' Cuts before the first occurrence: "abc;def" with ';' gives "abc".
        p = Chaine.IndexOf(Apres)
        If p < 0 Then Return Chaine
        If p = 0 Then Return ""
        Return Left(Chaine, p)
    End Function

    ''' <summary>
    ''' Ajouter un antislash à la fin du chemin d'accès à un fichier s'il n'est pas déjà là
    ''' </summary>
    ''' <param name="Chemin">Chemin complet d'accès à un fichier (passage par référence, donc chemin lui-même modifié)</param>
    ''' <remarks></remarks>
    ''' <history>
    ''' 04/11/2018  StringBuilder Nuget Clearscript pas nécessaire, donc remplacé par String natif
    ''' </history>
    Public Sub AjouterAntislash(ByRef Chemin As String)
        ' An empty path is left empty rather than becoming a lone separator.
        If Chemin.Length = 0 Then Exit Sub
        If Chemin.Substring(Chemin.Length - 1) = System.IO.Path.DirectorySeparatorChar Then Exit Sub
        ' Réécriture le 4/11/2018 pour sortir StringBuilder
        Chemin = Chemin + System.IO.Path.DirectorySeparatorChar
    End Sub

    ''' <summary>
    ''' Remplace tous les points d'une chaine par des virgules
    ''' </summary>
    ''' <param name="s">Chaine à traiter</param>
    ''' <returns>Chaine traitée</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 30/11/2010 - Création</history>
    Public Function Point2Virgule(ByVal s As String) As String
        Dim res As String = s
        res = s.Replace(".", ",")
        Return res
    End Function
    ''' <summary>
    ''' Remplace toutes les virgules d'une chaine par des points
    ''' </summary>
    ''' <param name="s">Chaine à traiter</param>
    ''' <returns>Chaine traitée</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 30/11/2010 - Création. Utile pour la lecture de données de Foxpro</history>
    Public Function Virgule2Point(ByVal s As String) As String
        Dim res As String = s
        res = s.Replace(",", ".")
        Return res
    End Function

    ''' <summary>
    ''' Dans une chaine, remplace tous les séparateurs situés à l'intérieur de délimiteurs par le caractère de remplacement
    ''' </summary>
    ''' <param name="p">Chaine à traiter</param>
    ''' <param name="BornesChamps">Caractère encadrant les champs, eux-mêmes séparés par des séparateurs</param>
    ''' <param name="SeparChamps">Caractère séparateur de champs</param>
    ''' <param name="Remplacement">Caractère de remplacement</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    '''  02/12/2010 - Création
    '''  19/06/2017 - Optimisations</history>
    Public Function TraiterSeparateursDansChaines(ByVal p As String, ByVal BornesChamps As Char, ByVal SeparChamps As Char, ByVal Remplacement As Char) As String
        Dim res As String = ""
        Dim dansunchamp As Boolean = False
        ' The inside-field state flips on every delimiter. A doubled delimiter flips twice and so
        ' leaves the state unchanged, and an unclosed delimiter treats the rest of the string as
        ' inside. Example with '"', ',' and ';': "a","b,c" becomes "a","b;c". If the delimiter and
        ' separator are the same character, the delimiter case wins.
        For Each c As Char In p.ToCharArray
            Select Case c
                Case BornesChamps
                    res &= c
                    dansunchamp = Not dansunchamp
                Case SeparChamps
                    If dansunchamp Then
                        res &= Remplacement
                    Else
                        res &= c
                    End If
                Case Else
                    res &= c
            End Select
        Next
        Return res
    End Function

End Module
