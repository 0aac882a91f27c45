' Print-selection form that produces one of four reports, chosen by the mode passed to its
' constructor. On load it sets the window title and help keyword for that mode. The preview and
' print buttons both call Impression, which opens the report form for the same mode, shows it
' modally only when it has records, and disposes it afterwards. For the two rejected-entry modes,
' the constructor must receive a table of rejected entries, because Impression calls Copy on it.
Imports Valreren.Kernel
Imports Valreren.Report
Public Class frmEdition
	Inherits modTooltipAide

#Region ""
	''' <summary>
	''' Values start at 1, so the later members are 2, 3 and 4.
	''' </summary>
	Enum eMode
		ListeFichesImmo = 1			' Liste des fiches immo avec une ligne par fiche
		EcrituresRefuseesImportation	' Ecritures refusées à l'importation
		MotifsDeRefusImportation	' Motifs de refus par type d'erreur
        EditionDesFichesImmo        ' Edition d'une fiche immo
    End enum
	'----------------------------------------------------------------------- MEMBRES PRIVES
	Private m_mode As eMode
	''' <summary>
	''' Only read by the two rejected-entry modes; each print run gets its own copy.
	''' </summary>
	Private m_ecrRefusees As DataTable = Nothing
#End Region

#Region " Code généré par le Concepteur Windows Form "

	Public Sub New(Mode As eMode, Optional EcrituresRefusees As DataTable = Nothing)
		MyBase.New()

		'Cet appel est requis par le Concepteur Windows Form.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call.
		m_mode = Mode
		m_ecrRefusees = EcrituresRefusees
	End Sub

#End Region

#Region "Form"
	'---------------------------------------------------------------------- Form::Form_Load
	Private Sub frmEdition_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
		InitialiserModele(ToolTip1, HelpProvider1)

        OutilsEcran.ChangerLook(Me)
        OutilsEcran.ChangerTaille(Me)

        ' Lets the Escape key trigger the exit button and close the form.
        CancelButton = CtrlExit1.btnExit

		' Each mode gets its own title resource, but the two import modes share the same help
		' keyword.
		Select Case m_mode
            Case eMode.ListeFichesImmo
                OutilsEcran.ChangerTitre(Me, "Titre00087")
                HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Aide00009"))
            Case eMode.EcrituresRefuseesImportation
                OutilsEcran.ChangerTitre(Me, "Titre00088")
                HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Aide00010"))
            Case eMode.MotifsDeRefusImportation
                OutilsEcran.ChangerTitre(Me, "Titre00089")
                HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Aide00010"))
            Case eMode.EditionDesFichesImmo
                OutilsEcran.ChangerTitre(Me, "Titre00148")
                HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Aide00030"))
        End Select
    End Sub
    '-------------------------------------------------------------- Form::Form_KeyDown
    Private Sub frmEdition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub
    '-------------------------------------------------------------- Form::Form_KeyPress
    Private Sub frmEdition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub
#End Region

#Region "Tooltip"
	'---------------------------------------------------- frmEdition::tooltipActivationChange
	Private Sub frmEdition_agTooltipActivationChange(Etat As Boolean) Handles Me.agTooltipActivationChange
		' Each child control holds its own ToolTip, so the form-wide on/off state has to be pushed
		' to each one.
		CtrlExit1.ToolTip1.Active = Etat
		CtrlDeuxBoutons1.ToolTip1.Active = Etat
		ToolTip1.Active = Etat
	End Sub
#End Region

#Region "CtrlExit"
	'---------------------------------------------------------------------- CtrlExit1::agClick
	Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ' Fermer le formulaire
        Me.Close()
	End Sub
#End Region

#Region "CtrlDeuxBoutons"
	' - Bouton Prévisualiser
	Private Sub CtrlDeuxBoutons1_agBouton1Click() Handles CtrlDeuxBoutons1.agBouton1Click
        ' Both buttons share one routine; only the output mode differs.
        Impression(OutilsReport.eModeImpression.Apercu)
	End Sub
	'------------------------------------------------------- CtrlDeuxBoutons1::btnImprimer
	Private Sub CtrlDeuxBoutons1_agBouton2Click() Handles CtrlDeuxBoutons1.agBouton2Click
		Impression(OutilsReport.eModeImpression.Impression)
	End Sub
	'-----------------------------------------------------------------frmEdition::Impression
	Private Sub Impression(mode As OutilsReport.eModeImpression)
		Select Case m_mode
            Case eMode.ListeFichesImmo
                ' Impression de la liste des fiches immo
                With New frmListeFichesImmo(mode, Me)
                    ' The report form shows nothing when it finds no records. Dispose runs in both
                    ' cases, because a form shown with ShowDialog is not disposed when it closes.
                    If Not .NoRecord Then .ShowDialog()
                    .Dispose()
                End With
            Case eMode.EcrituresRefuseesImportation
                ' Impression des écritures refusées à l'importation
                With New frmEditionEcrituresRefuseesImportation(mode, Me, m_ecrRefusees.Copy())
                    If Not .NoRecord Then .ShowDialog()
                    .Dispose()
                End With
            Case eMode.MotifsDeRefusImportation
                ' Impression des motifs de refus à l'importation
                With New frmEditionMotifsImportation(mode, Me, m_ecrRefusees.Copy())
                    If Not .NoRecord Then .ShowDialog()
                    .Dispose()
                End With
            Case eMode.EditionDesFichesImmo
                ' Impression des fiches immo
                With New frmFicheImmo(mode, Me, New Date(Params.iUtilisateur.ExerciceEC, 1, 1), 0)
                    If Not .NoRecord Then .ShowDialog()
                    .Dispose()
                End With
        End Select
	End Sub
#End Region

End Class
