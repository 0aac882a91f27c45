Imports OleDb

''' <summary>
''' Outils pour l'écran
''' </summary>
Public Module OutilsEcran

   ''' <summary>
   ''' Interface commune pour les contrôles Ag
   ''' </summary>
   Public Interface IControleAg

      ''' <summary>
      ''' Procédure utilisée pour vérifier la valeur saisie d"un contrôle
      ''' </summary>
      ''' <param name="SaisieTerminee">Spécifie si ce contrôle est celui qui vient de perdre le focus</param>
      Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ByVal ForcerPasDeModification As Boolean = False)

      ''' <summary>
      ''' Evénement déclenché quand le contrôle commence à prendre le focus
      ''' </summary>
      Event agSaisieCommencee()

      ''' <summary>
      ''' Evénéement déclenché quand le contrôle perd le focus
      ''' </summary>
      ''' <param name="Ctrl">Le contrôle</param>
      ''' <param name="Erreur">Un message d'erreur ?</param>
      ''' <param name="ValeurModifiee">Est-ce que la saisie provoque une modification des données ?</param>
      Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean)

   End Interface

   ''' <summary>
   ''' Contient les variables de l'interface utilisateur
   ''' </summary>
   Public Class ParametresUI
      ''' <summary>
      ''' La fenêtre principale de l'application
      ''' </summary>
      Public FenetrePrincipale As Form

      ''' <summary>
      ''' La barre de statut
      ''' </summary>
      Public BarreDeStatus As StatusBar

      ''' <summary>
      ''' La taille de travail dans la fenêtre principale
      ''' </summary>
      Public TailleZonePrincipale As Size

      ''' <summary>
      ''' La position de la zone de travail par rapport au bord gauche et au bord supérieur
      ''' </summary>
      Public PositionZonePrincipale As Point

      ''' <summary>
      ''' Le libelle indiquant l'exercice
      ''' </summary>
      Public LibelleExercice As Label

   End Class

   ''' <summary>
   ''' One shared instance, which the main window must fill in before these helpers use its fields.
   ''' </summary>
   Public iParametresUI As New ParametresUI

