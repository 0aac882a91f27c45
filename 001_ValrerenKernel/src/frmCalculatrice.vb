Public Class frmCalculatrice

    Dim m_resultat As String = ""
    Dim m_operation As String = " "
    Dim m_courant As String = ""
    Dim m_controleassocie As Control = Nothing
    Dim m_formatcontrole As String = "0.00"
    Dim m_couleurcontrole As Drawing.Color
    Dim m_attente As Boolean = False

    Const ERREUR As String = "ERREUR"

    ''' <summary>
    ''' Créer un formulaire de calculatrice avec quatre propriétés déjà initialisées
    ''' </summary>
    ''' <param name="Resultat">Résultat de la calculatrice</param>
    ''' <param name="Operation">Opération courante de la calculatrice</param>
    ''' <param name="Courant">Valeurs du chiffre courant de la calculatrice</param>
    ''' <param name="ControleAssocie">Contrôle dont le contenu sera modifié et mis à jour</param>
    ''' <param name="FormatControle">Format de la valeur du contrôle associé</param>
    Public Sub New(Optional ByVal Resultat As String = "", Optional ByVal Operation As String = " ", Optional ByVal Courant As String = "", Optional ByVal ControleAssocie As Control = Nothing, Optional ByVal FormatControle As String = "0.00")

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        'Init du resulat
        Try
            m_resultat = OutilsConv.TraiterSeparateurDecimal(Resultat)
            ' Round-tripping through Double checks that the text is numeric and normalises it;
            ' anything unparsable, including an empty string, leaves the result empty.
            m_resultat = CType(m_resultat, Double)
        Catch ex As Exception
            m_resultat = ""
        End Try


        'Extraction de l'operation
        m_operation = Strings.Left(Operation, 1)
        ' Only the exact values " ", "/", "x", "-" and "+" are kept, and multiplication is the
        ' lowercase "x"; any other text means no pending operation.
        If Operation = " " Or Operation = "/" Or Operation = "x" Or Operation = "-" Or Operation = "+" Then
            m_operation = Operation
        Else
            m_operation = " "
        End If


        'On met la partie courante si elle est passée
        Try
            m_courant = OutilsConv.TraiterSeparateurDecimal(Courant)
            m_courant = CType(m_courant, Double)
        Catch ex As Exception
            m_courant = ""
            m_attente = True
        End Try

        m_controleassocie = ControleAssocie
        m_formatcontrole = FormatControle

    End Sub

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Mettre à jour les variables depuis le controle sender
        If Not IsNothing(m_controleassocie) Then
            ' The original colour is kept so FormClosing can restore it.
            m_couleurcontrole = m_controleassocie.BackColor
            m_controleassocie.BackColor = Me.BackColor
        End If

        'initier les relooking des evenements
        AddHandler b0.Click, AddressOf all_b_Click
        AddHandler b1.Click, AddressOf all_b_Click
        AddHandler b2.Click, AddressOf all_b_Click
        AddHandler b3.Click, AddressOf all_b_Click
        AddHandler b4.Click, AddressOf all_b_Click
        AddHandler b5.Click, AddressOf all_b_Click
        AddHandler b6.Click, AddressOf all_b_Click
        AddHandler b7.Click, AddressOf all_b_Click
        AddHandler b8.Click, AddressOf all_b_Click
        AddHandler b9.Click, AddressOf all_b_Click


        Print()
    End Sub

    ''' <summary>
    ''' Empty values become "0" so the Double conversions do not throw.
    ''' </summary>
    Private Sub VerifDbl()
        If m_courant = "" Then m_courant = "0"
        If m_resultat = "" Then m_resultat = "0"
    End Sub

    Private Sub all_b_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Mettre à jour les variables depuis le controle sender
        VerifDbl()


        'on arrete si la chaine est trop longue
        If (Len(m_courant) > 10) Then
            Exit Sub
        End If
        'Puis on appelle la routine de calcule

        Try
            m_courant = OutilsConv.TraiterSeparateurDecimal(m_courant)
            ' With no separator yet, the digit is added arithmetically so leading zeros disappear,
            ' e.g. "0" then 7 gives 7, and "12" then 3 gives 12*10+3 = 123.
            If InStr(m_courant, ",") = 0 And InStr(m_courant, ".") = 0 Then
                ' The digit is the last character of the sender's name, so digit buttons must stay
                ' named b0 to b9.
                m_courant = CType(m_courant, Double) * 10 + If(Strings.Left(m_courant, 1) = "-", -1, 1) * Val(Strings.Right(sender.name, 1))
            Else
                ' After the separator, digits are appended as text so trailing zeros such as "1,0"
                ' survive.
                m_courant = m_courant & Strings.Right(sender.name, 1)
            End If
            m_attente = False
        Catch ex As Exception
            EnErreur(True)
        End Try

        Print()
    End Sub

    Private Sub frmCalculatrice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Avant de quitter replacer notre ecran tel quel
        If Not IsNothing(m_controleassocie) Then
            m_controleassocie.BackColor = m_couleurcontrole
        End If
    End Sub

    Private Sub frmCalculatrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Tab and Escape close without applying the pending operation.
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Return Then
            Me.ActiveControl = Me.egal
            Me.egal_Click(Me, New EventArgs)
        ElseIf e.KeyCode = Keys.Back Then
            Me.ActiveControl = Me.back
            Me.back_Click(Me, New EventArgs)
        End If

    End Sub

    Private Sub frmCalculatrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'Traitement des touches
        If e.KeyChar >= "0" And e.KeyChar <= "9" Then
            ' Keyboard digits reach the same handler by looking up the button named "b" plus the
            ' typed character.
            Dim c As Control = Me.Controls("b" & e.KeyChar)
            Me.ActiveControl = c
            all_b_Click(c, New EventArgs)
        ElseIf e.KeyChar = "/" Then
            Me.ActiveControl = Me.divise
            Me.divise_Click(Me, New EventArgs)
        ElseIf e.KeyChar = "*" Or e.KeyChar = "x" Or e.KeyChar = "X" Then
            Me.ActiveControl = Me.multiplie
            Me.multiplie_Click(Me, New EventArgs)
        ElseIf e.KeyChar = "-" Then
            Me.ActiveControl = Me.moins
            Me.moins_Click(Me, New EventArgs)
        ElseIf e.KeyChar = "," Or e.KeyChar = "." Then
            Me.ActiveControl = Me.virg
            Me.virg_Click(Me, New EventArgs)
        ElseIf e.KeyChar = "+" Then
            Me.ActiveControl = Me.plus
            Me.plus_Click(Me, New EventArgs)
        ElseIf e.KeyChar = "c" Or e.KeyChar = "C" Then
            Me.ActiveControl = Me.clear
            Me.clear_Click(Me, New EventArgs)
        ElseIf e.KeyChar = "=" Then
            Me.ActiveControl = Me.egal
            Me.egal_Click(Me, New EventArgs)
        End If
    End Sub

    Private Sub virg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles virg.Click
        If InStr(m_courant, ",") = 0 And InStr(m_courant, ".") = 0 Then
            ' Both separators are checked because the entry may hold either after conversion.
            m_courant &= ","
            m_courant = OutilsConv.TraiterSeparateurDecimal(m_courant)
            m_attente = False
        End If
        Print()
    End Sub

    Private Sub clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles clear.Click
        'Mettre à jour les variables depuis le controle sender
        EnErreur(False)
        ' EnErreur always writes ERREUR into both values, so the reset must come after that call.
        m_courant = ""

        m_resultat = ""
        m_operation = " "

        'Puis on appelle la routine de calcule
        Print()
    End Sub

    Private Sub back_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles back.Click
        'Mettre à jour les variables depuis le controle sender
        If Len(m_courant) > 0 Then m_courant = Strings.Left(m_courant, Len(m_courant) - 1)

        'Puis on appelle la routine de calcule
        Print()
    End Sub

    Private Sub divise_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles divise.Click
        VerifDbl()
        ' The pending operation is applied before the new one is stored, e.g. 2 + 3 then "/" gives
        ' a result of 5 with "/" pending.
        Calcule()
        m_operation = "/"
        Print()
    End Sub

    Private Sub multiplie_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles multiplie.Click
        VerifDbl()
        Calcule()
        m_operation = "x"
        Print()
    End Sub

    Private Sub moins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles moins.Click
        VerifDbl()
        Calcule()
        m_operation = "-"
        Print()
    End Sub

    Private Sub plus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles plus.Click
        VerifDbl()
        Calcule()
        m_operation = "+"
        Print()
    End Sub

    Private Sub plusmoins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles plusmoins.Click

        ' An empty entry or "0" never gets a sign.
        If Len(m_courant) <> 0 And m_courant <> "0" Then
            If Strings.Left(m_courant, 1) = "-" Then
                m_courant = Strings.Right(m_courant, Len(m_courant) - 1)
            Else
                m_courant = "-" & m_courant
            End If
        End If

        Print()
    End Sub


    Private Sub egal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles egal.Click
        VerifDbl()

        Calcule()

        Try
            ' Without a linked control this throws and is ignored; otherwise focus returns to it
            ' so the Tab moves to the next field on that form.
            Dim Fo As System.Windows.Forms.Form = m_controleassocie.FindForm ' Obtenir la feuille (Form1)
            Fo.ActiveControl = m_controleassocie ' Définir le contrôle (TextBox1) en contrôle actif
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try

        Me.Close()
    End Sub

    Private Sub Calcule()
        'Puis on appelle la routine de calcule
        Try
            'c'est alors une operation de base
            m_courant = OutilsConv.TraiterSeparateurDecimal(m_courant)
            Select Case m_operation
                Case " "
                    ' With no pending operation, a zero entry keeps the previous result, so
                    ' repeated equals does not wipe it.
                    If CType(m_courant, Double) <> 0 Then
                        m_resultat = m_courant
                    End If
                    m_courant = ""
                Case "/"
                    If m_attente Then
                        ' No entry since the last operation: the result is kept.
                    ElseIf CType(m_courant, Double) <> 0 Then
                        m_resultat = CType(m_resultat, Double) / CType(m_courant, Double)
                    Else
                        EnErreur(True)
                        Print()
                        Exit Sub
                    End If
                Case "x"
                    If Not m_attente Then m_resultat = CType(m_resultat, Double) * CType(m_courant, Double)
                Case "-"
                    m_resultat = CType(m_resultat, Double) - CType(m_courant, Double)
                Case "+"
                    m_resultat = CType(m_resultat, Double) + CType(m_courant, Double)
            End Select
            m_operation = " "
            m_courant = ""
            m_attente = True
        Catch ex As Exception
            EnErreur(True)
        End Try

        Print()
    End Sub

    Private Sub EnErreur(ByVal b As Boolean)
        'on parcour tout les controles pour savoir si l'effacage total n'a pas lieu :
        For Each aControl As Control In Me.Controls
            ' Clear stays enabled as the only way out of the error state.
            If aControl.Name.ToLower <> "clear" Then
                aControl.Enabled = Not b
            End If
        Next
        m_resultat = ERREUR
        m_courant = ERREUR
    End Sub

    Private Sub Print()
        VerifDbl()

        'on affiche le résultat
        tbResult.Text = m_resultat & " " & m_operation
        tbCurrent.Text = m_courant & "  "

        'si il y'a un ecran assicité, on lui additione la valeur du resultat courant
        Try
            ' ERREUR cannot be converted to Double, so the linked control keeps its last valid
            ' value while in error.
            If m_resultat <> ERREUR Then
                ' The linked control always shows the formatted result, not the entry being typed,
                ' e.g. 5 with "0.00" gives "5.00".
                If Not IsNothing(m_controleassocie) Then m_controleassocie.Text = Format(CType(m_resultat, Double), m_formatcontrole)
            End If
        Catch ex As Exception
            'on ne fait rien
        End Try

        'le curseur va vers egal
        Me.ActiveControl = Me.egal
    End Sub

End Class
