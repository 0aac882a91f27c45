Imports System.IO
Imports System.Reflection
Imports Valreren.Kernel

' Les tests partagent l'état global du programme (Params) : ils ne tournent pas en parallèle.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<CollectionDefinition("Programme")>
Public Class CollectionProgramme
    Implements ICollectionFixture(Of Programme)
End Class

''' <summary>
''' Démarre le programme comme frmMain le fait (paramètres système, chaînes, bases système, utilisateur 0)
''' sur une copie fraîche des bases livrées, dans le dossier des tests (la configuration de test est celle
''' du programme, %APPPATH% désignant ce dossier).
''' </summary>
Public Class Programme
    Public Shared ReadOnly Dossier As String = Path.GetDirectoryName(New Uri(GetType(Programme).Assembly.CodeBase).LocalPath)

    Public Sub New()
        RecopierBases()
        Params.iSysteme.ExecutableAg = Path.Combine(Dossier, "Valreren.exe")
        Params.iSysteme.CheminApplication = Dossier & "\"
        ' la fenêtre principale (conteneur des écrans, barre d'état), comme frmMain_Load la déclare ; sa zone de travail
        Dim Principale As New Form With {.IsMdiContainer = True}
        OutilsEcran.iParametresUI.BarreDeStatus = New StatusBar
        OutilsEcran.iParametresUI.BarreDeStatus.Panels.Add("")
        Principale.Controls.Add(OutilsEcran.iParametresUI.BarreDeStatus)
        Params.iSysteme.MainForm = Principale
        OutilsEcran.iParametresUI.FenetrePrincipale = Principale
        OutilsEcran.iParametresUI.TailleZonePrincipale = New Drawing.Size(1000, 700)
        Dim messages = Dialogues.Pendant(Sub()
                                             Assert.True(Params.ChargerParametresSysteme())
                                             ' le dossier du programme est celui des tests (hors Application.StartupPath)
                                             Params.iSysteme.FichierTraduction = Path.Combine(Dossier, "traduction.xml")
                                             Assert.True(Ressources.ChargerChaines())
                                             Assert.True(Params.OuvrirBasesSysteme())
                                             Assert.True(Params.ChargerParametresUtilisateur(0))
                                         End Sub)
        If messages.Count > 0 Then Throw New Exception(String.Join(" | ", messages))
    End Sub

    ''' <summary>Remet la base livrée de l'utilisateur 0 (sans exercice archivé) et le recharge.</summary>
    Public Shared Sub RemettreBaseLivree()
        Params.FermerBaseUtilisateur()
        For Each Archive In Directory.GetDirectories(Path.Combine(Dossier, "00"))
            Directory.Delete(Archive, True)
        Next
        File.Copy(Path.Combine(Dossier, "livre", "valreren.mdb"), Path.Combine(Dossier, "00", "valreren.mdb"), True)
        Assert.True(Params.ChargerParametresUtilisateur(0))
    End Sub

    ''' <summary>Remet les bases livrées (système, modèles, référence, utilisateur 0) dans le dossier des tests.</summary>
    Public Shared Sub RecopierBases()
        For Each f In Directory.GetFiles(Path.Combine(Dossier, "livre"))
            File.Copy(f, Path.Combine(Dossier, Path.GetFileName(f)), True)
        Next
        If Directory.Exists(Path.Combine(Dossier, "00")) Then Directory.Delete(Path.Combine(Dossier, "00"), True)
        Directory.CreateDirectory(Path.Combine(Dossier, "00"))
        File.Copy(Path.Combine(Dossier, "livre", "valreren.mdb"), Path.Combine(Dossier, "00", "valreren.mdb"))
    End Sub
End Class

''' <summary>Un test qui part de la base livrée de l'utilisateur 0 et la remet en place à la fin.</summary>
Public MustInherit Class SurLaBaseLivree
    Implements IDisposable

    Public Sub New()
        Programme.RemettreBaseLivree()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Programme.RemettreBaseLivree()
    End Sub
End Class

''' <summary>
''' Ferme les boîtes de message que le programme affiche pendant une action, en notant leur texte et en
''' donnant les réponses prévues (Oui par défaut).
''' </summary>
Public Class Dialogues
    Public Shared ReadOnly Messages As New List(Of String)

    Public Shared Function Pendant(ByVal Action As Action, ParamArray Reponses() As DialogResult) As List(Of String)
        Messages.Clear()
        Dim aDonner As New Queue(Of DialogResult)(Reponses)
        AvecMinuteur(50, Sub()
                             For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                 Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                 f.DialogResult = If(aDonner.Count > 0, aDonner.Dequeue(), DialogResult.Yes)
                             Next
                         End Sub, Action)
        Return Messages
    End Function

    ''' <summary>
    ''' Mène une action ; chaque fenêtre modale qu'elle ouvre, hors boîtes de message (voir Pendant), est donnée à Traiter
    ''' à chaque passage du minuteur tant qu'elle reste ouverte : Traiter la lit, y répond ou la ferme.
    ''' </summary>
    Public Shared Sub Fenetres(ByVal Action As Action, ByVal Traiter As Action(Of Form))
        AvecMinuteur(100, Sub()
                              For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal And x.GetType().Name <> "MessageBoxForm").ToList()
                                  Traiter(f)
                              Next
                          End Sub, Action)
    End Sub

    ''' <summary>Mène une action pendant qu'un minuteur appelle Tick (les fenêtres modales de l'action le laissent tourner).</summary>
    Private Shared Sub AvecMinuteur(ByVal Intervalle As Integer, ByVal Tick As Action, ByVal Action As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = Intervalle}
        AddHandler t.Tick, Sub() Tick()
        t.Start()
        Try
            Action()
        Finally
            t.Stop()
        End Try
    End Sub
End Class

''' <summary>Les contrôles des écrans, pour tous les tests.</summary>
Friend Module Ecrans
    ''' <summary>Un contrôle de l'écran (à toute profondeur), par son nom.</summary>
    Friend Function Zone(Of T As Control)(ByVal f As Control, ByVal Nom As String) As T
        Return DirectCast(f.Controls.Find(Nom, True)(0), T)
    End Function

    ''' <summary>Ouvre un écran comme le menu l'ouvre, dans la fenêtre principale affichée (sans elle, Mono ne le charge pas).</summary>
    Friend Function Ouvrir(ByVal f As Form) As Form
        Params.iSysteme.MainForm.Show()
        f.MdiParent = Params.iSysteme.MainForm
        f.Show()
        Return f
    End Function
End Module