#Region "Messages"

   ''' <summary>
   ''' Signale un problème à l'utilisateur
   ''' </summary>
   ''' <param name="chainetitre">Le titre du message dans la table de ressources</param>
   ''' <param name="chainemessage">Le message dans la table de ressources</param>
   ''' <param name="titre">Eventuellement, on peut transmettre directement la valeur du titre</param>
   ''' <param name="message">Eventuellement, on peut transmettre directement le contenu du message</param>
   Public Sub MessageInformation(ByVal chainetitre As String, Optional ByVal chainemessage As String = "", Optional ByVal titre As String = "", Optional ByVal message As String = "")
      Dim t, m As String

      ' Text passed directly wins, and the resource key is read only when that text is empty.
      If titre = "" Then
         t = Ressources.LireChaine(chainetitre, False)
      Else
         t = titre
      End If
      If message = "" Then
         m = Ressources.LireChaine(chainemessage, False)
      Else
         m = message
      End If
      MsgBox(m, MsgBoxStyle.Information, t)

   End Sub

   Public Function Confirmer(Optional ByVal titre As String = "", Optional ByVal chainetitre As String = "", Optional ByVal message As String = "", Optional ByVal chainemessage As String = "", Optional ByVal style As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question) As MsgBoxResult
      Dim t, m As String

      If titre <> "" Then
         t = titre
      Else
         t = Ressources.LireChaine(chainetitre, False)
      End If
      If message <> "" Then
         m = message
      Else
         m = Ressources.LireChaine(chainemessage, False)
      End If

      Return MsgBox(m, style, t)

   End Function

   ''' <summary>
   ''' Signale un problème à l'utilisateur et affiche l'icone d'erreur
   ''' </summary>
   ''' <param name="chainetitre">Le titre du message dans la table de ressources</param>
   ''' <param name="chainemessage">Le message dans la table de ressources</param>
   ''' <param name="titre">Eventuellement, on peut transmettre directement la valeur du titre</param>
   ''' <param name="message">Eventuellement, on peut transmettre directement le contenu du message</param>
   ''' <param name="ep">Eventuellement, si un provider error est associé au formulaire</param>
   ''' <param name="ControlEnErreur">Eventuellement, le contrôle qui est en erreur</param>
   Public Sub MessageErreur(ByVal chainetitre As String, Optional ByVal chainemessage As String = "", Optional ByVal titre As String = "", Optional ByVal message As String = "", Optional ByVal ep As ErrorProvider = Nothing, Optional ByVal ControlEnErreur As Control = Nothing)
      Dim t, m As String

      If titre = "" Then
         t = Ressources.LireChaine(chainetitre, False)
      Else
         t = titre
      End If
      If message = "" Then
         m = Ressources.LireChaine(chainemessage, False)
      Else
         m = message
      End If
      ' The error icon is set before the dialog opens, so it is visible while the message is
      ' shown.
      If Not IsNothing(ep) And Not IsNothing(ControlEnErreur) Then
         ep.SetError(ControlEnErreur, m)
      End If
      MsgBox(m, MsgBoxStyle.Exclamation, t)

   End Sub

   ''' <summary>
   ''' Pose une question à l'utilisateur et affiche l'icone d'erreur
   ''' </summary>
   ''' <param name="chainetitre">Le titre du message dans la table de ressources</param>
   ''' <param name="chainemessage">Le message dans la table de ressources</param>
   ''' <param name="titre">Eventuellement, on peut transmettre directement la valeur du titre</param>
   ''' <param name="message">Eventuellement, on peut transmettre directement le contenu du message</param>
   ''' <param name="ep">Eventuellement, si un provider error est associé au formulaire</param>
   ''' <param name="ControlEnErreur">Eventuellement, le contrôle qui est en erreur</param>
   Public Function MessageErreuravecreponse(ByVal chainetitre As String, ByVal chainemessage As String, Optional ByVal titre As String = "", Optional ByVal message As String = "", Optional ByVal ep As ErrorProvider = Nothing, Optional ByVal ControlEnErreur As Control = Nothing) As MsgBoxResult
      Dim t, m As String

      If titre = "" Then
         t = Ressources.LireChaine(chainetitre, False)
      Else
         t = titre
      End If
      If message = "" Then
         m = Ressources.LireChaine(chainemessage, False)
      Else
         m = message
      End If
      If Not IsNothing(ep) And Not IsNothing(ControlEnErreur) Then
         ep.SetError(ControlEnErreur, m)
      End If
      Return MsgBox(m, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel, t)

   End Function

#End Region

#Region "Apparence générale des formulaires"

   ''' <summary>
   ''' Change le texte du titre du formulaire
   ''' </summary>
   ''' <param name="frm">La feuille en cours de chargement</param>
   ''' <param name="chainetitre">Le titre reflétant la tâche</param>
   Public Sub ChangerTitre(ByVal frm As System.Windows.Forms.Form, ByVal chainetitre As String, Optional ByVal titre As String = "")

      If titre.Length Then
         'L'accès direct à la fonctionnalité est demandé
         frm.Text = titre
         If Params.iEcran.TitresMajuscules = True Then
            'Mettre le titre en majuscules
            frm.Text = titre.ToUpper
         End If
      Else
         'Le titre est lu dans la ressource en fonction de chainetitre
         frm.Text = Ressources.LireChaine(chainetitre, False)
         If Params.iEcran.TitresMajuscules = True Then
            'Mettre le titre en majuscules
            frm.Text = frm.Text.ToUpper
         End If
      End If

   End Sub

   ''' <summary>
   ''' Change le texte du titre du formulaire
   ''' </summary>
   ''' <param name="frm">La feuille en cours de chargement</param>
   Public Sub ChangerTitre(ByVal frm As System.Windows.Forms.Form)

      If Params.iEcran.TitresMajuscules = True Then
         'Mettre le titre en majuscules
         frm.Text = frm.Text.ToUpper
      End If

   End Sub

   ''' <summary>
   ''' Change l'apparence générale du formulaire
   ''' </summary>
   ''' <param name="frm">Un formulaire ou un contrôle</param>
   Public Sub ChangerLook(ByVal frm As Object, Optional ByVal ChangerFond As Boolean = True, Optional ByVal ChangerCouleurControles As Boolean = True, Optional ByVal ChangerTitre As Boolean = True)
      Dim grasLigneControle As Font
      Dim couleurEcrans As Color = Params.iEcran.CouleurEcrans
      Dim TypeControle As String = ""

      ' Tab controls and tab pages keep their own background and control colours. Their children
      ' are still restyled below.
      Select Case frm.GetType.ToString
         Case GetType(TabControl).ToString
            'Type forcément contrôles
            ChangerCouleurControles = False
            ChangerFond = False
         Case GetType(TabPage).ToString
            'Type forcément contrôles
            ChangerCouleurControles = False
            ChangerFond = False
         Case Else
      End Select
      'Mettre à jour la police de saisie, le cas échéant
      If ChangerFond Then
         frm.BackColor = couleurEcrans
      End If
      If ChangerTitre AndAlso TypeOf frm Is Form Then
         'Vérifier si le titre doit être en majuscules
         If Params.iEcran.TitresMajuscules Then
            'Mettre le titre en majuscules
            DirectCast(frm, Form).Text = DirectCast(frm, Form).Text.ToUpper
         End If
      End If
      For Each controle As Control In frm.Controls
         'Rechercher le type du contrôle
         If controle.Controls.Count > 0 Then
            'Un contrôle conteneur
            ChangerLook(controle, ChangerFond, ChangerCouleurControles, False)
         End If
         TypeControle = controle.GetType.ToString
         Try
            ' A class derived directly from Button is styled as a button. Every other type must
            ' match its exact name in the cases below, so subclasses of Label, TextBox and the
            ' rest are left unchanged.
            If controle.GetType.BaseType.ToString = GetType(Button).ToString Then
               TypeControle = GetType(Button).ToString
            End If
         Catch ex As Exception
         End Try
         Select Case TypeControle
            Case GetType(Button).ToString
               ' The control named "BoutonListe" keeps its own back colour but can still be made
               ' bold.
               If controle.Name <> "BoutonListe" Then
                  If ChangerCouleurControles Then
                     DirectCast(controle, Button).BackColor = SystemColors.Control
                  End If
               End If
               'Mettre le libellé en gras, si le bouton possède un libellé
               If controle.Text <> "" Then
                  If Params.iEcran.BoutonsGras Then
                     grasLigneControle = New Font(controle.Font, FontStyle.Bold)
                     controle.Font = grasLigneControle
                  End If
               End If
            Case GetType(Label).ToString, GetType(CheckBox).ToString, GetType(RadioButton).ToString
               'Mettre le libellé en gras
               If Params.iEcran.LibellesGras Then
                  grasLigneControle = New Font(controle.Font, FontStyle.Bold)
                  controle.Font = grasLigneControle
               End If
            Case GetType(TextBox).ToString, GetType(ComboBox).ToString, GetType(ListBox).ToString
               'Mettre le libellé en gras, ou changer la police de caractères
               If Params.iEcran.SaisieGras Or Params.iEcran.SaisieProportionnelle Then
                  'Altérer la police s'il y a lieu
                  If Params.iEcran.SaisieProportionnelle Then
                     If Params.iEcran.SaisieGras Then
                        grasLigneControle = New Font("MS LineDraw", 9, FontStyle.Bold, GraphicsUnit.Point, 0)
                     Else
                        grasLigneControle = New Font("MS LineDraw", 9, FontStyle.Regular, GraphicsUnit.Point, 0)
                     End If
                  Else
                     If Params.iEcran.SaisieGras Then
                        grasLigneControle = New Font(controle.Font, FontStyle.Bold)
                     Else
                        grasLigneControle = New Font(controle.Font, FontStyle.Regular)
                     End If
                  End If
                  'Mettre à jour la police de saisie, le cas échéant
                  controle.Font = grasLigneControle
               End If
            Case Else
         End Select
      Next

   End Sub

   ''' <summary>
   ''' Change la taille du formulaire en fonction de la taille de la zone principale
   ''' </summary>
   ''' <param name="frm">Un formulaire ou un contrôle</param>
   Public Sub ChangerTaille(ByVal frm As Object, Optional ByVal MaxHeight As Boolean = False, Optional ByVal MaxWidth As Boolean = False)

      If MaxHeight Then
         DirectCast(frm, Form).Top = 1
         DirectCast(frm, Form).Height = iParametresUI.TailleZonePrincipale.Height - 1
      End If
      If MaxWidth Then
         DirectCast(frm, Form).Left = 1
         DirectCast(frm, Form).Width = iParametresUI.TailleZonePrincipale.Width - 1
      End If
      ' Full height alone also centres the form horizontally: a zone 1000 wide and a form 600 wide
      ' give a left of 200.
      If MaxHeight And Not MaxWidth Then
         DirectCast(frm, Form).Left = CInt(iParametresUI.TailleZonePrincipale.Width / 2 - DirectCast(frm, Form).Width / 2)
      End If

   End Sub

   ''' <summary>
   ''' Centre un formulaire dans la fenêtre du bureau
   ''' </summary>
   ''' <param name="frm">La fenêtre à centrer</param>
   Public Sub Centrer(ByVal frm As Object)
      Dim Gauche, Haut As Integer

      If Not DirectCast(frm, Form).IsMdiChild Then
         Exit Sub
      End If
      ' The horizontal centre adds the zone's X offset but the vertical centre does not. For
      ' example, a zone at X 150 that is 1000 wide and a form 600 wide give a left of 150 + 200 =
      ' 350. A non-positive result leaves that coordinate unchanged.
      Gauche = CInt(iParametresUI.PositionZonePrincipale.X + (iParametresUI.TailleZonePrincipale.Width - DirectCast(frm, Form).Width) / 2)
      Haut = CInt((iParametresUI.TailleZonePrincipale.Height - DirectCast(frm, Form).Height) / 2)
      If Gauche > 0 Then DirectCast(frm, Form).Left = Gauche
      If Haut > 0 Then DirectCast(frm, Form).Top = Haut

   End Sub

   ''' <summary>
   ''' Sauvegarde la position initiale de la fenêtre
   ''' </summary>
   ''' <param name="frm">La fenêtre à sauver</param>
   ''' <param name="sav">La position de la fenêtre sauvée retournée par l'appel de la fonction</param>
   Public Sub SauverPositionInitiale(ByVal frm As System.Windows.Forms.Form, ByRef sav As Point)

      ' A Point is a structure, so this test is always true. The position is recorded only while
      ' sav is still at 0,0, and only when both of the form's coordinates are non-zero. A form at
      ' X or Y 0 is never recorded.
      If Not IsNothing(sav) Then
         If sav.X = 0 And sav.Y = 0 And frm.Location.X <> 0 And frm.Location.Y <> 0 Then
            sav = frm.Location
         End If
      Else
         Diagnostics.Debugger.Break()
      End If

   End Sub

   ''' <summary>
   ''' Restaure la position initiale de la fenêtre
   ''' </summary>
   ''' <param name="frm">La fenêtre à restaurer</param>
   ''' <param name="sav">La position de la fenêtre sauvée</param>
   Public Sub RestaurerPositionInitiale(ByVal frm As System.Windows.Forms.Form, ByVal sav As Point)

      If Not IsNothing(sav) Then
         If Not Params.iEcran.EcransDeplacables Then
            ' A saved position with a zero coordinate is treated as never saved and is not
            ' restored. Nothing is restored when screens can be moved.
            If sav.X <> 0 And sav.Y <> 0 Then
               frm.Location = sav
            End If
         End If
      Else
         Diagnostics.Debugger.Break()
      End If

   End Sub

