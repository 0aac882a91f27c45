' Runs the closing of the current fiscal year (iUtilisateur.ExerciceEC) as a five-page wizard. The
' pages are panels stacked in one place, and AfficherPage shows one at a time according to m_page.
' The pages collect confirmations, a per-account choice of whether unpointed entries are carried
' over, whether to archive, and whether frmSauvegarde runs first. btnCloture_Click then runs the
' closing steps in a fixed order: it inserts closing entries dated m_datefin and tagged with
' m_reference, computes m_soldes, m_modereglement and m_soldeComptesPatrim, writes them back,
' advances the year, copies unpointed entries to AGFRAP and deletes AGFECR entries up to
' m_datefin. Because m_datefin is fixed at construction, steps run after the year counter is
' incremented still target the year being closed.
Imports OleDb
Imports Valreren.Kernel
Imports Valreren.Report
Public Class frmCloture
    Inherits modTooltipAide

    ''' <summary>
    ''' Current wizard page, from 1 to 5; only the Previous and Next buttons change it, and both
    ''' skip page 3 when m_nbNPtot is 0.
    ''' </summary>
    Private m_page As Integer = 1
    ''' <summary>
    ''' Unpointed entry count per treasury account, indexed by the row position counted in
    ''' AfficherNonPointees (only accounts with NoCompte below 8 take a slot), eight slots 0 to 7.
    ''' </summary>
    Private m_nbNP() As Integer = New Integer(7) {}
    ''' <summary>
    ''' Total returned by CalculerNbreNonPointees; when it is 0 there is nothing to carry over and
    ''' page 3 is skipped in both directions.
    ''' </summary>
    Private m_nbNPtot As Integer
    ''' <summary>
    ''' Resource text written into REF of every entry the closing inserts; EditerJournalCloture
    ''' selects the closing journal by this value.
    ''' </summary>
    Private m_reference As String = Ressources.LireChaine("Lib00116", False)
    ''' <summary>
    ''' One running balance per CTP code '0' to '9', summed in CalculDesSoldes and read by
    ''' MiseAJourDesSoldes; slots 5 and 9 are set back to 0 once their regularisation entries are
    ''' written.
    ''' </summary>
    Private m_soldes() As Double = New Double(9) {}
    ''' <summary>
    ''' 31 December of the year current when the form is built; every query and delete of the
    ''' closing filters on DAT &lt;= m_datefin, and it is not recomputed when
    ''' ModifierDateDebutExercice increments ExerciceEC.
    ''' </summary>
    Private m_datefin As Date = New Date(iUtilisateur.ExerciceEC, 12, 31)

    ''' <summary>
    ''' CTP digits, in ascending order, that had at least one entry with empty TIE, e.g. "0159";
    ''' MiseAJourDesSoldes walks these digits, and an empty string makes the closing only advance
    ''' the fiscal year.
    ''' </summary>
    Private m_modereglement As String = ""
    ''' <summary>
    ''' Year result built by CalculResultat, written as a closing entry when it rounds to a non-zero
    ''' cent amount.
    ''' </summary>
    Private m_resultat As Double = 0
    ''' <summary>
    ''' Patrimonial accounts (CODE, SOLDINI) whose SOLDINI is raised in memory to the closing
    ''' balance, then written back as opening balance after the entries are deleted.
    ''' </summary>
    Private m_soldeComptesPatrim As DataTable

    ''' <summary>
    ''' Computes the unpointed counts once, so that Load can fill page 3 and the navigation buttons
    ''' know whether to skip it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.Height = 382
        Me.Width = 453
        ' Every page panel is moved onto MyPanel1's position, so switching Visible in AfficherPage
        ' shows each page in the same place.
        Me.MyPanel2.Top = Me.MyPanel1.Top
        Me.MyPanel3.Top = Me.MyPanel1.Top
        Me.MyPanel4.Top = Me.MyPanel1.Top
        Me.MyPanel5.Top = Me.MyPanel1.Top
        Me.MyPanel2.Left = Me.MyPanel1.Left
        Me.MyPanel3.Left = Me.MyPanel1.Left
        Me.MyPanel4.Left = Me.MyPanel1.Left
        Me.MyPanel5.Left = Me.MyPanel1.Left

        Me.lblExercice.Text &= iUtilisateur.ExerciceEC

        'Calculer le nombre de non pointées par compte de trésorerie
        m_nbNPtot = CalculerNbreNonPointees(m_nbNP, Nothing)
    End Sub

    ''' <summary>
    ''' Follows the inherited tooltip activation event, turning ToolTip1 on or off with it.
    ''' </summary>
    Private Sub frmCloture_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
    End Sub

    ''' <summary>
    ''' Key handling is delegated to the shared OutilsEcran routines, as is KeyPress below.
    ''' </summary>
    Private Sub frmCloture_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmCloture_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' Applies the shared look and makes btnAnnuler the Cancel button, so Escape closes without
    ''' closing the year. It then fills page 3 and the archive choice before the first AfficherPage.
    ''' </summary>
    Private Sub frmCloture_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.InitialiserModele(Me.ToolTip1, Me.HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)
        Me.CancelButton = btnAnnuler
        ChangerTitre(Me, "Titre00072", "")

        ' The page 2 confirmations and the page 5 choices all redraw the page on click, because
        ' AfficherPage decides from them whether Next and btnCloture are enabled.
        AddHandler rb1o.Click, AddressOf rbClick
        AddHandler rb2o.Click, AddressOf rbClick
        AddHandler rb3o.Click, AddressOf rbClick
        AddHandler rb4o.Click, AddressOf rbClick
        AddHandler rb5o.Click, AddressOf rbClick
        AddHandler rb1n.Click, AddressOf rbClick
        AddHandler rb2n.Click, AddressOf rbClick
        AddHandler rb3n.Click, AddressOf rbClick
        AddHandler rb4n.Click, AddressOf rbClick
        AddHandler rb5n.Click, AddressOf rbClick
        AddHandler rbbako.Click, AddressOf rbClick
        AddHandler rbbakn.Click, AddressOf rbClick

        AfficherNonPointees()
        AfficherArchivage()
        AfficherPage()
    End Sub

    ''' <summary>
    ''' User number 0 cannot choose archiving: the panel is locked with arcn checked, and
    ''' btnCloture_Click also checks Numero &lt;&gt; 0 before archiving.
    ''' </summary>
    Private Sub AfficherArchivage()
        If iUtilisateur.Numero = 0 Then
            pnlarc.Enabled = False
            arcn.Checked = True
        Else
            pnlarc.Enabled = True
            arcn.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Fills page 3 with one row per treasury account of NoCompte below 8 and preselects whether
    ''' its unpointed entries are carried over. Row controls are found by name from a position
    ''' counter i (ctp, np, pnlctp, rbRAP…o, rbRAP…n). The panel must therefore hold those controls
    ''' for every position reached, or indexing the empty Find result throws.
    ''' </summary>
    Private Sub AfficherNonPointees()
        'Récupérer le "Nombre de non pointées par défaut sur l'état de rapprochement"
        Dim nbNpDefaut As Integer = CInt(Val(Params.LireParametre(iUtilisateur.Base, "AGFSYS6", "VAF", "DEFAUTNBRERAP")))
        ' Val returns 0 for a missing or non-numeric parameter, so both cases fall back to a
        ' threshold of 20.
        If nbNpDefaut = 0 Then nbNpDefaut = 20

        'Afficher le nombre de non pointées par compte de trésorerie
        Dim i As Integer = 0
        Dim c As Params.CompteTresorerie
        For Each c In iCompta.ComptesTresorerie
            ' i counts only accounts passing this test, so it is the row position, not NoCompte.
            ' CopierEcrituresDansRAP repeats this enumeration and uses i both as row and as CTP
            ' value, so the two loops must stay in step.
            If c.NoCompte < 8 Then
                Dim ctpLibelle As Label = MyPanel3.Controls.Find("ctp" & i, True)(0)
                Dim ctpNp As Label = MyPanel3.Controls.Find("np" & i, True)(0)
                Dim ctpPanel As Panel = MyPanel3.Controls.Find("pnlctp" & i, True)(0)
                ctpLibelle.Text = i & " " & c.Libelle
                ' An account with a blank label shows no count and is forced to its rbRAP…n
                ' button.
                If c.Libelle.Trim = "" Then
                    ctpNp.Visible = False
                    ctpPanel.Visible = False
                    Dim rb As myRadioButton = MyPanel3.Controls.Find("rbRAP" & i & "n", True)(0)
                    rb.Checked = True
                Else
                    ' An account with nothing unpointed hides its choice panel and is set to
                    ' rbRAP…n, so nothing is copied for it.
                    If m_nbNP(i) = 0 Then
                        ctpPanel.Visible = False
                        Dim rb As myRadioButton = MyPanel3.Controls.Find("rbRAP" & i & "n", True)(0)
                        rb.Checked = True
                    Else
                        ctpNp.Text = NombrePourAffichage(m_nbNP(i), "# ### ##0")
                        Dim rb As myRadioButton
                        ' With the default threshold of 20, an account with 15 unpointed entries
                        ' is preselected on rbRAP…o and one with 35 on rbRAP…n; the user can
                        ' change either.
                        If m_nbNP(i) <= nbNpDefaut Then
                            rb = MyPanel3.Controls.Find("rbRAP" & i & "o", True)(0)
                        Else
                            rb = MyPanel3.Controls.Find("rbRAP" & i & "n", True)(0)
                        End If
                        rb.Checked = True
                    End If
                End If
                i = i + 1
            End If
        Next
    End Sub

    Private Sub rbClick(ByVal sender As Object, ByVal e As EventArgs)
        AfficherPage()
    End Sub

    ''' <summary>
    ''' Shows only the panel of m_page. Previous is enabled from page 2 on, and Next is hidden on
    ''' page 5; on page 2, Next stays disabled until all of rb1o to rb5o are checked.
    ''' </summary>
    Private Sub AfficherPage()
        Me.MyPanel1.Visible = m_page = 1
        Me.MyPanel2.Visible = m_page = 2
        Me.MyPanel3.Visible = m_page = 3
        Me.MyPanel4.Visible = m_page = 4
        Me.MyPanel5.Visible = m_page = 5
        btnPrec.Enabled = m_page > 1
        btnSuiv.Visible = m_page <> 5
        If m_page = 2 Then
            btnSuiv.Enabled = rb1o.Checked And rb2o.Checked And rb3o.Checked And rb4o.Checked And rb5o.Checked
        Else
            btnSuiv.Enabled = m_page < 5
        End If
        btnCloture.Visible = m_page = 5
        ' The closing button is usable only on page 5, once one of rbbako or rbbakn is checked.
        btnCloture.Enabled = m_page = 5 And (rbbako.Checked Or rbbakn.Checked)

        Select Case m_page
            Case 1
                ChangerTitre(Me, "Titre00122", "")
            Case 2
                ChangerTitre(Me, "Titre00123", "")
            Case 3
                ChangerTitre(Me, "Titre00124", "")
            Case 4
                ChangerTitre(Me, "Titre00125", "")
            Case 5
                ChangerTitre(Me, "Titre00126", "")
        End Select
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Going back from page 4 lands on page 2 when no account has unpointed entries, mirroring
    ''' btnSuiv_Click.
    ''' </summary>
    Private Sub btnPrec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrec.Click
        m_page -= 1

        ' Si les non pointées sont inexistantes pour tous les comptes de trésorerie, sauter la page 3
        If m_page = 3 And m_nbNPtot = 0 Then
            m_page = 2
        End If

        AfficherPage()
    End Sub

    ''' <summary>
    ''' From page 2, Next lands on page 4 when m_nbNPtot is 0; after redrawing, focus goes to a
    ''' radio button of the new page.
    ''' </summary>
    Private Sub btnSuiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuiv.Click
        m_page += 1

        ' Si les non pointées sont inexistantes pour tous les comptes de trésorerie, sauter la page 3
        If m_page = 3 And m_nbNPtot = 0 Then
            m_page = 4
        End If

        AfficherPage()
        ' Sélectionner un radiobutton pour rendre actif le bouton "Modifier"
        Dim radiobutton As myRadioButton = Nothing
        If m_page = 2 Then
            radiobutton = rb1o
        End If
        If m_page = 3 Then
            radiobutton = rbRAP0o
        End If
        If m_page = 4 Then
            radiobutton = arco
        End If
        If m_page = 5 Then
            radiobutton = rbbakn
        End If
        ' AutoCheck is off while focus moves, so entering the radio button does not check it and
        ' pre-answer the page. It is then restored and made reachable with Tab.
        If Not IsNothing(radiobutton) Then
            radiobutton.AutoCheck = False
            Me.ActiveControl = radiobutton
            radiobutton.AutoCheck = True
            radiobutton.TabStop = True
        End If
    End Sub

    Private Sub rbCompleter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AfficherPage()
    End Sub

    Private Sub rbRemplacer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AfficherPage()
    End Sub

    ''' <summary>
    ''' A right-click on rb1o answers every page at once: rb1o to rb5o, arco and rbbakn are checked,
    ''' then the redraw enables Next and btnCloture accordingly.
    ''' </summary>
    Private Sub rb1o_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rb1o.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            rb1o.Checked = True
            rb2o.Checked = True
            rb3o.Checked = True
            rb4o.Checked = True
            rb5o.Checked = True
            rbbakn.Checked = True
            arco.Checked = True
            AfficherPage()
        End If
    End Sub

    ''' <summary>
    ''' Offsets the two internal-transfer accounts up to m_datefin. The D total and the non-D total
    ''' are summed over both accounts, and the smaller of the two is reversed on each side.
    ''' </summary>
    Private Sub RegularisationVirementsInternes()
        Dim drd, drr, dr As Double

        drd = Valreren.Kernel.OutilsConv.DBnullDonneDoubleZero(Valreren.Kernel.OutilsBD.LireElement("SELECT SUM(MTE) AS SUMD FROM agfecr where (DAT <= " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ") AND (CPT = '" & iCompta.DefVirInterneRetrait & "' or CPT = '" & iCompta.DefVirInterneApport & "') AND (TYP = 'D')", iUtilisateur.Base, Nothing))

        drr = Valreren.Kernel.OutilsConv.DBnullDonneDoubleZero(Valreren.Kernel.OutilsBD.LireElement("SELECT SUM(MTE) AS SUMR FROM agfecr where (DAT <= " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ") AND (CPT = '" & iCompta.DefVirInterneRetrait & "' or CPT = '" & iCompta.DefVirInterneApport & "') AND (TYP <> 'D')", iUtilisateur.Base, Nothing))

        ' Example: D entries of 1200 and other entries of 800 give dr = 800. Two entries of -800
        ' are then written on CTP '9': one typed 'D' on DefVirInterneRetrait and one typed 'R' on
        ' DefVirInterneApport.
        dr = Math.Min(drd, drr)

        If Valreren.Kernel.OutilsCompta.Arrondi(dr, 2) <> 0 Then
            Try
                ' Date, rubric, CTP and amount are placed in the SQL text, and the four ? marks
                ' take lib, cpt, pnt, ref. OleDb binds ? by position, not by parameter name, so
                ' the AddWithValue calls must keep this order.
                Dim insert1 As String = "INSERT INTO AGFECR (dat,rub,ctp,mte,pct,lib,typ,cpt,coe,mon,pnt,ref,act,aut,tie,fla) " & _
                    "VALUES  (" & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ",'61','9'," & _
                    Valreren.Kernel.OutilsConv.Montant2MontantSQL(-dr) & ",0,?,'D',?,1,2,?,?,'',0,'','')"

                Dim commandinsert1 As New OleDbCommand(insert1, iUtilisateur.Base)
                commandinsert1.Parameters.AddWithValue("@lib", Valreren.Kernel.Ressources.LireChaine("Lib00117", False) & iUtilisateur.ExerciceEC)
                commandinsert1.Parameters.AddWithValue("@cpt", CStr(iCompta.DefVirInterneRetrait))
                commandinsert1.Parameters.AddWithValue("@pnt", CStr(iCompta.CaracterePointage))
                commandinsert1.Parameters.AddWithValue("@ref", m_reference)
                commandinsert1.ExecuteNonQuery()

                Dim insert1c As String = "INSERT INTO AGFECR (dat,rub,ctp,mte,pct,lib,typ,cpt,coe,mon,pnt,ref,act,aut,tie,fla) " & _
                    "VALUES  (" & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ",'71','9'," & _
                    Valreren.Kernel.OutilsConv.Montant2MontantSQL(-dr) & ",0,?,'R',?,1,2,?,?,'',0,'','')"

                Dim commandinsert1c As New OleDbCommand(insert1c, iUtilisateur.Base)
                commandinsert1c.Parameters.AddWithValue("@lib", Valreren.Kernel.Ressources.LireChaine("Lib00117", False) & iUtilisateur.ExerciceEC)
                commandinsert1c.Parameters.AddWithValue("@cpt", CStr(iCompta.DefVirInterneApport))
                commandinsert1c.Parameters.AddWithValue("@pnt", CStr(iCompta.CaracterePointage))
                commandinsert1c.Parameters.AddWithValue("@ref", m_reference)
                commandinsert1c.ExecuteNonQuery()
            Catch ex As Exception
                AfficherException(ex, "", "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' For each CTP code 0 to 9, sums the entries up to m_datefin with empty TIE into m_soldes and
    ''' records the codes found in m_modereglement. It then writes regularisation entries for codes
    ''' 5 and 9. It runs after RegularisationVirementsInternes, so the CTP '9' entries that step
    ''' wrote with empty TIE are included.
    ''' </summary>
    Private Sub CalculDesSoldes()
        Dim i As Integer
        Dim dr As OleDbDataAdapter
        Dim dt As DataTable
        Dim repart As Boolean

        'Calcul des soldes initiaux par mode de règlement
        For Each i In m_soldes
            i = 0
        Next

        m_modereglement = ""

        For i = 0 To 9
            dr = New OleDbDataAdapter("select TIE,MTE,MON,TYP from AGFECR where CTP = '" & i & "' and DAT <= " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin), iUtilisateur.Base)
            dt = New DataTable
            dr.Fill(dt)

            ' repart marks the first matching row of this code, so the digit is appended only
            ' once.
            repart = False

            'Calculs pour chaque mode de règlement
            For Each r As DataRow In dt.Rows
                If DBnullDonneVide(r("TIE")) = "" Then
                    If repart = False Then
                        m_modereglement &= i.ToString
                    End If

                    repart = True
                    ' D amounts count negative and MON = 1 amounts are converted with
                    ' Francs2Euros. These changes stay in the in-memory table, which is never
                    ' saved. Example: on CTP 5, R 100 and D 30 give m_soldes(5) = 70.
                    If r("TYP") = "D" Then r("MTE") *= -1
                    If r("MON") = 1 Then r("MTE") = Valreren.Kernel.OutilsCompta.Francs2Euros(r("MTE"))
                    m_soldes(i) += r("MTE")
                End If
            Next
        Next


        'Regularisation
        Try
            ' A positive code 5 balance becomes a D entry of that amount on DefExploitantRetrait,
            ' and a negative one becomes an R entry of its opposite on DefExploitantApport. With
            ' the 70 above, a D entry of 70 under rubric '60' is inserted; code 9 follows the same
            ' pattern below.
            If m_soldes(5) > 0 Then
                Dim insert1 As String = "INSERT INTO AGFECR (dat,rub,ctp,mte,pct,lib,typ,cpt,coe,mon,pnt,ref,act,aut,tie,fla) " & _
                                         "VALUES  (" & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ",'60','5'," & _
                                         Valreren.Kernel.OutilsConv.Montant2MontantSQL(m_soldes(5)) & ",0,?,'D',?,1,2,?,?,'',0,'','')"
                Dim commandinsert1 As New OleDbCommand(insert1, iUtilisateur.Base)
                commandinsert1.Parameters.AddWithValue("@lib", Valreren.Kernel.Ressources.LireChaine("Lib00118", False) & iUtilisateur.ExerciceEC)
                commandinsert1.Parameters.AddWithValue("@cpt", CStr(iCompta.DefExploitantRetrait))
                commandinsert1.Parameters.AddWithValue("@pnt", CStr(iCompta.CaracterePointage))
                commandinsert1.Parameters.AddWithValue("@ref", m_reference)
                commandinsert1.ExecuteNonQuery()
            End If
            If m_soldes(5) < 0 Then
                Dim insert2 As String = "INSERT INTO AGFECR (dat,rub,ctp,mte,pct,lib,typ,cpt,coe,mon,pnt,ref,act,aut,tie,fla) " & _
                                         "VALUES  (" & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ",'70','5'," & _
                                         Valreren.Kernel.OutilsConv.Montant2MontantSQL(-m_soldes(5)) & ",0,?,'R',?,1,2,?,?,'',0,'','')"
                Dim commandinsert2 As New OleDbCommand(insert2, iUtilisateur.Base)
                commandinsert2.Parameters.AddWithValue("@lib", Valreren.Kernel.Ressources.LireChaine("Lib00119", False) & iUtilisateur.ExerciceEC)
                commandinsert2.Parameters.AddWithValue("@cpt", CStr(iCompta.DefExploitantApport))
                commandinsert2.Parameters.AddWithValue("@pnt", CStr(iCompta.CaracterePointage))
                commandinsert2.Parameters.AddWithValue("@ref", m_reference)
                commandinsert2.ExecuteNonQuery()
            End If
            ' Zeroed so that MiseAJourDesSoldes adds nothing for code 5; code 9 is zeroed the same
            ' way below.
            m_soldes(5) = 0
            If m_soldes(9) > 0 Then
                Dim insert3 As String = "INSERT INTO AGFECR (dat,rub,ctp,mte,pct,lib,typ,cpt,coe,mon,pnt,ref,act,aut,tie,fla) " & _
                                        "VALUES  (" & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ",'60','9'," & _
                                        Valreren.Kernel.OutilsConv.Montant2MontantSQL(m_soldes(9)) & ",0,?,'D',?,1,2,?,?,'',0,'','')"
                Dim commandinsert3 As New OleDbCommand(insert3, iUtilisateur.Base)
                commandinsert3.Parameters.AddWithValue("@lib", Valreren.Kernel.Ressources.LireChaine("Lib00120", False) & iUtilisateur.ExerciceEC)
                commandinsert3.Parameters.AddWithValue("@cpt", CStr(iCompta.DefExploitantRetrait))
                commandinsert3.Parameters.AddWithValue("@pnt", CStr(iCompta.CaracterePointage))
                commandinsert3.Parameters.AddWithValue("@ref", m_reference)
                commandinsert3.ExecuteNonQuery()
            End If
            If m_soldes(9) < 0 Then
                Dim insert4 As String = "INSERT INTO AGFECR (dat,rub,ctp,mte,pct,lib,typ,cpt,coe,mon,pnt,ref,act,aut,tie,fla) " & _
                                        "VALUES  (" & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ",'70','9'," & _
                                        Valreren.Kernel.OutilsConv.Montant2MontantSQL(-m_soldes(9)) & ",0,?,'R',?,1,2,?,?,'',0,'','')"
                Dim commandinsert4 As New OleDbCommand(insert4, iUtilisateur.Base)
                commandinsert4.Parameters.AddWithValue("@lib", Valreren.Kernel.Ressources.LireChaine("Lib00121", False) & iUtilisateur.ExerciceEC)
                commandinsert4.Parameters.AddWithValue("@cpt", CStr(iCompta.DefExploitantApport))
                commandinsert4.Parameters.AddWithValue("@pnt", CStr(iCompta.CaracterePointage))
                commandinsert4.Parameters.AddWithValue("@ref", m_reference)
                commandinsert4.ExecuteNonQuery()
            End If
            m_soldes(9) = 0
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the year result from non-patrimonial accounts and adjusts it by the
    ''' DefExploitantApport and DefExploitantRetrait totals. It then writes closing entries for
    ''' those totals and for the result. It runs after CalculDesSoldes, so the entries that step
    ''' wrote on those two accounts are part of the totals.
    ''' </summary>
    Private Sub CalculResultat()
        Dim placardRecettes, placardDepenses As Double
        m_resultat = 0

        Try
            Dim mtt As Double = 0
            ' Reads only entries with empty or null TIE whose account has PATRIM false in AGFPLC.
            Dim curcode As String = "SELECT agfecr.MON, agfecr.MTE, agfplc.PATRIM, agfecr.CPT, agfecr.TYP, agfplc.LIBELLE, agfecr.TIE FROM (agfecr INNER JOIN agfplc ON agfecr.CPT = agfplc.CODE) WHERE (agfplc.PATRIM = false) AND (agfecr.TIE = '' or agfecr.TIE IS NULL) and DAT <= " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin)
            Dim commandcurcode As New OleDbCommand(curcode, iUtilisateur.Base)
            Using readercurcode As OleDbDataReader = commandcurcode.ExecuteReader
                While readercurcode.Read()
                    ' IIf evaluates both branches, so Francs2Euros is called on every row, but
                    ' only MON = 1 rows keep the converted value; D counts negative, any other TYP
                    ' positive.
                    mtt = IIf(readercurcode("MON") = 1,
                                    Valreren.Kernel.OutilsCompta.Francs2Euros(readercurcode("MTE")), readercurcode("MTE"))

                    m_resultat += mtt * IIf(readercurcode("TYP") = "D", -1, 1)
                End While
            End Using

            'Récupérer solde des comptes "Placard"
            'Placard de dépenses
            placardDepenses = Valreren.Kernel.OutilsConv.DBnullDonneDoubleZero(Valreren.Kernel.OutilsBD.LireElement("SELECT SUM(MTE) AS SUMD FROM agfecr where (DAT <= " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ") AND (CPT = '" & iCompta.DefExploitantApport & "' or CPT = '" & iCompta.DefExploitantRetrait & "') AND (TYP = 'D')", iUtilisateur.Base, Nothing))

            'Placard de recettes
            placardRecettes = Valreren.Kernel.OutilsConv.DBnullDonneDoubleZero(Valreren.Kernel.OutilsBD.LireElement("SELECT SUM(MTE) AS SUMR FROM agfecr where (DAT <= " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ") AND (CPT = '" & iCompta.DefExploitantApport & "' or CPT = '" & iCompta.DefExploitantRetrait & "') AND (TYP <> 'D')", iUtilisateur.Base, Nothing))

            ' Example: non-patrimonial R 5000 and D 3000 give 2000. With D 400 and other entries
            ' of 100 on the two accounts, the result is 2000 - 400 + 100 = 1700.
            m_resultat = m_resultat - placardDepenses + placardRecettes

            ' Clôture Dépenses si dépenses existent sur le placard ou si le résultat est négatif
            ' Clôture Recettes si recettes existent sur le placard ou si le résultat est positif
            'regularisation Dépenses 
            If Valreren.Kernel.OutilsCompta.Arrondi(placardDepenses, 2) <> 0 Then
                Dim insert1 As String = "INSERT INTO AGFECR (dat,rub,ctp,mte,pct,lib,typ,cpt,coe,mon,pnt,ref,act,aut,tie,fla) " & _
                                        "VALUES  (" & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ",'60','9'," & _
                                        Valreren.Kernel.OutilsConv.Montant2MontantSQL(-placardDepenses) & ",0,?,'D',?,1,2,?,?,'',0,'','')"
                Dim commandinsert1 As New OleDb.OleDbCommand(insert1, iUtilisateur.Base)
                commandinsert1.Parameters.AddWithValue("@lib", Valreren.Kernel.Ressources.LireChaine("Lib00122", False) & iUtilisateur.ExerciceEC)
                commandinsert1.Parameters.AddWithValue("@cpt", CStr(iCompta.DefExploitantRetrait))
                commandinsert1.Parameters.AddWithValue("@pnt", CStr(iCompta.CaracterePointage))
                commandinsert1.Parameters.AddWithValue("@ref", m_reference)
                commandinsert1.ExecuteNonQuery()
            End If

            'regularisation Recettes
            If Valreren.Kernel.OutilsCompta.Arrondi(placardRecettes, 2) <> 0 Then
                Dim insert1c As String = "INSERT INTO AGFECR (dat,rub,ctp,mte,pct,lib,typ,cpt,coe,mon,pnt,ref,act,aut,tie,fla) " & _
                                        "VALUES  (" & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ",'70','9'," & _
                                        Valreren.Kernel.OutilsConv.Montant2MontantSQL(-placardRecettes) & ",0,?,'R',?,1,2,?,?,'',0,'','')"
                Dim commandinsert1c As New OleDb.OleDbCommand(insert1c, iUtilisateur.Base)
                commandinsert1c.Parameters.AddWithValue("@lib", Valreren.Kernel.Ressources.LireChaine("Lib00123", False) & iUtilisateur.ExerciceEC)
                commandinsert1c.Parameters.AddWithValue("@cpt", CStr(iCompta.DefExploitantApport))
                commandinsert1c.Parameters.AddWithValue("@pnt", CStr(iCompta.CaracterePointage))
                commandinsert1c.Parameters.AddWithValue("@ref", m_reference)
                commandinsert1c.ExecuteNonQuery()
            End If

            ' Clôture du résultat
            If Valreren.Kernel.OutilsCompta.Arrondi(m_resultat, 2) <> 0 Then
                Dim insert1e As String = "INSERT INTO AGFECR (dat,rub,ctp,mte,pct,lib,typ,cpt,coe,mon,pnt,ref,act,aut,tie,fla) " & _
                                        "VALUES  (" & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ",'70','9'," & _
                                        Valreren.Kernel.OutilsConv.Montant2MontantSQL(Valreren.Kernel.OutilsCompta.Arrondi(m_resultat, 2)) & ",0,?,'R',?,1,2,?,?,'',0,'','')"
                Dim commandinsert1e As New OleDb.OleDbCommand(insert1e, iUtilisateur.Base)
                commandinsert1e.Parameters.AddWithValue("@lib", Valreren.Kernel.Ressources.LireChaine("Lib00124", False) & iUtilisateur.ExerciceEC)
                commandinsert1e.Parameters.AddWithValue("@cpt", CStr(iCompta.CompteExploitant))
                commandinsert1e.Parameters.AddWithValue("@pnt", CStr(iCompta.CaracterePointage))
                commandinsert1e.Parameters.AddWithValue("@ref", m_reference)
                commandinsert1e.ExecuteNonQuery()
            End If

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Starting from each patrimonial account's SOLDINI, adds every entry of that account up to
    ''' m_datefin, converting MON = 1 amounts; each stored MTE is added as it is, whatever its TYP.
    ''' It runs after the closing inserts and before the delete, so the table holds the balances
    ''' later written as opening balances.
    ''' </summary>
    Private Sub CalculSoldeComptesPatrimoniaux()
        'Récupérer codes comptes patrimoniaux
        Dim adaptercode As New OleDbDataAdapter("select code, soldini from agfplc where patrim = true order by code", iUtilisateur.Base)
        m_soldeComptesPatrim = New DataTable
        adaptercode.Fill(m_soldeComptesPatrim)

        For Each row As DataRow In m_soldeComptesPatrim.Rows
            'Récupérer écritures de ch compte dans AGFECR
            Dim dtecr As DataTable = OutilsBD.LireTable("select * from AGFECR where CPT = '" & row("CODE") & "' AND (DAT <= " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ")", iUtilisateur.Base, Nothing)

            'Calculer solde à fin d'exercice
            Dim r As DataRow
            For Each r In dtecr.Rows
                ' Only the in-memory row changes here; nothing is written until
                ' MiseAJourDesSoldesComptesPatrimoniaux.
                row("SOLDINI") += IIf(r("MON") = 1, Valreren.Kernel.OutilsCompta.Francs2Euros(r("MTE")), r("MTE"))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Moves the year start stored in the AGFSYS CLO row to 1 January of the next year, then
    ''' increments ExerciceEC in memory. For a year N, the text is 01/01 followed by the last two
    ''' digits of N+1, and "/" takes the current culture's date separator. If the update throws,
    ''' ExerciceEC is not incremented.
    ''' </summary>
    Private Sub ModifierDateDebutExercice()
        Try
            Dim NouvDateDebExo, com As String

            NouvDateDebExo = Format(New Date(iUtilisateur.ExerciceEC + 1, 1, 1), "dd/MM/yy")

            com = "update AGFSYS set CODE = '" & NouvDateDebExo & "' where CLE = 'CLO'"
            Dim execcom As New OleDbCommand(com, iUtilisateur.Base)
            execcom.ExecuteNonQuery()
            ' From here on ExerciceEC names the new year, so the steps that must still target the
            ' closed year rely on m_datefin.
            iUtilisateur.ExerciceEC += 1

            ' Changer l'affichage du libellé de l'exercice au-dessus de la toolbar
            DefinirLibelleExercice()

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Prints every AGFECR entry carrying m_reference, sorted by CPT then ID. It is called before
    ''' ModifierDateDebutExercice, so the start date passed is in the closed year.
    ''' </summary>
    Private Sub EditerJournalCloture()
        Dim dt As New DataTable

        dt = OutilsBD.LireTable("select * from AGFECR where REF = '" & m_reference & "' order by CPT,ID", iUtilisateur.Base, Nothing)
        Dim f As New frmEditionJournalDeCloture(OutilsReport.eModeImpression.Impression, Me, dt, New Date(iUtilisateur.ExerciceEC, 1, 1))
        f.ShowDialog()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the database file into a folder named after ExerciceEC under the user folder,
    ''' overwriting an earlier copy, then empties AGFBRO and AGFRAP in that copy. The caller closes
    ''' the user database before this and reloads it after, and runs it before the year is
    ''' incremented.
    ''' </summary>
    Private Sub CreerBaseArchive()
        Try
            Dim DossierExercice As String
            Dim c As OleDbCommand

            DossierExercice = Valreren.Kernel.Params.iUtilisateur.DossierUtilisateur & "\" & iUtilisateur.ExerciceEC
            If Not System.IO.Directory.Exists(DossierExercice) Then System.IO.Directory.CreateDirectory(DossierExercice)

            Dim nouveaunom As String = DossierExercice & "\valreren.mdb"

            System.IO.File.Copy(iUtilisateur.CheminBase, nouveaunom, True)

            Using c1 As New OleDbConnection(Params.iSysteme.Connexion & nouveaunom)
                c1.Open()

                c = New OleDbCommand("DELETE from AGFBRO", c1)
                c.ExecuteNonQuery()
                ' Only the copy loses the entries dated after the closed year; the live base keeps
                ' them.
                c = New OleDbCommand("DELETE from AGFECR where (DAT > " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin) & ")", c1)
                c.ExecuteNonQuery()
                c = New OleDbCommand("DELETE from AGFRAP", c1)
                c.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies into the same year folder each user-folder file whose name contains TDFC, or starts
    ''' with 2035 and ends with INI (in any case), e.g. "2035A.ini". File.Copy here does not
    ''' overwrite, so an existing target throws, the error is shown, and the remaining files are
    ''' skipped.
    ''' </summary>
    Private Sub copiedesautresfichiers()
        Dim cheminSource As String
        Dim cheminDestination As String
        Dim listefichiers(0) As String
        Try
            Dim DossierExercice As String

            DossierExercice = Valreren.Kernel.Params.iUtilisateur.DossierUtilisateur & "\" & iUtilisateur.ExerciceEC
            If Not System.IO.Directory.Exists(DossierExercice) Then System.IO.Directory.CreateDirectory(DossierExercice)

            cheminSource = Valreren.Kernel.Params.iUtilisateur.DossierUtilisateur
            cheminDestination = DossierExercice

            If System.IO.Directory.Exists(cheminSource) Then listefichiers = System.IO.Directory.GetFiles(cheminSource)

            For Each i As String In listefichiers
                ' Dir on a full path returns just the file name, used both for the tests and for
                ' the target path.
                Dim nomfic As String = Dir(i, FileAttribute.Normal)
                If InStr(UCase(nomfic), "TDFC") <> 0 Or (Mid(nomfic, 1, 4) = "2035" And (UCase(Mid(nomfic, Len(nomfic) - 2, 3)) = "INI")) Then
                    System.IO.File.Copy(i, cheminDestination & "\" & nomfic)
                End If
            Next

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' For each digit in m_modereglement, adds that code's m_soldes value to the montant of its
    ''' AGFSYS MOD row and sets valeur to 0 for codes 5, 8 and 9, -1 otherwise. Example: code 1 with
    ''' stored 1000 and m_soldes(1) = -250 gets 750 and valeur -1. Codes 5 and 9 gain nothing, since
    ''' CalculDesSoldes zeroed them.
    ''' </summary>
    Private Sub MiseAJourDesSoldes()
        Dim valeurcomptetrso As String = ""
        Dim soldemodereglt As Double = 0
        Dim valeurapporteretrait As Integer = 0
        Dim comtrso As String = ""

        Try
            Dim co As Char
            For Each co In Me.m_modereglement.ToCharArray
                Dim modereglt As String = co

                'Déterminer s'il s'agit d'un dépôt ou d'un retrait
                If modereglt = "5" Or modereglt = "8" Or modereglt = "9" Then
                    valeurapporteretrait = 0
                Else
                    valeurapporteretrait = -1
                End If

                'Calculer le montant
                soldemodereglt = Valreren.Kernel.OutilsBD.LireElement("select montant from AGFSYS where CLE = 'MOD' and CODE = '" & modereglt & "'", iUtilisateur.Base, Nothing)
                ' The digit is also the index into m_soldes, so only codes 0 to 9 can appear.
                valeurcomptetrso = Valreren.Kernel.OutilsConv.Montant2MontantSQL(soldemodereglt + Me.m_soldes(CInt(Val(modereglt))))

                'Mise à jour
                comtrso = "update AGFSYS set valeur = " & valeurapporteretrait & ", montant = " & valeurcomptetrso & " where CLE = 'MOD' and CODE = '" & modereglt & "'"
                Dim calculetatemoi As New OleDbCommand(comtrso, iUtilisateur.Base)
                calculetatemoi.ExecuteNonQuery()
            Next

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Hides the form and, if rbbako is checked, opens frmSauvegarde in the same MDI parent.
    ''' SauvegardeEnCours is set before Show, and the loop waits until it is False again. Answering
    ''' No to the confirmation closes the form without running any closing step.
    ''' </summary>
    Private Sub btnCloture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloture.Click
        Me.Hide()

        'si archivage
        If rbbako.Checked Then
            Try
                Dim f As New frmSauvegarde
                f.MdiParent = Me.MdiParent
                iSysteme.SauvegardeEnCours = True
                f.Show()
            Catch ex As Exception
                AfficherException(ex, "", "")
            End Try

            Do
                Attendre(2)
            Loop While iSysteme.SauvegardeEnCours
        End If


        Dim messageConfirm As String = Valreren.Kernel.Ressources.LireChaine("Msg000082", False)

        ' %EX becomes the year and %ARC one of two resource texts, depending on arco.
        messageConfirm = messageConfirm.Replace("%EX", iUtilisateur.ExerciceEC)
        If arco.Checked Then
            messageConfirm = messageConfirm.Replace("%ARC", Valreren.Kernel.Ressources.LireChaine("Lib00114", False))
        Else
            messageConfirm = messageConfirm.Replace("%ARC", Valreren.Kernel.Ressources.LireChaine("Lib00115", False))
        End If
        If Valreren.Kernel.OutilsEcran.Confirmer(Valreren.Kernel.Ressources.LireChaine("Titre00127", False) & iUtilisateur.ExerciceEC, "", messageConfirm, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Journal("Cloture de l'exercice : " & iUtilisateur.ExerciceEC, True)

            Dim f As Windows.Forms.Form = OuvrirFenetreAttente(Valreren.Kernel.Ressources.LireChaine("Msg000083", False), "")

            ' Régularisation des virements internes
            DefinirZoneMessage("Status00003", "")
            ' The order matters: each calculation reads entries inserted by the ones before it, so
            ' these four calls must keep this sequence.
            RegularisationVirementsInternes()

            ' Calcul des soldes de gestion 5,8,9 et 0 quel que soit le mode de règlement
            DefinirZoneMessage("Status00004", "")
            CalculDesSoldes()

            ' Calcul du résultat de l'exercice
            DefinirZoneMessage("Status00005", "")
            CalculResultat()

            DefinirZoneMessage("Status00006", "")
            CalculSoldeComptesPatrimoniaux()

            DefinirZoneMessage("", "")
            FermerFenetreAttente(f)

            ' When no code had an entry with empty TIE, a warning is shown and only the fiscal
            ' year is advanced; there is no balance update, copy to AGFRAP or deletion.
            If m_modereglement.Trim = "" Then
                MessageInformation("MsgAttention", "Err00056", "", "")
                ModifierDateDebutExercice()
            Else
                Try
                    ' Printing errors are swallowed, so the closing continues.
                    If Valreren.Kernel.OutilsEcran.Confirmer("", "Titre00121", "", "Msg000084", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        EditerJournalCloture()
                    End If
                Catch ex As Exception

                End Try

                'si utilisateur pas démo archivage choisi et fin exercice
                If Not iUtilisateur.UtilisateurDemo And iUtilisateur.Numero <> 0 And arco.Checked Then
                    f = OuvrirFenetreAttente(Valreren.Kernel.Ressources.LireChaine("Msg000085", False), "")
                    Params.FermerBaseUtilisateur()
                    CreerBaseArchive()
                    copiedesautresfichiers()
                    Params.ChargerParametresUtilisateur(iUtilisateur.Numero, 0)
                    FermerFenetreAttente(f)
                End If

                ' Mise à jour des soldes  dans les comptes de trésorerie sauf "placards"
                MiseAJourDesSoldes()

                ' Changement de la date de début d'exercice dans AGFSYS
                ModifierDateDebutExercice()

                ' Mise à jour des soldes des comptes patrimoniaux : définir comme solde initial des comptes patrimoniaux le solde final de l'exercice précédent 
                MiseAJourDesSoldesComptesPatrimoniaux()

                ' CopierEcrituresDansRAP must run before the delete below, which removes the same
                ' entries from AGFECR. Both use m_datefin because ExerciceEC has already been
                ' incremented.
                DefinirZoneMessage("Status00007", "")
                CopierEcrituresDansRAP()
                ' Suppression des écritures ayant une date <= à la date de fin d'exercice
                SupprimerEcrituresArchivees()
                DefinirZoneMessage("", "")

                ' Reloads the user's treasury accounts from the database after all updates.
                ChargerComptesTresorerieUtilisateur(Params.iUtilisateur.Base)
            End If
        End If
        ' Reached in every case, including a declined confirmation.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes every AGFECR entry up to m_datefin, including the closing entries just inserted; the
    ''' unpointed entries chosen on page 3 were copied to AGFRAP beforehand.
    ''' </summary>
    Private Sub SupprimerEcrituresArchivees()
        Try
            Dim commandeefface As New OleDbCommand("delete from AGFECR where DAT <= " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin), iUtilisateur.Base)
            commandeefface.ExecuteNonQuery()

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' For each page 3 row answered with rbRAP…o, copies that account's AGFECR entries with empty
    ''' or null PNT, CTP equal to the row position and date up to m_datefin into AGFRAP.
    ''' </summary>
    Private Sub CopierEcrituresDansRAP()
        Dim adapterEcr As OleDbDataAdapter
        Dim dtEcr As DataTable
        Dim adapterRap As OleDbDataAdapter
        Dim builder As OleDbCommandBuilder
        Dim dtRap As DataTable
        Dim i As Integer = 0
        Dim c As Params.CompteTresorerie
        For Each c In iCompta.ComptesTresorerie
            If c.NoCompte < 8 Then
                Dim rb As myRadioButton = MyPanel3.Controls.Find("rbRAP" & i & "o", True)(0)
                If rb.Checked Then
                    adapterEcr = New OleDbDataAdapter("select * from AGFECR where CTP = '" & i & "' and (PNT = '' or PNT is null) and DAT <= " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_datefin), iUtilisateur.Base)
                    dtEcr = New DataTable
                    adapterEcr.Fill(dtEcr)

                    ' Loading with ID = 0 gives dtRap AGFRAP's columns for NewRow; the command
                    ' builder then generates the INSERT that Update runs for the added rows.
                    adapterRap = New OleDbDataAdapter("select * from AGFRAP where ID = 0", iUtilisateur.Base)
                    builder = New OleDbCommandBuilder(adapterRap)
                    dtRap = New DataTable
                    adapterRap.Fill(dtRap)

                    For Each r As DataRow In dtEcr.Rows
                        Dim nouvelle As DataRow = dtRap.NewRow
                        ' Every AGFECR column except ID is copied by upper-cased name, so each
                        ' must exist in AGFRAP; ID is not copied.
                        For col As Integer = 0 To dtEcr.Columns.Count - 1
                            If dtEcr.Columns(col).ColumnName.ToUpper <> "ID" Then
                                nouvelle(dtEcr.Columns(col).ColumnName.ToUpper) = r(dtEcr.Columns(col).ColumnName.ToUpper)
                            End If
                        Next
                        dtRap.Rows.Add(nouvelle)
                    Next

                    ' A failed update is shown, and the loop goes on to the next account.
                    Try
                        adapterRap.Update(dtRap)
                    Catch ex As Exception
                        AfficherException(ex, "", "")
                    End Try
                End If
                i = i + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the SOLDINI values from CalculSoldeComptesPatrimoniaux as opening balances of the
    ''' patrimonial accounts, then sets every non-patrimonial account's opening balance to 0.
    ''' CalculSoldeComptesPatrimoniaux must run first; otherwise m_soldeComptesPatrim is Nothing and
    ''' the error is shown.
    ''' </summary>
    Private Sub MiseAJourDesSoldesComptesPatrimoniaux()
        Try
            Dim rowaffec As Integer
            Dim comptepatrim As String = ""
            For Each row As DataRow In m_soldeComptesPatrim.Rows
                ' The amount is placed in the SQL text, and the code is passed as the single ?
                ' parameter.
                comptepatrim = "update AGFPLC set soldini = " & Valreren.Kernel.OutilsConv.Montant2MontantSQL(row("SOLDINI")) & " where code = ? and patrim = true"
                Dim calculetat As New OleDbCommand(comptepatrim, iUtilisateur.Base)
                calculetat.Parameters.AddWithValue("@code", row("CODE"))
                rowaffec = calculetat.ExecuteNonQuery 'enregistre le solde d'ouverture dans cptpatrim
            Next
            comptepatrim = "update AGFPLC set soldini = 0 where patrim = false"
            Dim mecalculetatnonPatrim As New OleDbCommand(comptepatrim, iUtilisateur.Base)
            rowaffec = mecalculetatnonPatrim.ExecuteNonQuery 'enregistre le solde d'ouverture =0 dans cptNON patrim

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

End Class
