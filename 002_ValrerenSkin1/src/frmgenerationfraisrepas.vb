' Builds a yearly meal-expense entry from debit rows of type 'D' on one account and posts it. The
' form is built with a year and two account codes. On load it reads the year's positive debits
' from agfbro and agfecr, groups them by amount, and lists each group's deductible share in
' LVRepas, summing it into montanttotal. The generate button then writes two opposite AGFBRO rows
' dated 31 December for that total. Both the exit control and a successful generation raise
' generationTerminee with -1 and close the form.
#Region "Imports"
Imports sh = System.Runtime.InteropServices
Imports OleDb
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.OutilsConv
#End Region

Public Class frmgenerationfraisrepas
    Inherits modTooltipAide 

    ''' <summary>
    ''' Raised with -1 both when the form is left without generating and after a successful
    ''' generation.
    ''' </summary>
    Public Event generationTerminee(generationfaite As Long)
    Private m_annee As Long
    Private m_comptezero As Long
    Private m_comptecent As Long
    Private m_da As OleDb.OleDbDataAdapter
    Private m_dt As DataTable
    ''' <summary>
    ''' Running sum of every group's deductible total, filled by Load and posted as the entry amount
    ''' by MyButton1_Click.
    ''' </summary>
    Private montanttotal As Double
    ''' <summary>
    ''' Per-year ceiling and flat home-meal amount used to compute the deductible part of one meal,
    ''' set in Load for 2014 to 2017.
    ''' </summary>
    Private montantmaxi As Double
    Private montantforfaitmaison As Double

    Private Sub frmgenerationfraisrepas_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Shared key handling runs first; Escape then takes the same path as the exit control, and
        ' SuppressKeyPress keeps the key from reaching the focused control.
        TraiterKeyDown(sender, e)

        If e.KeyCode = Keys.Escape Then
            System.Windows.Forms.Application.DoEvents()
            e.SuppressKeyPress = True
            CtrlExit1_agClick()

        End If

    End Sub
    Private Sub frmgenerationfraisrepas_Load(sender As Object, e As System.EventArgs) Handles Me.Load



        ' The cases are year strings compared against the Long year; only 2014 to 2017 set the two
        ' limits.
        Select Case m_annee
            Case "2014"
                montantmaxi = 17.9
                montantforfaitmaison = 4.6
            Case "2015"
                montantmaxi = 18.1
                montantforfaitmaison = 4.65
            Case "2016"
                montantmaxi = 18.3
                montantforfaitmaison = 4.7
            Case "2017"
                montantmaxi = 18.4
                montantforfaitmaison = 4.75
        End Select


        Label1.Text = "Année : " & CStr(Format(m_annee, "0000"))

        '================================================================================
        '   B. La supervision du modèle est maintenantAUTOMATIQUE...
        '
        '   - Pour comprendre les déterminations automatiques exécutées par 
        '     InitialiserModele() - voir la doc. Modèle d'affichage
        '   - Pour comprendre comment la structure Aide est alimentée 
        '     automatiquement et avec quelles infos - voir doc. \Aide
        '================================================================================
        InitialiserModele(ToolTip1, HelpProvider1)

        '================================================================================
        '   C. Pour activer les couleurs de fond standard du TBM
        '      Si vous avez créé votre propre charte colorimétrique, vous 
        '      pouvez inhiber ChangerLook((ME, true) ci-dessous...
        '      Attention ! si vous avez adopté une implémentation top-down,
        '      agissez seulement sur le form parent (le moins indenté ci-dessous)
        '================================================================================
        ChangerLook(Me)

        '================================================================================
        '   D. Gestion automatique des tailles
        '
        '   - Si vous deviez vous apercevoir qu'un contrôle (qu'une structure 
        '     de contrôles) n'est pas automatiquement redimensionnable : allez
        '     voir en détail - voir doc. Automatisme des tailles
        '================================================================================
        OutilsEcran.ChangerTaille(Me)

        '================================================================================
        '   E. Ajout du code spécifique pour ce Form
        '================================================================================


        Dim da As OleDbDataAdapter
        Dim dt As DataTable

        ' Reads the year's rows of type 'D' with a positive amount on the first account, bounded
        ' from 1 January to 31 December of m_annee.
        da = New OleDbDataAdapter("select * from agfbro where TYP = 'D' and CPT='" & m_comptezero & "' and MTE>0 and DAT >= " & Date2DateSQL(CDate("01/01/" & Format(m_annee, "0000"))) & " and DAT <= " & Date2DateSQL(CDate("31/12/" & Format(m_annee, "0000"))) & "", Params.iUtilisateur.Base)
        dt = New DataTable
        da.Fill(dt)
        ' Filling the same DataTable appends the agfecr rows to the agfbro rows, so the grouping
        ' below covers both tables.
        da = New OleDbDataAdapter("select * from agfecr where TYP = 'D' and CPT='" & m_comptezero & "' and MTE>0 and DAT >= " & Date2DateSQL(CDate("01/01/" & Format(m_annee, "0000"))) & " and DAT <= " & Date2DateSQL(CDate("31/12/" & Format(m_annee, "0000"))) & "", Params.iUtilisateur.Base)
        da.Fill(dt)

        ' Sorting by MTE first puts equal amounts next to each other, which the run-counting loop
        ' needs to count each amount once.
        Dim dv As New DataView(dt, "", "MTE, DAT", DataViewRowState.CurrentRows)
        Dim k As Long
        Dim montant As Double
        Dim nombre As Double
        Dim deductible As Double
        Dim total As Double

        LVRepas.Items.Clear()
        LVRepas.Columns.Add("", 1, HorizontalAlignment.Right)
        LVRepas.Columns.Add("Montant", 90, HorizontalAlignment.Right)
        ' The row count is that of raw rows, not of amount groups; above 11 rows the Nombre column
        ' is 18 pixels narrower.
        If dv.ToTable.Rows.Count > 11 Then
            LVRepas.Columns.Add("Nombre", 73, HorizontalAlignment.Right)
        Else
            LVRepas.Columns.Add("Nombre", 91, HorizontalAlignment.Right)
        End If
        LVRepas.Columns.Add("Montant deductible", 120, HorizontalAlignment.Right)
        LVRepas.Columns.Add("Montant total", 100, HorizontalAlignment.Right)
        Dim montantprecedent As Double
        montantprecedent = 0
        nombre = 0

        ' Counts runs of equal amounts; a group's row is written only when a new amount appears,
        ' so the last group is written after the loop.
        For Each dr As DataRow In dv.ToTable.Rows
            If dr("mte") <> montantprecedent Then
                ' Amounts are all positive because of MTE>0, so montantprecedent is 0 only before
                ' the first row and no empty group is written.
                If montantprecedent > 0 Then
                    montant = montantprecedent
                    ' Example for 2016 (ceiling 18.3, flat 4.7): 25.00 gives 13.60, 10.00 gives
                    ' 5.30, 4.00 gives 0; three meals of 10.00 give a total of 15.90.
                    Select Case True
                        Case montant > montantmaxi
                            deductible = montantmaxi - montantforfaitmaison
                        Case montant > montantforfaitmaison
                            deductible = montant - montantforfaitmaison
                        Case Else
                            deductible = 0
                    End Select
                    nombre = nombre
                    total = deductible * nombre
                    montanttotal = montanttotal + total
                    Dim lvi As New ListViewItem("")
                    lvi.SubItems.Add(Format(montant, "######0.00"))
                    lvi.SubItems.Add(Format(nombre, "######0.00"))
                    lvi.SubItems.Add(Format(deductible, "######0.00"))
                    lvi.SubItems.Add(Format(total, "######0.00"))
                    LVRepas.Items.Add(lvi)
                End If
                ' The row that starts a new amount is the first of its group, so the count
                ' restarts at 1.
                nombre = 1
                montantprecedent = dr("mte")
            Else
                nombre = nombre + 1
            End If
        Next dr
        ' Still 0 only when no row was read; generation is then disabled and no total line is
        ' added.
        If montantprecedent = 0 Then
            Label2.Text = "Aucune écriture à générer"
            MyButton1.Enabled = False
            Exit Sub
        End If
        ' Writes the final group, which the loop never flushes because no later amount differs
        ' from it.
        montant = montantprecedent
        Select Case True
            Case montant > montantmaxi
                deductible = montantmaxi - montantforfaitmaison
            Case montant > montantforfaitmaison
                deductible = montant - montantforfaitmaison
            Case Else
                deductible = 0
        End Select
        nombre = nombre
        total = deductible * nombre
        montanttotal = montanttotal + total
        Dim lvi2 As New ListViewItem("")
        lvi2.SubItems.Add(Format(montant, "######0.00"))
        lvi2.SubItems.Add(Format(nombre, "######0.00"))
        lvi2.SubItems.Add(Format(deductible, "######0.00"))
        lvi2.SubItems.Add(Format(total, "######0.00"))
        LVRepas.Items.Add(lvi2)
        ' The total lands in the fourth column, under the deductible heading, after two empty
        ' cells.
        Dim lvi3 As New ListViewItem("TOTAL")
        lvi3.SubItems.Add("")
        lvi3.SubItems.Add("")
        lvi3.SubItems.Add(Format(montanttotal, "######0.00"))
        LVRepas.Items.Add(lvi3)

        Label2.Text = "Montant total de l'écriture : " & Format(montanttotal, "######0.00")

 
    End Sub

    ''' <summary>
    ''' Load reads these values, so they are stored before the form is shown.
    ''' </summary>
    Sub New(ByVal annee As Long, ByVal comptezero As String, comptecent As String)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

        m_annee = annee
        m_comptezero = comptezero
        m_comptecent = comptecent

    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        RaiseEvent generationTerminee(-1)
        Me.Close()
    End Sub

    Private Sub CtrlExit1_Load(sender As Object, e As EventArgs) Handles CtrlExit1.Load

    End Sub

    Private Sub MyButton1_Click(sender As Object, e As EventArgs) Handles MyButton1.Click
        ' Looks for rows already posted on 31 December with reference FREP plus the year; this
        ' table also supplies the schema for the new rows.
        m_da = New OleDb.OleDbDataAdapter("select * from AGFBRO where DAT=" & Date2DateSQL(CDate("31/12/" & Format(m_annee, "0000"))) & " and REF='FREP" + Format(m_annee, "0000") + "'", Params.iUtilisateur.Base)
        Dim dradd As DataRow
        Dim dradd2 As DataRow
        ' The command builder derives the insert command from the select above, so Update can
        ' write the added rows.
        Dim cb As New OleDbCommandBuilder(m_da)
        m_dt = New DataTable
        m_da.Fill(m_dt)
        ' Any matching row means the entry for this year exists; nothing is written and the form
        ' stays open.
        If m_dt.Rows.Count <> 0 Then
            MsgBox("L'écriture a déjà été générée")
            Exit Sub
        End If

        ' Marks ID as auto-increment so NewRow gives each added row a local key before the insert.
        m_dt.Columns("ID").AutoIncrement = True

        dradd = m_dt.NewRow

        dradd("DAT") = "31/12/" & Format(m_annee, "0000")
        dradd("LIB") = "Frais de repas"
        dradd("REF") = "FREP" + Format(m_annee, "0000")
        ' Debit on the second account for the full total, with PCT 100; the next row credits the
        ' first account with the same amount.
        dradd("MTE") = montanttotal
        dradd("CPT") = m_comptecent
        dradd("CTP") = "9"
        dradd("BQE") = ""
        dradd("ENC") = DBNull.Value
        dradd("PCT") = 100
        dradd("RUB") = "24"
        dradd("COE") = 1
        dradd("AUT") = 0
        dradd("TIE") = ""
        dradd("FLA") = ""
        dradd("GRP") = False
        dradd("TYP") = "D"
        dradd("MON") = 2
        dradd("PNT") = ""
        dradd("ACT") = ""
        dradd("RLV") = DBNull.Value

        m_dt.Rows.Add(dradd)

        dradd2 = m_dt.NewRow

        dradd2("DAT") = "31/12/" + Format(m_annee, "0000")
        dradd2("LIB") = "Frais de repas"
        dradd2("REF") = "FREP" + Format(m_annee, "0000")
        ' The negated total makes the two rows balance to zero.
        dradd2("MTE") = -montanttotal
        dradd2("CPT") = m_comptezero
        dradd2("CTP") = "9"
        dradd2("BQE") = ""
        dradd2("ENC") = DBNull.Value
        dradd2("PCT") = 0
        dradd2("RUB") = "24"
        dradd2("COE") = 1
        dradd2("AUT") = 0
        dradd2("TIE") = ""
        dradd2("FLA") = ""
        dradd2("GRP") = False
        dradd2("TYP") = "D"
        dradd2("MON") = 2
        dradd2("PNT") = ""
        dradd2("ACT") = ""
        dradd2("RLV") = DBNull.Value

        m_dt.Rows.Add(dradd2)

        Try
            ' If the insert fails, the exception is shown and the form stays open without raising
            ' the event.
            m_da.Update(m_dt)
        Catch ex As Exception
            Kernel.Outils.AfficherException(ex)
            Exit Sub
        End Try

        MsgBox("Ecritures générées pour " & m_annee)

        RaiseEvent generationTerminee(-1)
        Me.Close()
    End Sub
End Class