#End Region

#Region "Gestion des barre outils et menus"

   ''' <summary>
   ''' Active ou désactive les menus
   ''' </summary>
   ''' <param name="mnu">La barre de menus</param>
   ''' <param name="Actif">Les menus sont activés si vrai</param>
   Public Sub ActiverMenus(ByVal mnu As MenuStrip, ByVal Actif As Boolean)

      ' The bar itself stays enabled so that the Outils menu stays reachable when everything else
      ' is off.
      mnu.Enabled = True
      For Each menu As ToolStripMenuItem In mnu.Items
         Select Case menu.Name
            Case "OutilsToolStripMenuItem"
               menu.Enabled = True
            Case Else
               menu.Enabled = Actif
         End Select
         If menu.DropDownItems.Count <> 0 Then
            ActiverSousMenus(menu, Actif)
         End If
      Next

   End Sub

   ''' <summary>
   ''' Active ou désactive les sous-menus
   ''' </summary>
   ''' <param name="mnu">Le menu dont on désactive les sous-menus</param>
   ''' <param name="Actif">Les menus sont activés si vrai</param>
   Public Sub ActiverSousMenus(ByVal mnu As ToolStripMenuItem, ByVal Actif As Boolean)

      For Each eltmenu As Object In mnu.DropDownItems
         If TypeOf eltmenu Is ToolStripMenuItem Then
            With DirectCast(eltmenu, ToolStripMenuItem)
               Select Case .Name
                  ' Clipboard, calculator and notepad entries stay enabled whatever Actif is, and
                  ' the Véhicules entry is always hidden and disabled.
                  Case "CouperToolStripMenuItem", "CopierToolStripMenuItem", "CollerToolStripMenuItem", "CalculatriceToolStripMenuItem", "BlocnotesToolStripMenuItem"
                     .Enabled = True
                  Case "VéhiculesToolStripMenuItem"
                     eltmenu.Enabled = False
                     eltmenu.Visible = False
                  Case Else
                     .Enabled = Actif
               End Select
               ' Children are visited even when their parent is disabled, so every level follows
               ' Actif.
               If .DropDownItems.Count <> 0 Then
                  ActiverSousMenus(DirectCast(eltmenu, ToolStripMenuItem), Actif)
               End If
            End With
         End If
      Next

   End Sub

   ''' <summary>
   ''' Active ou désactive la barre d'outils principale de l'application
   ''' </summary>
   ''' <param name="outils">La barre d'outils</param>
   ''' <param name="Actif">La barre est active si vrai</param>
   Public Sub ActiverBarreOutils(ByVal outils As ToolStrip, ByVal Actif As Boolean)

      For Each outil As ToolStripItem In outils.Items
         outil.Enabled = Actif
      Next

   End Sub

#End Region

#Region "Enregistrement de l'utilisateur précédent"

   ''' <summary>
   ''' Lit le dernier utilisateur ouvert
   ''' </summary>
   ''' <returns>Le numéro de l'utilisateur ouvert lors de la dernière utilisation</returns>
   Public Function LireDernierUtilisateurOuvert() As Integer
      Dim cmd As OleDbCommand
      Dim DernierUtilisateur As Integer = 0

      Try
         cmd = New OleDbCommand("select num from agfuser where lst = '*'", Params.iSysteme.Base)
         ' The user marked with '*' in lst is the last one opened. With no such row, ExecuteScalar
         ' returns Nothing and CInt gives 0. Any error is shown and also gives 0.
         DernierUtilisateur = CInt(cmd.ExecuteScalar)
      Catch ex As Exception
         Outils.AfficherException(ex, "", "")
         DernierUtilisateur = 0
      End Try

      Return DernierUtilisateur

   End Function

   ''' <summary>
   ''' Sauve le dernier utilisateur ouvert
   ''' </summary>
   Public Sub SauverDernierUtilisateurOuvert()
      Dim da As OleDbDataAdapter
      Dim dt As DataTable
      Dim cb As OleDbCommandBuilder

      Try
         da = New OleDbDataAdapter("select * from agfuser", Params.iSysteme.Base)
         cb = New OleDbCommandBuilder(da)
         dt = New DataTable
         da.Fill(dt)
         ' Every row is rewritten so that only the current user keeps the '*' mark.
         For Each row As DataRow In dt.Rows
            If row.Item("num") = Params.iUtilisateur.Numero Then
               row.Item("lst") = "*"
            Else
               row.Item("lst") = ""
            End If
         Next
         da.Update(dt)
      Catch ex As Exception
         Outils.AfficherException(ex, "", "")
      End Try

   End Sub

