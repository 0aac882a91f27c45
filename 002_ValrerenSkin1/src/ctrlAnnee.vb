Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Choix d'une année : l'exercice en cours jusqu'à l'année en cours (l'exercice consulté en mode archive), et
''' avec ModeExercicesArchivesAnneeEnCours les exercices archivés en plus.
''' </summary>
Public Class ctrlAnnee

    Public Enum eMODE
        ModeExerciceEnCoursAnneeEnCours
        ModeExercicesArchivesAnneeEnCours
    End Enum

    Private m_mode As eMODE = eMODE.ModeExerciceEnCoursAnneeEnCours
    Private m_annee As Integer
    Private m_valeurinitiale As Integer

    Public Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean)
    Public Event agChange()

    ''' <summary>
    ''' L'année choisie ; une année posée par le code devient la référence.
    ''' </summary>
    Public Property agValue() As Integer
        Get
            Return m_annee
        End Get
        Set(ByVal Value As Integer)
            If cbAnnee.Items.Count = 0 Then RemplirListe()
            m_annee = Value
            m_valeurinitiale = Value
            cbAnnee.SelectedIndex = cbAnnee.Items.IndexOf(CStr(Value))
        End Set
    End Property

    ''' <summary>
    ''' Le 1er janvier de l'année choisie.
    ''' </summary>
    Public Property agDateValue() As Date
        Get
            If m_annee < 1 Then Return Nothing
            Return New Date(m_annee, 1, 1)
        End Get
        Set(ByVal Value As Date)
            agValue = Value.Year
        End Set
    End Property

    ''' <summary>
    ''' Le 1er janvier de la première année de la liste.
    ''' </summary>
    Public ReadOnly Property agDateMinimum() As Date
        Get
            If cbAnnee.Items.Count = 0 Then RemplirListe()
            Return New Date(CInt(cbAnnee.Items(cbAnnee.Items.Count - 1)), 1, 1)
        End Get
    End Property

    ''' <summary>
    ''' Le 31 décembre de la dernière année de la liste.
    ''' </summary>
    Public ReadOnly Property agDateMaximum() As Date
        Get
            If cbAnnee.Items.Count = 0 Then RemplirListe()
            Return New Date(CInt(cbAnnee.Items(0)), 12, 31)
        End Get
    End Property

    Public Property agMode() As eMODE
        Get
            Return m_mode
        End Get
        Set(ByVal Value As eMODE)
            m_mode = Value
            RemplirListe()
        End Set
    End Property

    ''' <summary>
    ''' Les années proposées, de la plus récente à la plus ancienne.
    ''' </summary>
    Private Sub RemplirListe()
        Dim annees As New List(Of Integer)
        With Params.iUtilisateur
            If .ModeArchive And m_mode = eMODE.ModeExerciceEnCoursAnneeEnCours Then
                annees.Add(.ExerciceArchiveEC)
            Else
                For a As Integer = .ExerciceEC To Math.Max(.ExerciceEC, Now.Year)
                    annees.Add(a)
                Next
                If m_mode = eMODE.ModeExercicesArchivesAnneeEnCours Then
                    For Each a As String In .ExercicesArchives
                        If Not annees.Contains(CInt(a)) Then annees.Add(CInt(a))
                    Next
                End If
            End If
        End With
        annees.Sort()
        annees.Reverse()
        cbAnnee.Items.Clear()
        For Each a As Integer In annees
            cbAnnee.Items.Add(CStr(a))
        Next
        cbAnnee.SelectedIndex = cbAnnee.Items.IndexOf(CStr(m_annee))
    End Sub

    Private Sub cbAnnee_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbAnnee.SelectedIndexChanged
        If cbAnnee.SelectedIndex < 0 Then Exit Sub
        If CInt(cbAnnee.SelectedItem) = m_annee Then Exit Sub
        m_annee = CInt(cbAnnee.SelectedItem)
        RaiseEvent agChange()
    End Sub

    Private Sub ctrlAnnee_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        m_valeurinitiale = m_annee
    End Sub

    Private Sub ctrlAnnee_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
        RaiseEvent agSaisieTerminee(Me, "", m_valeurinitiale <> m_annee)
        m_valeurinitiale = m_annee
    End Sub

    Private Sub ctrlAnnee_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ChangerLookTooltip(ToolTip1)
    End Sub

End Class
