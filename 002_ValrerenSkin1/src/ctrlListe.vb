' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class ctrlListe
    Inherits UserControl
    Implements OutilsEcran.IControleAg
    Public Enum eMode
        CompteNomenclature
        Banque
        EcrituresTypesMAJ
        FichiersImportExport
        RubriquesComptables
        TypeActe
        TypeTP
    End Enum
    Public Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Implements OutilsEcran.IControleAg.agSaisieTerminee
    Public Event agSaisieCommencee() Implements OutilsEcran.IControleAg.agSaisieCommencee
    Public Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ByVal ForcerPasDeModification As Boolean = False) Implements OutilsEcran.IControleAg.agVerifierSaisie
    End Sub
    Friend WithEvents Saisie As New TextBox
    Friend WithEvents BoutonListe As New Button
    Friend ToolTip1 As New ToolTip
    Public Property agValue As String
    Public Property agLibelle As String
    Public Property agXlibelle As Integer
    Public Property agLargeurSaisie As Integer
    Public Property agAvecLibelle As Boolean
    Public Property agObligatoire As Boolean
    Public Property agAutoriserGRAP As Boolean
    Public Property agPasDeBouton As Boolean
    Public Property agRepositionnementListe As Boolean
    Public Property agMode As eMode
    Public Property agSelection As String
    Public Property agTypeCompte As String
    Public Property agRubriqueCompte As String
    Public Property agPasDeReglement As Boolean
    Public Property agPourcentProf As Double
    Public Property agCompteTresorerie As String
    Public Property agTypeFichier As OutilsSauvegardeEtExport.TypeFichierImportExport
    Public Property agCheminFichier As String
End Class