#End Region

#Region "Titres de formulaire"

   ''' <summary>
   ''' Ajoute la date au titre d'un formulaire faisant référence à un jour précis
   ''' </summary>
   ''' <param name="titre">Le titre actuel</param>
   ''' <param name="d">La date à ajouter</param>
   ''' <returns>Le titre modifié avec la date formatée</returns>
   Public Function AjouterDateAuTitre(ByVal titre As String, ByVal d As Date, Optional ByVal delimiteur As String = " - ") As String
      Dim ts(0) As String
      Dim l() As String
      Dim s As String
      Dim r As String

      ts(0) = delimiteur
      ' Only the text before the first delimiter is kept, so calling this again on a dated title
      ' replaces the old date instead of adding a second one.
      l = titre.Split(ts, StringSplitOptions.None)
      ' The "D" format is the long date pattern of the current culture.
      s = Format(d, "D")
      If Params.iEcran.TitresMajuscules Then
         'Mettre les titres en lettres majuscules
         s = s.ToUpper
      End If
      r = Trim(l(0)) & ts(0) & s

      Return r

   End Function

   ''' <summary>
   ''' Ajoute la date au titre d'un formulaire faisant référence à un mois précis
   ''' </summary>
   ''' <param name="titre">Le titre actuel</param>
   ''' <param name="d">La date du mois  à ajouter</param>
   ''' <returns>Le titre modifié avec le mois formaté</returns>
   Public Function AjouterMoisAuTitre(ByVal titre As String, ByVal d As Date) As String
      Dim ts(0) As Char
      Dim l() As String
      Dim s As String
      Dim r As String

      ts(0) = "-"c
      ' This splits at the first hyphen, even one that belongs to the title itself. The text after
      ' that hyphen is dropped, and " - " is always used as the new separator.
      l = titre.Split(ts, 2)
      s = Format(d, "MMMM yyyy")
      If Params.iEcran.TitresMajuscules Then
         'Mettre les titres en lettres majuscules
         s = s.ToUpper
      End If
      r = Trim(l(0)) & " - " & s

      Return r

   End Function

