' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmSaisieDepensesRecettes
    Inherits Form
    Public Enum eMODE
        Depenses
        Recettes
        EcritureReglementTP
        EcritureResteDu
        fraisremiseCB
    End Enum
    Public Event agSaisieTerminee(ByVal DernierIdModifie As Integer)
    Public Event agEcritureReglementTPTerminee(ByVal Annulation As Boolean, ByVal MontantSaisi As Double, ByVal DateSaisie As Date, ByVal ReferenceSaisie As String)
    Public Event agEcritureResteDuTerminee(ByVal Annulation As Boolean)
    Public Event remiseavecfraisterminee(ByVal RemiseValidee As Boolean)
    Public Sub New(ByVal Mode As eMODE, ByVal DateSaisie As Date, ByVal IdEcriture As Long, ByVal ChampActif As Integer)
    End Sub
    Public Sub New(ByVal Tiers As String, ByVal DateSaisie As Date, ByVal Libelle As String, ByVal Montant As Double, ByVal Mode As eMODE, ByVal Reference As String, ByVal b As Boolean, ByVal CompteTresorerie As Integer, Optional ByVal s As String = "")
    End Sub
End Class
