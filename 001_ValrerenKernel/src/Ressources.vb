' Loads one XML translation document and serves translated strings from it by element ID.
' ChargerChaines must succeed before LireChaine can find anything; otherwise LireChaine falls back
' to the key itself, or to "" for optional strings. Any string containing % is then passed through
' TraiterVariables, which replaces fixed tokens with paths, versions, dates and line breaks.
Option Explicit On 

Imports System
Imports System.Threading
Imports System.Xml


Public Module Ressources
    ''' <summary>
    ''' Shared by ChargerChaines, which fills it, and LireChaine, which reads it; it stays empty if
    ''' loading fails.
    ''' </summary>
    Private m_FichierChaines As XmlDocument = New XmlDocument()

    Public Function ChargerChaines() As Boolean
        Dim Langue As String = Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName
        Dim CheminTraduction As String
        Dim CheminTraductionLocale As String

        ' 1 - Définir le/les fichiers à charger
        If Params.iSysteme.FichierTraduction = "" Then
            ' For "fr" or no language, only the base file is used; for "de",
            ' StartupPath\de\traduction.xml is preferred if it exists.
            If Langue.Trim = "" Or Langue.ToUpper = "FR" Then
                CheminTraduction = Application.StartupPath + "\traduction.xml"
                CheminTraductionLocale = ""
            Else
                CheminTraduction = Application.StartupPath + "\traduction.xml"
                CheminTraductionLocale = Application.StartupPath + "\" & Langue & "\traduction.xml"
                If IO.File.Exists(CheminTraductionLocale) = False Then CheminTraductionLocale = ""
            End If
        Else
            ' An explicit file in the system parameters overrides the culture, and no locale file
            ' is tried.
            CheminTraduction = Params.iSysteme.FichierTraduction
            CheminTraductionLocale = ""
        End If

        ' 2 - Charger les traductions appropriées
        Try
            ' The locale file replaces the base file entirely; the two are never merged.
            If CheminTraductionLocale.Trim <> "" Then
                m_FichierChaines.Load(CheminTraductionLocale)
            Else
                m_FichierChaines.Load(CheminTraduction)
            End If
        Catch ex As Exception
            AfficherExceptionDemarrage("Ressources.ChargerChaines", ex)
            Return False
        End Try

        Return True
    End Function

    Public Function LireChaine(ByVal p As String, ByVal Optional Facultatif As Boolean = False) As String
        Dim s As String
        Dim Element As XmlElement

        ' On initialise le retour par défaut
        If Facultatif = True Then
            s = ""           ' Si la traduction est facultative, on retourne ""
        Else
            s = p            ' Sinon, on retourne la constante 
        End If

        ' On lit la traduction
        Try
            ' XmlDocument.GetElementById only finds attributes the document's DTD declares as ID,
            ' and any exception here leaves the default in s.
            Element = m_FichierChaines.GetElementById(p)
            If Element IsNot Nothing Then
                ' GetAttribute returns "" when the element has no value attribute, so a found key
                ' can still yield an empty string.
                s = Element.GetAttribute("value")
            End If
        Catch ex As Exception
        End Try

        ' On traite les variables
        If s.IndexOf("%") <> -1 Then
            s = TraiterVariables(s)
        End If

        Return s
    End Function

    Public Function TraiterVariables(ByVal p As String, ByVal Optional noUtilisateur As Integer = 0) As String
        Dim s As String

        s = p.Replace("%APPPATH%", Application.StartupPath)
        ' Gives the user number on two digits, e.g. 3 gives "03"; calls from LireChaine always
        ' produce "00".
        s = s.Replace("%USERPATH%", Format(noUtilisateur, "00"))
        s = s.Replace("%VERSION%", GetApplicationVersion((Params.iSysteme.ExecutableAg), False, False, False))
        s = s.Replace("%LONGVERSION%", GetApplicationVersion((Params.iSysteme.ExecutableAg), True, True, False))
        s = s.Replace("%VERSIONDATE%", GetApplicationDate((Params.iSysteme.ExecutableAg), False))
        s = s.Replace("%VERSIONLONGDATE%", GetApplicationDate((Params.iSysteme.ExecutableAg), True))
        s = s.Replace("%LONGDATE%", Format(Now, "D"))
        s = s.Replace("%CRLF%", vbCrLf)

        Return s
    End Function
End Module