#End Region

#Region "Erreurs"

   ''' <summary>
   ''' Gère l'apparition d'une erreur
   ''' </summary>
   ''' <param name="err">Le message relatif à l'erreur</param>
   ''' <param name="lasterr">Le dernier message d'erreur afficher sur l'écran - Sert à ne pas répéter le message d'erreur plusieurs fois d'affilée</param>
   ''' <param name="ep">Le provider error qui contient le symbole d'avertissement à afficher</param>
   ''' <param name="c">Le contrôle pour lequel on veut afficher l'erreur</param>
   Public Sub Erreur(ByVal err As String, ByVal lasterr As String, Optional ByVal ep As ErrorProvider = Nothing, Optional ByVal c As Control = Nothing)
      'Afficher le message d'erreur à l'utilisateur s'il y a lieu
      If err <> "" And err <> lasterr And Params.iEcran.AfficherErreurs Then
         MsgBox(err, MsgBoxStyle.Exclamation, Ressources.LireChaine("MsgAttention", False))
      End If
      'On va quand même afficher le symbole d'erreur pour indiquer que la valeur n'est pas bonne
      If Not IsNothing(ep) Then
         ep.SetError(c, err)
      End If

   End Sub

   ''' <summary>
   ''' Contrôle si un contrôle ou un de ses enfants possède une erreur
   ''' </summary>
   ''' <param name="ctrl">Le contrôle à tester</param>
   ''' <param name="ep">Le provider error associé au contrôle pour tester ses erreurs</param>
   ''' <returns>Vrai s'il y a une erreur</returns>
   Public Function EnErreur(ByVal ctrl As Control, ByVal ep As ErrorProvider) As Boolean

      ' The search is depth-first and stops at the first child carrying an error. The error of
      ' ctrl itself is not checked.
      ' Sous Mono, GetError ajoute au parent une fenêtre d'icône par contrôle lu : la liste est parcourue sur une
      ' copie, sans ces fenêtres.
      For Each control As Control In ctrl.Controls.Cast(Of Control).Where(Function(c) c.GetType().DeclaringType IsNot GetType(ErrorProvider)).ToArray()
         If control.Controls.Count > 0 Then
            'Le contrôle est un container
            If EnErreur(control, ep) Then
               'En erreur si vrai
               Return True
            End If
         End If
         If Not TypeOf control Is TabPage AndAlso ep.GetError(control) <> "" Then
            Return True
         End If
      Next

      Return False

   End Function

   ''' <summary>
   ''' Termine la saisie de la zone active de l'écran (Leave, Validating, LostFocus), comme
   ''' frm.ActiveControl = Nothing sous .NET. Sous Mono ce setter ne fait rien pour Nothing : le focus passe
   ''' alors à une zone vide de l'écran, sans taille ni tabulation, ajoutée au premier appel.
   ''' </summary>
   Public Sub TerminerSaisie(ByVal frm As ContainerControl)
      frm.ActiveControl = Nothing
      If frm.ActiveControl Is Nothing Then Exit Sub
      If Not frm.Controls.ContainsKey("agFinSaisie") Then frm.Controls.Add(New Control With {.Name = "agFinSaisie", .Size = Size.Empty, .TabStop = False})
      frm.ActiveControl = frm.Controls("agFinSaisie")
   End Sub

#End Region

#Region "Gestion des touches"

   Public Sub TraiterKeyDown(ByRef sender As System.Object, ByRef e As System.Windows.Forms.KeyEventArgs)
      Dim AutoriserKeysSend As Boolean = True

      Try
         ' The sender is late-bound. If it has no ActiveControl, the exception is ignored and the
         ' default behaviour applies.
         If sender.ActiveControl IsNot Nothing Then
            If InStr(sender.ActiveControl.ToString.ToLower, "ctrlcptetres") Then
               Dim lstboxCtrl As ComboBox = sender.ActiveControl.Controls("Saisie")
               If lstboxCtrl IsNot Nothing Then
                  ' While the list of the "Saisie" combo inside a ctrlcptetres control is open,
                  ' Enter and the arrow keys stay with the list so the user can pick an item.
                  If lstboxCtrl.DroppedDown Then
                     AutoriserKeysSend = False
                  End If
               End If
            End If
         End If
      Catch ex As Exception
      End Try

      If AutoriserKeysSend Then
         'Gestion "automatique" des touches
         If Not e.Control And Not e.Alt And Not e.Shift Then
            Select Case e.KeyCode
               Case Keys.Return, Keys.Down
                  SendKeys.Send("{TAB}")
                  e.SuppressKeyPress = True
                  Exit Select
               Case Keys.Up
                  SendKeys.Send("+{TAB}")
                  e.SuppressKeyPress = True
            End Select
         End If
      End If

   End Sub

   Public Sub TraiterKeyPress(ByRef sender As System.Object, ByRef e As System.Windows.Forms.KeyPressEventArgs)

      ' Carriage return and line feed are swallowed so that Enter, already turned into Tab by
      ' TraiterKeyDown, leaves no character behind.
      If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 10 Then
         'Enlever le bruit
         e.Handled = True
      End If

   End Sub

   ''' <summary>
   ''' Supprime les caractères qui ne sont pas alpha-numériques ou qui ne sont pas des signes de ponctuation
   ''' </summary>
   ''' <param name="Ctrl">Le contrôle dans lequel on va supprimer</param>
   Public Sub TraiterKeyUp(ByVal Ctrl As TextBox, ByVal AutoriserAlpha As Boolean, ByVal AutoriserBlanc As Boolean, ByVal AutoriserNum As Boolean, ByVal AutoriserVirgule As Boolean, ByVal AutoriserMoins As Boolean, ByVal AutoriserAutres As Boolean)
      Dim iStart As Integer = Ctrl.SelectionStart
      Dim iLen As Integer = Ctrl.SelectionLength
      Dim txt As String = ""

      'Nettoyer la saisie
      For Each car As Char In Ctrl.Text
         Select Case car
            ' Only ASCII letters count as alphabetic. Accented letters fall to the last case and
            ' are kept only when AutoriserAutres is set.
            Case "0"c To "9"c
               If AutoriserNum Then
                  txt &= car
               End If
            Case "."c, ","c
               ' A decimal separator is kept only when digits are also allowed.
               If AutoriserNum And AutoriserVirgule Then
                  txt &= car
               End If
            Case "a"c To "z"c, "A"c To "Z"c
               If AutoriserAlpha Then
                  txt &= car
               End If
            Case "-"c
               If AutoriserMoins Then
                  txt &= car
               End If
            Case " "c
               If AutoriserBlanc Then
                  txt &= car
               End If
            Case Else
               If AutoriserAutres Then
                  txt &= car
               End If
         End Select
      Next
      ' The text is written back only when characters were removed, so an unchanged field keeps
      ' its caret and raises no text change.
      If Ctrl.Text <> txt Then
         Ctrl.Text = txt
         Ctrl.SelectionStart = iStart
         Ctrl.SelectionLength = iLen
      End If

   End Sub

   ''' <summary>
   ''' Supprime les caractères qui ne sont pas alpha-numériques ou qui ne sont pas des signes de ponctuation
   ''' </summary>
   ''' <param name="ctrl">Le contrôle dans lequel on va supprimer</param>
   Public Sub TraiterLostFocus(ByVal ctrl As Control, ByVal AutoriserAlpha As Boolean, ByVal AutoriserNum As Boolean, ByVal AutoriserVirgule As Boolean, ByVal AutoriserAutres As Boolean, Optional ByVal RemplacerPointParVirgule As Boolean = True)
      Dim txt As String = ""

      'Nettoyer la saisie
      For Each car As Char In ctrl.Text.ToCharArray
         Select Case car
            Case "a"c To "z"c
               If AutoriserAlpha Then
                  txt &= car
               End If
            Case "A"c To "Z"c
               If AutoriserAlpha Then
                  txt &= car
               End If
            Case "0"c To "9"c
               If AutoriserNum Then
                  txt &= car
               End If
            Case "-"c
               ' The minus sign follows the digit flag here, not a flag of its own.
               If AutoriserNum Then
                  txt &= car
               End If
            Case "."c
               If AutoriserVirgule Then
                  ' By default a point becomes a comma, the decimal separator used for French
                  ' input.
                  If RemplacerPointParVirgule Then
                     txt &= ","
                  Else
                     txt &= car
                  End If
               End If
            Case ","c
               If AutoriserVirgule Then
                  txt &= car
               End If
            Case Else
               If AutoriserAutres Then
                  txt &= car
               End If
         End Select
      Next
      ' The text is always rewritten, even when nothing was removed.
      ctrl.Text = txt

   End Sub

   Public Function ChercherControlePourCopierCouperColler() As Control
      Dim formActif As Form
      Dim CtrlActif As Control
      Dim ControleFinal As Control = Nothing

      formActif = Params.iSysteme.MainForm.ActiveMdiChild
      If Not formActif Is Nothing Then
         CtrlActif = formActif.ActiveControl
         If Not IsNothing(CtrlActif) Then
            'Vérifier si c'est une DataGridView ou un Customcontrol quelconque
            If TypeOf CtrlActif Is DataGridView Then
               ' A grid is returned as is. Inside a user control, only its own active control is
               ' looked at, one level deep. Any other result that is not a TextBox gives Nothing.
               Return CtrlActif
            ElseIf TypeOf CtrlActif Is UserControl Then
               CtrlActif = DirectCast(CtrlActif, UserControl).ActiveControl
            End If
         End If
         If Not IsNothing(CtrlActif) Then
            If TypeOf CtrlActif Is TextBox Then
               ControleFinal = CtrlActif
            End If
         End If
      End If

      Return ControleFinal

   End Function

#End Region

#Region "Fenêtre d'attente"

   Public Function OuvrirFenetreAttente(Optional ByVal Message As String = "", Optional ByVal ChaineMessage As String = "") As frmAttendre
      Dim frm As frmAttendre

      ' A resource key, when given, replaces any direct message.
      If ChaineMessage <> "" Then
         Message = Ressources.LireChaine(ChaineMessage, False)
      End If
      frm = New frmAttendre()
      frm.agMessage = Message
      'Avec commutation du MdiParent, c'est forcément MainForm
      frm.MdiParent = Params.iSysteme.MainForm
      frm.Show()
      frm.Cursor = Cursors.WaitCursor
      frm.MdiParent.Cursor = frm.Cursor
      ' DoEvents lets the wait window and cursor appear before the caller starts its long task.
      Application.DoEvents()
      ' The counter goes up by one per open window. Each returned window must be passed back to
      ' FermerFenetreAttente.
      Params.iEcran.NombreFenetresAttente += 1
      Return frm

   End Function

   Public Sub FermerFenetreAttente(ByVal f As frmAttendre)

      Try
         f.Cursor = Cursors.Default
         f.MdiParent.Cursor = Cursors.Default
         f.Close()
         ' under Mono, Close alone leaves a window opened during a modal dialog on screen
         f.Dispose()
         Application.DoEvents()
      Catch ex As Exception
      End Try
      ' The counter goes down even when closing failed, and is kept at zero or above so an extra
      ' close cannot make it negative.
      Params.iEcran.NombreFenetresAttente -= 1
      If Params.iEcran.NombreFenetresAttente < 0 Then
         Params.iEcran.NombreFenetresAttente = 0
      End If

   End Sub

#End Region

#Region "Statistiques"

   ''' <summary>
   ''' Calcule la durée écoulée entre deux dates
   ''' </summary>
   ''' <param name="d1">La date de début</param>
   ''' <param name="d2">La date de fin</param>
   ''' <returns>Une chaîne décrivant la différence entre les deux dates</returns>
   Public Function DureeEcoulee(ByVal d1 As Date, ByVal d2 As Date) As String
      ' Both dates are cut to midnight before subtracting, so the time of day never counts: 23:59
      ' on one day to 00:01 the next gives 1 day. An end date on or before the start day gives an
      ' empty string.
      Dim c1 As Date
      Dim c2 As Date
      Dim ts As TimeSpan
      Dim nj As Integer
      Dim y As Double

      c1 = New Date(d2.Year, d2.Month, d2.Day)
      c2 = New Date(d1.Year, d1.Month, d1.Day)
      ts = c1 - c2
      'Formuler la durée écoulée
      If ts.Days > 0 Then
         If ts.Days = 1 Then
            Return ts.Days & Ressources.LireChaine("Lib00019", False)
         Else
            Select Case ts.Days
               Case Is < 30
                  'Exprimé en jours
                  Return ts.Days & Ressources.LireChaine("Lib00016", False)
               ' From 30 to 729 days the count is shown in 30-day months, rounded by CInt to the
               ' nearest even value on a tie: 45 days gives 1.5, which becomes 2, and 75 days
               ' gives 2.5, which also becomes 2.
               Case Is < 730
                  'Exprimé en mois
                  y = ts.Days / 30
                  nj = CInt(y)
                  Return nj & Ressources.LireChaine("Lib00017", False)
               Case Else
                  'Exprimé en années
                  Dim RetourChariot As String = ""
                  Dim tempdays As Integer = ts.Days
                  Dim dureeAnnees As Integer = 0
                  Dim dureeMois As Integer = 0

                  ' From 730 days on, whole 365-day years come first, then whole 30-day months of
                  ' what is left, always rounded down: 800 days gives 2 years with 70 days left,
                  ' so 2 months. The month part is left out when it is zero.
                  y = tempdays / 365
                  dureeAnnees = CInt(Int(y))
                  tempdays -= dureeAnnees * 365
                  y = tempdays / 30
                  dureeMois = CInt(Int(y))
                  RetourChariot &= dureeAnnees & Ressources.LireChaine("Lib00018", False)
                  If dureeMois > 0 Then
                     RetourChariot &= " " & dureeMois & Ressources.LireChaine("Lib00017", False)
                  End If
                  Return RetourChariot
            End Select
         End If
      Else
         Return ""
      End If

   End Function

#End Region

#Region "Gestion des ComboBox"

   Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

   ''' <summary>
   ''' Affiche la liste d'une combobox
   ''' </summary>
   ''' <param name="cmb">La combobox à afficher</param>
   Public Sub ShowDropDown(ByVal cmb As ComboBox)
      Dim CB_SHOWDROPDOWN As Integer = &H14F
      Dim Retour As Long

      ' Sending wParam 1 opens the list. The return value is not used.
      Retour = SendMessage(CInt(cmb.Handle), CB_SHOWDROPDOWN, 1, 0)

   End Sub

#End Region

#Region "Gestion des fenêtres"

   ''' <summary>
   ''' Active une fenêtre
   ''' </summary>
   ''' <param name="f">La fenêtre à activer</param>
   Public Sub ActiverFenetre(ByVal f As Form)

      ' At least one MDI child must exist, otherwise MdiChildren(0) throws. The first child is
      ' activated before f.
      Params.iSysteme.MainForm.MdiChildren(0).Activate()
      f.Activate()

   End Sub

#End Region

#Region "Api Windows"

   Public Declare Function GetKeyboardState Lib "user32" (ByVal pbKeyState() As Byte) As Long

#End Region

#Region "Tooltips"

   Public Sub ChangerLookTooltip(ByVal t As ToolTip)

      t.IsBalloon = True
      t.ShowAlways = True
      t.ToolTipIcon = ToolTipIcon.Info
      t.ToolTipTitle = Ressources.LireChaine("TitreTooltips", False)
      ' Balloons stay up for 15000 ms, that is 15 seconds.
      t.AutoPopDelay = 15000

   End Sub

#End Region

#Region "Actions sur la ligne de status"

   Public Sub DefinirZoneMessage(Optional ByVal ChaineTexte As String = "", Optional ByVal Texte As String = "")

      If ChaineTexte = "" And Texte = "" Then
         iParametresUI.BarreDeStatus.Panels(0).Text = ""
      Else
         ' Direct text made of blanks only falls back to the resource key.
         If Texte.Trim <> "" Then
            iParametresUI.BarreDeStatus.Panels(0).Text = Texte
         Else
            iParametresUI.BarreDeStatus.Panels(0).Text = Ressources.LireChaine(ChaineTexte, False)
         End If
      End If
      ' « DoEvents » force l'affichage du message
      Application.DoEvents()

   End Sub

#End Region

#Region "Libellé exercice"

   Public Sub DefinirLibelleExercice()

      ' Nothing happens until the main window has registered its label.
      If Not IsNothing(iParametresUI.LibelleExercice) Then
         If Params.iUtilisateur.ModeArchive Then
            iParametresUI.LibelleExercice.Text = Ressources.LireChaine("Exercice.Text", True) & Params.iUtilisateur.ExerciceArchiveEC & Ressources.LireChaine("Archive.Text", False)
         Else
            iParametresUI.LibelleExercice.Text = Ressources.LireChaine("Exercice.Text", True) & Params.iUtilisateur.ExerciceEC
         End If
      End If

   End Sub

#End Region

   ''' <summary>
   ''' Remplace un caractère accentué par son chiffre sans SHIFT dans un clavier numérique
   ''' </summary>
   ''' <param name="keychar">Le caractère traité</param>
   Public Sub ConvertirTouchesNumeriquesSansShift(ByRef keychar As System.Char)

      'Décoder le caractère saisi pour transformer les caractères spéciaux en leur équivalent remplaçant dans un clavier numérique
      Select Case keychar
         ' Keys typed without Shift on the top row of a French keyboard are mapped to the digits
         ' on those keys. Every other character is left unchanged.
         Case "&"c
            keychar = "1"c
         Case "é"c
            keychar = "2"c
         Case Chr(34)   'Caractère "
            keychar = "3"c
         Case "'"c
            keychar = "4"c
         Case "("c
            keychar = "5"c
         Case "-"c
            keychar = "6"c
         Case "è"c
            keychar = "7"c
         Case "_"c
            keychar = "8"c
         Case "ç"c
            keychar = "9"c
         Case "à"c
            keychar = "0"c
      End Select

   End Sub

End Module
