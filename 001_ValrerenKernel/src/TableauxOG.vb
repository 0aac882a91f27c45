' Computes the OG24, OG27 and OG31 table figures and a closing balance from the accounting
' entries, keeps each result in a module-level DataTable, and writes them to semicolon-separated
' files. Each table calculator fills one working DataRow through TraiterParametrageOG. That method
' reads the table's paramOG rows and either adds filtered entry totals into the row or returns one
' detail row per entry. DonneesBrouillon2035 is filled only by CalculerTableauOG31, so generic
' line codes in OG24 and OG27 parameters read whatever that call last produced. ExporterDonneesEDI
' reads all five result tables, so every calculation must run before it.
Imports OleDb

Public Module TableauxOG

    ''' <summary>
    ''' Per-line amounts that TraiterParametrageOG reads from its first row, in the column "MT"
    ''' followed by a code. It is replaced on each CalculerTableauOG31 call and is Nothing until the
    ''' first one.
    ''' </summary>
    Dim DonneesBrouillon2035 As DataTable
    ''' <summary>
    ''' Result of CalculerTableauOG24, rebuilt from an empty table on every call and read row by row
    ''' by ExporterDonneesEDI. The OG27 and OG31 tables below follow the same pattern.
    ''' </summary>
    Public DonneesTableauOG24 As DataTable
    Public DonneesTableauOG27 As DataTable
    Public DonneesTableauOG31 As DataTable

    ''' <summary>
    ''' Account-level totals of the closing balance, one row per account code. The table is replaced
    ''' by a copy sorted on COMPTE once CalculerBalanceDeCloture finishes its entry pass.
    ''' </summary>
    Public DonneesBalanceDeCloture As DataTable
    ''' <summary>
    ''' One row per posted movement of the closing balance, sorted on COMPTE then COMPTEECRITURE at
    ''' the end of the run, and exported as the detail file.
    ''' </summary>
    Public EcrituresBalanceDeCloture As DataTable
    ''' <summary>
    ''' Passed to LireTypeNomenclature for every account type lookup in CumulerMontantBalance, and
    ''' set back to Nothing at the start of each balance run.
    ''' </summary>
    Private TableLectureTypeCompte As DataTable = Nothing
    ''' <summary>
    ''' Counterpart account codes and labels. ChargementParametrageBalance replaces this with a new
    ''' instance and reloads it from agfsys6 on every call.
    ''' </summary>
    Public ParamBalanceCloture As New cParamBalanceCloture

    ''' <summary>
    ''' Builds DonneesTableauOG24 as a fixed list of rows, each carrying three codes (amount, mode,
    ''' reintegration) read from one working row, then one extra row per FX detail entry returned by
    ''' the parameter pass. If anything throws, the exception is shown and the result is False; the
    ''' table then keeps only the rows built so far.
    ''' </summary>
    Public Function CalculerTableauOG24(exercice As Date, avecbrouillard As Boolean) As Boolean

        Try
            DonneesTableauOG24 = New DataTable
            DonneesTableauOG24.Columns.Add("REGROUP", GetType(String))
            DonneesTableauOG24.Columns.Add("LIBELLE", GetType(String))
            DonneesTableauOG24.Columns.Add("MONTANT", GetType(Double))
            DonneesTableauOG24.Columns.Add("MODE", GetType(String))
            DonneesTableauOG24.Columns.Add("REINTEG", GetType(Double))
            DonneesTableauOG24.Columns.Add("LIBREGROUP", GetType(String))
            DonneesTableauOG24.Columns.Add("CODE1", GetType(String))
            DonneesTableauOG24.Columns.Add("CODE2", GetType(String))
            DonneesTableauOG24.Columns.Add("CODE3", GetType(String))
            Dim r As DataRow
            Dim QDatas_N As New DataTable
            For i As Integer = Asc("D") To Asc("F")
                For ii As Integer = Asc("A") To Asc("Z")
                    If (ii <> Asc("I") And ii <> Asc("O")) Then
                        QDatas_N.Columns.Add(Chr(i) & Chr(ii), GetType(Double))
                    End If
                Next
            Next
            Dim ParamOG As New DataTable

            ' TraiterParametrageOG adds its Cumul totals straight into this row, because a DataRow
            ' passed ByVal still refers to the same object. It returns the detail entries that the
            ' FX loop at the end reads.
            r = QDatas_N.NewRow
            ParamOG = TraiterParametrageOG(exercice.Year, avecbrouillard, "OG24", r)

            ' These fixed modes are written after the parameter pass, so they replace anything a
            ' parameter row put into these columns. The columns are Double, so 2 becomes the text
            ' "2" when copied into the String MODE column.
            r("DB") = 2
            r("DE") = 2
            r("DH") = 2
            r("DL") = 2
            r("DP") = 2
            r("DS") = 2
            r("DV") = 2
            r("EL") = 2
            r("EY") = 2
            r("FH") = 2
            r("FP") = 2
            r("FV") = 2
            r("FY") = 1

            ' Each computed mode comes from the single OG24 parameter row whose Donnee is the
            ' paired amount code; for example, the mode stored in DY is derived from the parameter
            ' for DX. The mode is "0" to "3", as mapped in OG24_DeterminerModeDeReintegration.
            r("DY") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("DX"))
            r("EB") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("EA"))
            r("EE") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("ED"))
            r("EH") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("EG"))
            r("EP") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("EN"))
            r("ES") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("ER"))
            r("EV") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("EU"))
            r("FB") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("FA"))
            r("FE") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("FD"))
            r("FL") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("FK"))
            r("FS") = OG24_DeterminerModeDeReintegration(DBnullDonneVide("FR"))

            ' The row must be added here, before the FX loop below reuses the variable r to walk
            ' the parameter rows.
            QDatas_N.Rows.Add(r)

            Dim myRow As DataRow

            'Salaires et charges sociales
            myRow = DonneesTableauOG24.NewRow
            ' Every fixed row follows this pattern: CODE1, CODE2 and CODE3 name the working-row
            ' columns for amount, mode and reintegration, and the export writes each one as its
            ' own code;value line. REGROUP only tags the row's group, 01 to 04 in this table.
            myRow("CODE1") = "DA"
            myRow("CODE2") = "DB"
            myRow("CODE3") = "DC"
            myRow("REGROUP") = "01"
            myRow("LIBELLE") = "Salaires et charges sociales"
            ' MONTANT and REINTEG go through DBnullDonneDoubleZero because a column that no
            ' parameter targeted is still DBNull at this point, while MODE is copied as it stands.
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DA"))
            myRow("MODE") = QDatas_N.Rows(0)("DB")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DC"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Autres impots
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "DD"
            myRow("CODE2") = "DE"
            myRow("CODE3") = "DF"
            myRow("REGROUP") = "02"
            myRow("LIBELLE") = "Autres impots"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DD"))
            myRow("MODE") = QDatas_N.Rows(0)("DE")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DF"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Loyers et charges ou charges de copropriété
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "DG"
            myRow("CODE2") = "DH"
            myRow("CODE3") = "DJ"
            myRow("REGROUP") = "02"
            myRow("LIBELLE") = "Loyers et charges ou charges de copropriété"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DG"))
            myRow("MODE") = QDatas_N.Rows(0)("DH")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DJ"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Location de matériel et mobilier (hors véhicules)
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "DK"
            myRow("CODE2") = "DL"
            myRow("CODE3") = "DM"
            myRow("REGROUP") = "02"
            myRow("LIBELLE") = "Location de matériel et mobilier (hors véhicules)"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DK"))
            myRow("MODE") = QDatas_N.Rows(0)("DL")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DM"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Entretien, réparations
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "DN"
            myRow("CODE2") = "DP"
            myRow("CODE3") = "DQ"
            myRow("REGROUP") = "02"
            myRow("LIBELLE") = "Entretien, réparations"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DN"))
            myRow("MODE") = QDatas_N.Rows(0)("DP")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DQ"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Chauffage, eau, gaz, électricité
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "DR"
            myRow("CODE2") = "DS"
            myRow("CODE3") = "DT"
            myRow("REGROUP") = "02"
            myRow("LIBELLE") = "Chauffage, eau, gaz, électricité"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DR"))
            myRow("MODE") = QDatas_N.Rows(0)("DS")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DT"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Assurances (hors véhicules)
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "DU"
            myRow("CODE2") = "DV"
            myRow("CODE3") = "DW"
            myRow("REGROUP") = "02"
            myRow("LIBELLE") = "Assurances (hors véhicules)"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DU"))
            myRow("MODE") = QDatas_N.Rows(0)("DV")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DW"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Amortissement - quote part non déductible fiscalement
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "DX"
            myRow("CODE2") = "DY"
            myRow("CODE3") = "DZ"
            myRow("REGROUP") = "03"
            myRow("LIBELLE") = "Amortissement - quote part non déductible fiscalement"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DX"))
            myRow("MODE") = QDatas_N.Rows(0)("DY")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("DZ"))
            DonneesTableauOG24.Rows.Add(myRow)

            'Amortissement - quote part non déductible relative à l'usage privé ou salarié
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "EA"
            myRow("CODE2") = "EB"
            myRow("CODE3") = "EC"
            myRow("REGROUP") = "03"
            myRow("LIBELLE") = "Amortissement - quote part non déductible relative à l'usage privé ou salarié"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EA"))
            myRow("MODE") = QDatas_N.Rows(0)("EB")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EC"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Crédit-bail ou location - quote part non déductible fiscalement
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "ED"
            myRow("CODE2") = "EE"
            myRow("CODE3") = "EF"
            myRow("REGROUP") = "03"
            myRow("LIBELLE") = "Crédit-bail ou location - quote part non déductible fiscalement"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("ED"))
            myRow("MODE") = QDatas_N.Rows(0)("EE")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EF"))
            DonneesTableauOG24.Rows.Add(myRow)

            'Crédit-bail ou location - quote part non déductible relative à l'usage privé ou salarié
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "EG"
            myRow("CODE2") = "EH"
            myRow("CODE3") = "EJ"
            myRow("REGROUP") = "03"
            myRow("LIBELLE") = "Crédit-bail ou location - quote part non déductible relative à l'usage privé ou salarié"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EG"))
            myRow("MODE") = QDatas_N.Rows(0)("EH")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EJ"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Autres frais (ligne 23) quote part privée ou salariée
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "EK"
            myRow("CODE2") = "EL"
            myRow("CODE3") = "EM"
            myRow("REGROUP") = "03"
            myRow("LIBELLE") = "Autres frais (ligne 23) quote part privée ou salariée"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EK"))
            myRow("MODE") = QDatas_N.Rows(0)("EL")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EM"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Intérêts d'emprunt - quote part relative à l'usage privé ou salarié
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "EN"
            myRow("CODE2") = "EP"
            myRow("CODE3") = "EQ"
            myRow("REGROUP") = "03"
            myRow("LIBELLE") = "Intérêts d'emprunt - quote part relative à l'usage privé ou salarié"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EN"))
            myRow("MODE") = QDatas_N.Rows(0)("EP")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EQ"))
            DonneesTableauOG24.Rows.Add(myRow)


            'CRDS et part non déductible CSG
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "ER"
            myRow("CODE2") = "ES"
            myRow("CODE3") = "ET"
            myRow("REGROUP") = "04"
            myRow("LIBELLE") = "CRDS et part non déductible CSG"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("ER"))
            myRow("MODE") = QDatas_N.Rows(0)("ES")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("ET"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Loi madelin - Part non déductible
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "EU"
            myRow("CODE2") = "EV"
            myRow("CODE3") = "EW"
            myRow("REGROUP") = "04"
            myRow("LIBELLE") = "Loi madelin - Part non déductible"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EU"))
            myRow("MODE") = QDatas_N.Rows(0)("EV")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EW"))
            DonneesTableauOG24.Rows.Add(myRow)


            'fournitures de bureau, téléphone, courrier
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "EX"
            myRow("CODE2") = "EY"
            myRow("CODE3") = "EZ"
            myRow("REGROUP") = "04"
            myRow("LIBELLE") = "fournitures de bureau, téléphone, courrier"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EX"))
            myRow("MODE") = QDatas_N.Rows(0)("EY")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("EZ"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Quote-part non déductible des frais de repas
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "FA"
            myRow("CODE2") = "FB"
            myRow("CODE3") = "FC"
            myRow("REGROUP") = "04"
            myRow("LIBELLE") = "Quote-part non déductible des frais de repas"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FA"))
            myRow("MODE") = QDatas_N.Rows(0)("FB")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FC"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Intérêts d'emprunt (hors véhicule)
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "FD"
            myRow("CODE2") = "FE"
            myRow("CODE3") = "FF"
            myRow("REGROUP") = "04"
            myRow("LIBELLE") = "Intérêts d'emprunt (hors véhicule)"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FD"))
            myRow("MODE") = QDatas_N.Rows(0)("FE")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FF"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Autres frais financiers et agios
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "FG"
            myRow("CODE2") = "FH"
            myRow("CODE3") = "FJ"
            myRow("REGROUP") = "04"
            myRow("LIBELLE") = "Autres frais financiers et agios"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FG"))
            myRow("MODE") = QDatas_N.Rows(0)("FH")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FJ"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Frais de comptabilité
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "FK"
            myRow("CODE2") = "FL"
            myRow("CODE3") = "FM"
            myRow("REGROUP") = "04"
            myRow("LIBELLE") = "Frais de comptabilité"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FK"))
            myRow("MODE") = QDatas_N.Rows(0)("FL")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FM"))
            DonneesTableauOG24.Rows.Add(myRow)

            'Amendes et pénalités
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "FN"
            myRow("CODE2") = "FP"
            myRow("CODE3") = "FQ"
            myRow("REGROUP") = "04"
            myRow("LIBELLE") = "Amendes et pénalités"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FN"))
            myRow("MODE") = QDatas_N.Rows(0)("FP")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FQ"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Plus value à court terme réintégrée
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "FR"
            myRow("CODE2") = "FS"
            myRow("CODE3") = "FT"
            myRow("REGROUP") = "04"
            myRow("LIBELLE") = "Plus value à court terme réintégrée"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FR"))
            myRow("MODE") = QDatas_N.Rows(0)("FS")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FT"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Moins value quote-part privée
            myRow = DonneesTableauOG24.NewRow
            myRow("CODE1") = "FU"
            myRow("CODE2") = "FV"
            myRow("CODE3") = "FW"
            myRow("REGROUP") = "04"
            myRow("LIBELLE") = "Moins value quote-part privée"
            myRow("MONTANT") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FU"))
            myRow("MODE") = QDatas_N.Rows(0)("FV")
            myRow("REINTEG") = DBnullDonneDoubleZero(QDatas_N.Rows(0)("FW"))
            DonneesTableauOG24.Rows.Add(myRow)


            'Autres charges non déductibles fiscalement
            For Each r In ParamOG.Rows
                If r("CODE") = "FX" Then
                    myRow = DonneesTableauOG24.NewRow
                    myRow("CODE1") = "FX"
                    myRow("CODE2") = "FY"
                    myRow("CODE3") = "FZ"
                    myRow("REGROUP") = "04"
                    myRow("LIBELLE") = r("LIBELLE")
                    myRow("MONTANT") = r("MONTANT")
                    myRow("MODE") = QDatas_N.Rows(0)("FY")
                    myRow("REINTEG") = r("MONTANT")
                    DonneesTableauOG24.Rows.Add(myRow)
                End If
            Next

        Catch ex As Exception
            ' The error is shown and reported as False, and the partly filled DonneesTableauOG24
            ' stays in place for the export.
            AfficherException(ex, "", "")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Builds DonneesTableauOG27 from one working row plus the detail entries returned for codes
    ''' AJ, AL and AR. AJ and AL always yield at least one row, using an empty placeholder when no
    ''' entry exists. AR yields exactly as many rows as there are entries, possibly none.
    ''' </summary>
    Public Function CalculerTableauOG27(exercice As Date, avecbrouillard As Boolean) As Boolean

        Try
            DonneesTableauOG27 = New DataTable
            DonneesTableauOG27.Columns.Add("REGROUP", GetType(String))
            DonneesTableauOG27.Columns.Add("LIBELLE", GetType(String))
            DonneesTableauOG27.Columns.Add("MONTANT", GetType(Double))
            DonneesTableauOG27.Columns.Add("CODE1", GetType(String))
            DonneesTableauOG27.Columns.Add("CODE2", GetType(String))

            Dim r As DataRow
            Dim QDatas_N As New DataTable

            ' Only these nine columns can receive Cumul totals. A paramOG row for OG27 whose
            ' Donnee names any other column makes the indexer throw inside TraiterParametrageOG,
            ' which ends that parameter pass.
            QDatas_N.Columns.Add("AB", GetType(Double))
            QDatas_N.Columns.Add("AC", GetType(Double))
            QDatas_N.Columns.Add("AD", GetType(Double))
            QDatas_N.Columns.Add("AE", GetType(Double))
            QDatas_N.Columns.Add("AF", GetType(Double))
            QDatas_N.Columns.Add("AS", GetType(Double))
            QDatas_N.Columns.Add("AM", GetType(Double))
            QDatas_N.Columns.Add("AN", GetType(Double))
            QDatas_N.Columns.Add("AP", GetType(Double))

            Dim myRow As DataRow
            Dim ParamOG As New DataTable

            r = QDatas_N.NewRow
            ' The row is filled by the parameter pass before being added. It must be added before
            ' the loops below reuse r as their loop variable.
            ParamOG = TraiterParametrageOG(exercice.Year, avecbrouillard, "OG27", r)
            QDatas_N.Rows.Add(r)

            ' Each detail entry coded AJ becomes its own row paired with label code AH, so two
            ' matching entries give two rows. TrouveAJ records whether any entry was found.
            Dim TrouveAJ As Boolean = False
            For Each r In ParamOG.Rows
                If r("CODE") = "AJ" Then
                    myRow = DonneesTableauOG27.NewRow()
                    myRow("CODE1") = "AH"
                    myRow("CODE2") = "AJ"
                    myRow("REGROUP") = "06"
                    myRow("LIBELLE") = r("LIBELLE")
                    myRow("MONTANT") = r("MONTANT")
                    DonneesTableauOG27.Rows.Add(myRow)
                    TrouveAJ = True
                End If
            Next
            ' Without any AJ entry, a zero row with an empty label is still added, so the export
            ' always writes the AH and AJ lines.
            If Not TrouveAJ Then
                myRow = DonneesTableauOG27.NewRow()
                myRow("CODE1") = "AH"
                myRow("CODE2") = "AJ"
                myRow("REGROUP") = "06"
                myRow("LIBELLE") = ""
                myRow("MONTANT") = 0
                DonneesTableauOG27.Rows.Add(myRow)
            End If

            ' Code AL gets the same handling as AJ, paired with label code AK and placed in group
            ' 32.
            Dim TrouveAL As Boolean = False
            For Each r In ParamOG.Rows
                If r("CODE") = "AL" Then
                    myRow = DonneesTableauOG27.NewRow()
                    myRow("CODE1") = "AK"
                    myRow("CODE2") = "AL"
                    myRow("REGROUP") = "32"
                    myRow("LIBELLE") = r("LIBELLE")
                    myRow("MONTANT") = r("MONTANT")
                    DonneesTableauOG27.Rows.Add(myRow)
                    TrouveAL = True
                End If
            Next
            If Not TrouveAL Then
                myRow = DonneesTableauOG27.NewRow()
                myRow("CODE1") = "AK"
                myRow("CODE2") = "AL"
                myRow("REGROUP") = "32"
                myRow("LIBELLE") = ""
                myRow("MONTANT") = 0
                DonneesTableauOG27.Rows.Add(myRow)
            End If

            'Plus value court terme étalée
            myRow = DonneesTableauOG27.NewRow
            ' These four rows have no CODE1, so the export writes only their CODE2 line. Their
            ' amounts are the Cumul totals in the working row and stay DBNull when no parameter
            ' targeted them; the export then formats them through DBnullDonneDoubleZero.
            myRow("CODE2") = "AS"
            myRow("REGROUP") = "43"
            myRow("LIBELLE") = "Plus value court terme étalée"
            myRow("MONTANT") = QDatas_N.Rows(0)("AS")
            DonneesTableauOG27.Rows.Add(myRow)

            'Déduction forfaitaire 2% Médecin secteur 1
            myRow = DonneesTableauOG27.NewRow
            myRow("CODE2") = "AM"
            myRow("REGROUP") = "43"
            myRow("LIBELLE") = "Déduction forfaitaire 2% Médecin secteur 1"
            myRow("MONTANT") = QDatas_N.Rows(0)("AM")
            DonneesTableauOG27.Rows.Add(myRow)

            'Déduction forfaitaire 3% Médecin secteur 1
            myRow = DonneesTableauOG27.NewRow
            myRow("CODE2") = "AN"
            myRow("REGROUP") = "43"
            myRow("LIBELLE") = "Déduction forfaitaire 3% Médecin secteur 1"
            myRow("MONTANT") = QDatas_N.Rows(0)("AN")
            DonneesTableauOG27.Rows.Add(myRow)

            'Déduction forfaitaire groupe III Médecin secteur 1
            myRow = DonneesTableauOG27.NewRow
            myRow("CODE2") = "AP"
            myRow("REGROUP") = "43"
            myRow("LIBELLE") = "Déduction forfaitaire groupe III Médecin secteur 1"
            myRow("MONTANT") = QDatas_N.Rows(0)("AP")
            DonneesTableauOG27.Rows.Add(myRow)

            ' Unlike AJ and AL, AR entries get no placeholder: zero entries means no AQ/AR row at
            ' all.
            For Each r In ParamOG.Rows
                If r("CODE") = "AR" Then
                    myRow = DonneesTableauOG27.NewRow()
                    myRow("CODE1") = "AQ"
                    myRow("CODE2") = "AR"
                    myRow("REGROUP") = "43"
                    myRow("LIBELLE") = r("LIBELLE")
                    myRow("MONTANT") = r("MONTANT")
                    DonneesTableauOG27.Rows.Add(myRow)
                End If
            Next


        Catch ex As Exception
            AfficherException(ex, "", "")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Rebuilds the balance state in Balances and recomputes DonneesBrouillon2035. It then fills a
    ''' single DonneesTableauOG31 row with treasury balances, parameter-driven totals and derived
    ''' lines. Returns False, leaving a table without columns, when CalculBrouillon2035 yields no
    ''' row; returns False after showing the exception if building the row throws.
    ''' </summary>
    Public Function CalculerTableauOG31(exercice As Date, avecbrouillard As Boolean) As Boolean

        Dim dtInit As Date = New Date(exercice.Year, 1, 1)
        Dim dtMax As Date = New Date(exercice.Year + 1, 1, 1)
        Dim typeEcr As eEcritures = IIf(avecbrouillard, eEcritures.Toutes, eEcritures.EcrituresValidees)

        ' The table is replaced before any check, so on the early False return below it is empty
        ' and the export writes nothing for OG31.
        DonneesTableauOG31 = New DataTable

        ' The three Balances calls run in this order before the treasury loop reads
        ' Balances.wfbal3, and before TraiterParametrageOG reads Balances.q1 to q4 and
        ' Balances.fdnp.
        Balances.EdiBal1(exercice.Year, avecbrouillard)

        'QDATAS N
        Balances.EdiBal2()

        'QDATAS N-1
        Balances.EdiBal3()

        DonneesBrouillon2035 = New DataTable
        ' This result also feeds every generic line code in later TraiterParametrageOG calls,
        ' including those made by the OG24 and OG27 calculators.
        DonneesBrouillon2035 = CalculBrouillon2035(exercice, avecbrouillard, True)
        If DonneesBrouillon2035.Rows.Count = 0 Then Return False


        Try
            ' There are five treasury slots, LIBCTPn, AAn and AJn for n = 0 to 4, holding a label
            ' and formatted text. The two-letter Double columns are the ones the export writes
            ' directly. LIBAZn/AZn and LIBBCn/BCn hold up to four labelled extra lines each.
            DonneesTableauOG31.Columns.Add("LIBCTP0", GetType(String))
            DonneesTableauOG31.Columns.Add("LIBCTP1", GetType(String))
            DonneesTableauOG31.Columns.Add("LIBCTP2", GetType(String))
            DonneesTableauOG31.Columns.Add("LIBCTP3", GetType(String))
            DonneesTableauOG31.Columns.Add("LIBCTP4", GetType(String))
            DonneesTableauOG31.Columns.Add("AA0", GetType(String))
            DonneesTableauOG31.Columns.Add("AA1", GetType(String))
            DonneesTableauOG31.Columns.Add("AA2", GetType(String))
            DonneesTableauOG31.Columns.Add("AA3", GetType(String))
            DonneesTableauOG31.Columns.Add("AA4", GetType(String))
            DonneesTableauOG31.Columns.Add("AA", GetType(Double))
            DonneesTableauOG31.Columns.Add("AB", GetType(Double))
            DonneesTableauOG31.Columns.Add("AC", GetType(Double))
            DonneesTableauOG31.Columns.Add("AD", GetType(Double))
            DonneesTableauOG31.Columns.Add("AE", GetType(Double))
            DonneesTableauOG31.Columns.Add("AF", GetType(Double))
            DonneesTableauOG31.Columns.Add("AG", GetType(Double))
            DonneesTableauOG31.Columns.Add("AX", GetType(Double))
            DonneesTableauOG31.Columns.Add("AY", GetType(Double))
            DonneesTableauOG31.Columns.Add("LIBAZ1", GetType(String))
            DonneesTableauOG31.Columns.Add("LIBAZ2", GetType(String))
            DonneesTableauOG31.Columns.Add("LIBAZ3", GetType(String))
            DonneesTableauOG31.Columns.Add("LIBAZ4", GetType(String))
            DonneesTableauOG31.Columns.Add("AZ1", GetType(Double))
            DonneesTableauOG31.Columns.Add("AZ2", GetType(Double))
            DonneesTableauOG31.Columns.Add("AZ3", GetType(Double))
            DonneesTableauOG31.Columns.Add("AZ4", GetType(Double))
            DonneesTableauOG31.Columns.Add("AH", GetType(Double))
            DonneesTableauOG31.Columns.Add("AJ0", GetType(String))
            DonneesTableauOG31.Columns.Add("AJ1", GetType(String))
            DonneesTableauOG31.Columns.Add("AJ2", GetType(String))
            DonneesTableauOG31.Columns.Add("AJ3", GetType(String))
            DonneesTableauOG31.Columns.Add("AJ4", GetType(String))
            DonneesTableauOG31.Columns.Add("AJ", GetType(Double))
            DonneesTableauOG31.Columns.Add("AK", GetType(Double))
            DonneesTableauOG31.Columns.Add("AL", GetType(Double))
            DonneesTableauOG31.Columns.Add("AM", GetType(Double))
            DonneesTableauOG31.Columns.Add("AN", GetType(Double))
            DonneesTableauOG31.Columns.Add("AW", GetType(Double))
            DonneesTableauOG31.Columns.Add("AP", GetType(Double))
            DonneesTableauOG31.Columns.Add("LIBBC1", GetType(String))
            DonneesTableauOG31.Columns.Add("LIBBC2", GetType(String))
            DonneesTableauOG31.Columns.Add("LIBBC3", GetType(String))
            DonneesTableauOG31.Columns.Add("LIBBC4", GetType(String))
            DonneesTableauOG31.Columns.Add("BC1", GetType(Double))
            DonneesTableauOG31.Columns.Add("BC2", GetType(Double))
            DonneesTableauOG31.Columns.Add("BC3", GetType(Double))
            DonneesTableauOG31.Columns.Add("BC4", GetType(Double))
            DonneesTableauOG31.Columns.Add("AQ", GetType(Double))
            DonneesTableauOG31.Columns.Add("AR", GetType(Double))
            DonneesTableauOG31.Columns.Add("AS", GetType(Double))
            DonneesTableauOG31.Columns.Add("AT", GetType(Double))
            DonneesTableauOG31.Columns.Add("AU", GetType(Double))
            DonneesTableauOG31.Columns.Add("AV", GetType(Double))

            '******************************************************************
            Dim r As DataRow
            ' AA and AJ start at zero so the treasury loop can add into them with +=.
            r = DonneesTableauOG31.NewRow
            r("AA") = 0
            r("AJ") = 0
            Dim k As Integer = 0
            Dim montantdeb As Double = 0
            Dim montantfin As Double = 0
            ' A balance row whose lib equals the label of one of the first five treasury accounts
            ' fills the next free slot k. The slot gets the label, the end amount (fin) in AAn and
            ' the start amount (deb) in AJn, both rounded to two decimals and stored as text. The
            ' Double totals AA and AJ collect the same amounts. Exit For stops at the first
            ' matching account, so a balance row counts once.
            For Each r2 As DataRow In Balances.wfbal3.Rows
                For i As Integer = 0 To 4
                    If (r2("lib") = Params.iCompta.ComptesTresorerie(i).Libelle) Then
                        montantfin = Arrondi(r2("fin"), 2)
                        r("LIBCTP" & k) = Params.iCompta.ComptesTresorerie(i).Libelle
                        r("AA" & k) = Format(montantfin, "# ### ##0.00")
                        r("AA") += montantfin
                        montantdeb = Arrondi(r2("deb"), 2)
                        r("AJ" & k) = Format(montantdeb, "# ### ##0.00")
                        r("AJ") += montantdeb
                        k += 1
                        Exit For
                    End If
                Next
            Next
            ' When fewer than four slots were used, cheques received, cheques to cash and card
            ' receipts are summed into the next slot under one combined label, but only if either
            ' total is non-zero. Example: with two treasury accounts matched, k is 2 and the
            ' combined line goes into LIBCTP2, AA2 and AJ2.
            If k < 4 Then
                Dim montantdebCHQ As Double = 0
                Dim montantfinCHQ As Double = 0
                For Each r2 As DataRow In Balances.wfbal3.Rows
                    If (r2("lib") = "Chèques reçus" Or r2("lib") = "Chèques reçus (à encaisser)" Or r2("lib") = "Cartes bancaires reçues") Then
                        montantfinCHQ += Arrondi(r2("fin"), 2)
                        montantdebCHQ += Arrondi(r2("deb"), 2)
                    End If
                Next
                If (montantfinCHQ <> 0 Or montantdebCHQ <> 0) Then
                    r("LIBCTP" & k) = "Chèques et CB non remis en banque"
                    r("AA" & k) = Format(montantfinCHQ, "# ### ##0.00")
                    r("AA") += montantfinCHQ
                    r("AJ" & k) = Format(montantdebCHQ, "# ### ##0.00")
                    r("AJ") += montantdebCHQ
                End If
            End If

            '// Placements financiers (BP) existant à la date de la clôture = cumul des lignes AA et AY et AX (ex AW avant 2015)
            r("AB") = 0
            ' Every column summed below is set to zero first, because a column that no parameter
            ' targets would stay DBNull and make the arithmetic throw. TraiterParametrageOG checks
            ' the empty LIBAZn and LIBBCn values before writing a label.
            r("AC") = 0
            r("AD") = 0
            r("AE") = 0
            r("AF") = 0
            r("AG") = 0
            r("AX") = 0
            r("AY") = 0
            r("LIBAZ1") = ""
            r("LIBAZ2") = ""
            r("LIBAZ3") = ""
            r("LIBAZ4") = ""
            r("AZ1") = 0
            r("AZ2") = 0
            r("AZ3") = 0
            r("AZ4") = 0

            '// Crédit bail : Tableau des cessions via crédit-bail
            r("AK") = 0
            r("AL") = 0
            r("AM") = 0
            r("AN") = 0
            r("AW") = 0
            r("AP") = 0
            r("LIBBC1") = ""
            r("LIBBC2") = ""
            r("LIBBC3") = ""
            r("LIBBC4") = ""
            r("BC1") = 0
            r("BC2") = 0
            r("BC3") = 0
            r("BC4") = 0

            ' Apart from the two totals, AS and AU are the only inputs to the final lines, so they
            ' also start at zero.
            r("AS") = 0
            r("AU") = 0

            ' The returned detail table is not kept; for OG31, only the Cumul totals and the AZ/BC
            ' labels written into r are used.
            TraiterParametrageOG(exercice.Year, avecbrouillard, "OG31", r)
            ' AH sums AA with AB through AZ4, and AQ sums AJ with AK through BC4. Then AR = AH -
            ' AQ, AT = AR + AS and AV = AU - AT. Example: AH 10000 and AQ 4000 give AR 6000; with
            ' AS 500, AT is 6500; with AU 7000, AV is 500.
            r("AH") = r("AA") + r("AB") + r("AC") + r("AD") + r("AE") + r("AF") + r("AG") + r("AX") + r("AY") + r("AZ1") + r("AZ2") + r("AZ3") + r("AZ4")
            r("AQ") = r("AJ") + r("AK") + r("AL") + r("AM") + r("AN") + r("AW") + r("AP") + r("BC1") + r("BC2") + r("BC3") + r("BC4")
            r("AR") = r("AH") - r("AQ")
            r("AT") = r("AR") + r("AS")
            r("AV") = r("AU") - r("AT")
            ' OG31 always has exactly this one row, and the export reads only Rows(0).
            DonneesTableauOG31.Rows.Add(r)

        Catch ex As Exception
            AfficherException(ex, "", "")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Reads the paramOG rows for one table and for the current chart or '*', ordered by Donnee.
    ''' For each row it first adds the amounts named in Ligne2035, then builds a SQL filter from the
    ''' include and exclude lists. With Cumul set, the filtered total is added into column Donnee of
    ''' r; otherwise each matching entry is appended to the returned table. Any exception stops the
    ''' whole pass and shows Err00089, and the partly filled table is still returned.
    ''' </summary>
    Private Function TraiterParametrageOG(ByVal annee As Integer, ByVal avecbrouillard As Boolean, ByVal tableau As String, ByVal r As DataRow) As DataTable

        'Création des paramétrages du ce tableau

        Dim TableParam As New DataTable
        TableParam.Columns.Add("CODE", GetType(String))
        TableParam.Columns.Add("LIBELLE", GetType(String))
        TableParam.Columns.Add("MONTANT", GetType(Double))

        Dim LibConstruit As String = ""
        Dim TypConstruit As String = ""
        Dim tableLibelleCompte As DataTable

        Try

            Dim ListeCode() As String
            Dim Code As String
            Dim Annexe As String = ""
            Dim FiltreCPT As String = ""
            Dim FiltreRUB As String = ""
            Dim FiltreCTP As String = ""
            Dim FiltrePCT As String = ""
            Dim FiltreDEPENSE As String = ""
            Dim where As String
            Dim wherefin As String
            Dim part As OutilsCompta.ePart

            Dim table As New DataTable
            Dim cmdTolic As New OleDbDataAdapter("select * from paramOG where tableau = ? and (PlanComptable = ? or PlanComptable = '*') order by Donnee", Params.iUtilisateur.Base)
            cmdTolic.SelectCommand.Parameters.AddWithValue("@tableau", tableau.ToUpper)
            cmdTolic.SelectCommand.Parameters.AddWithValue("@plan", If(Params.iCompta.PlanComptableAlpha, ""))
            cmdTolic.Fill(table)

            For Each r2 As DataRow In table.Rows

                ' Ligne2035 lists codes to add into column Donnee. Q1 to Q4 take the Balances
                ' totals, FDNP followed by 0 to 4 takes Balances.fdnp at that index, and any other
                ' non-empty code takes DonneesBrouillon2035 column MT plus the code. Example: "Q1
                ' 12" adds the rounded Balances.q1, then DonneesBrouillon2035's MT12.
                ListeCode = TraiterListeParametrage(r2("Ligne2035"))
                If Not IsNothing(ListeCode) Then
                    For Each Code In ListeCode
                        '///////////////////////////////////////////////////////////////////
                        '// Achats de marchandises
                        '//////////////////////////////////////////////////////////////////
                        If Code <> "" AndAlso IsDBNull(r(r2("Donnee"))) Then r(r2("Donnee")) = 0
                        If Code.ToUpper = "Q1" Then
                            ' The target column was set to 0 just above when it was DBNull.
                            r(r2("Donnee")) += Arrondi(Balances.q1, 2)

                        ElseIf Code.ToUpper = "Q2" Then
                            r(r2("Donnee")) += Arrondi(Balances.q2, 2)

                        ElseIf Code.ToUpper = "Q3" Then
                            r(r2("Donnee")) += Arrondi(Balances.q3, 2)

                        ElseIf Code.ToUpper = "Q4" Then
                            r(r2("Donnee")) += Arrondi(Balances.q4, 2)

                            '///////////////////////////////////////////////////////////////////
                            '// Autres immos
                            '//////////////////////////////////////////////////////////////////
                        ElseIf Left(Code.ToUpper, 4) = "FDNP" Then
                            'pour chaque  annexe, chaque compte 
                            Annexe = Right(Code, Len(Code) - 4)
                            ' The suffix after FDNP must be numeric: CDbl throws on anything else,
                            ' which ends the whole parameter pass through the outer Catch. Numbers
                            ' outside 0 to 4 add nothing.
                            If CDbl(Annexe) >= 0 And CDbl(Annexe) <= 4 Then
                                r(r2("Donnee")) += Arrondi(Balances.fdnp(Annexe), 2)
                            End If


                            '///////////////////////////////////////////////////////////////////
                            '// Autres 
                            '//////////////////////////////////////////////////////////////////
                        ElseIf Code <> "" Then
                            ' This needs DonneesBrouillon2035 to hold at least one row containing
                            ' that MT column; CalculerTableauOG31 is what fills it.
                            r(r2("Donnee")) += DonneesBrouillon2035.Rows(0)("MT" & Code)
                        End If
                    Next
                End If

                'CENTRALISAION DES CRITERES DE SELECTION
                '******************************************************************
                FiltreCPT = ""
                ' Include lists become OR groups: CPT and RUB match by prefix with LIKE, and CTP
                ' matches by equality. LitteralSql doubles single quotes so a code cannot close
                ' the literal. Empty items from the split are skipped.
                ListeCode = TraiterListeParametrage(r2("CPTinclus"))
                If Not IsNothing(ListeCode) Then
                    For Each Code In ListeCode
                        If Code = "" Then Continue For
                        If FiltreCPT <> "" Then FiltreCPT &= " OR "
                        FiltreCPT &= "CPT like '" & LitteralSql(Code) & "%'"
                    Next
                End If

                FiltreRUB = ""
                ListeCode = TraiterListeParametrage(r2("RUBinclus"))
                If Not IsNothing(ListeCode) Then
                    For Each Code In ListeCode
                        If Code = "" Then Continue For
                        If FiltreRUB <> "" Then FiltreRUB &= " OR "
                        FiltreRUB &= "RUB like '" & LitteralSql(Code) & "%'"
                    Next
                End If

                FiltreCTP = ""
                ListeCode = TraiterListeParametrage(r2("CTPinclus"))
                If Not IsNothing(ListeCode) Then
                    For Each Code In ListeCode
                        If Code = "" Then Continue For
                        If FiltreCTP <> "" Then FiltreCTP &= " OR "
                        FiltreCTP &= "CTP = '" & LitteralSql(Code) & "'"
                    Next
                End If

                FiltrePCT = ""
                ' PCT values are written as invariant-culture numbers. A non-numeric item makes
                ' NombreSql throw; the empty Catch swallows it, and the filter keeps only the
                ' items before it. Decimals must use a point, because commas are separators in
                ' TraiterListeParametrage.
                Try
                    ListeCode = TraiterListeParametrage(r2("PCTinclus"))
                    If Not IsNothing(ListeCode) Then
                        For Each Code In ListeCode
                            If Code = "" Then Continue For
                            Dim ValeurPCT As String = NombreSql(Code)
                            If FiltrePCT <> "" Then FiltrePCT &= " OR "
                            FiltrePCT &= "PCT = " & ValeurPCT
                        Next
                    End If
                Catch ex As Exception
                End Try

                'EXCLUSION
                '******************************************************************
                FiltreDEPENSE = ""

                ' Exclusions from CPT, RUB, CTP and PCT all go into one AND chain. For example,
                ' CPTexclus "65" with RUBexclus "36" gives CPT not like '65%' AND RUB not like
                ' '36%'.
                ListeCode = TraiterListeParametrage(r2("CPTexclus"))
                If Not IsNothing(ListeCode) Then
                    For Each Code In ListeCode
                        If Code = "" Then Continue For
                        If FiltreDEPENSE <> "" Then FiltreDEPENSE &= " AND "
                        FiltreDEPENSE &= "CPT not like '" & LitteralSql(Code) & "%'"
                    Next
                End If

                ListeCode = TraiterListeParametrage(r2("RUBexclus"))
                If Not IsNothing(ListeCode) Then
                    For Each Code In ListeCode
                        If Code = "" Then Continue For
                        If FiltreDEPENSE <> "" Then FiltreDEPENSE &= " AND "
                        FiltreDEPENSE &= "RUB not like '" & LitteralSql(Code) & "%'"
                    Next
                End If

                ListeCode = TraiterListeParametrage(r2("CTPexclus"))
                If Not IsNothing(ListeCode) Then
                    For Each Code In ListeCode
                        If Code = "" Then Continue For
                        If FiltreDEPENSE <> "" Then FiltreDEPENSE &= " AND "
                        FiltreDEPENSE &= "CTP <> '" & LitteralSql(Code) & "'"
                    Next
                End If

                Try
                    ListeCode = TraiterListeParametrage(r2("PCTexclus"))
                    If Not IsNothing(ListeCode) Then
                        For Each Code In ListeCode
                            If Code = "" Then Continue For
                            Dim ValeurPCT As String = NombreSql(Code)
                            If FiltreDEPENSE <> "" Then FiltreDEPENSE &= " AND "
                            FiltreDEPENSE &= "PCT <> " & ValeurPCT
                        Next
                    End If
                Catch ex As Exception
                End Try


                'COMPTES
                '******************************************************************
                where = ""
                where += IIf(FiltreCPT <> "", "(" & FiltreCPT & ")", "")
                ' Include groups are joined with AND, each in parentheses, so an entry must match
                ' one item of every non-empty include list.
                If where <> "" And FiltreRUB <> "" Then where &= " AND "
                where += IIf(FiltreRUB <> "", "(" & FiltreRUB & ")", "")
                If where <> "" And FiltreCTP <> "" Then where &= " AND "
                where += IIf(FiltreCTP <> "", "(" & FiltreCTP & ")", "")
                If where <> "" And FiltrePCT <> "" Then where &= " AND "
                where += IIf(FiltrePCT <> "", "(" & FiltrePCT & ")", "")

                wherefin = ""
                ' Example: CPTinclus "60 61" with RUBexclus "36" gives ((CPT like '60%' OR CPT
                ' like '61%')) AND (RUB not like '36%'). With only exclusions, the exclusion chain
                ' alone is the filter.
                If where <> "" And FiltreDEPENSE <> "" Then
                    wherefin = "(" + where + ") AND (" + FiltreDEPENSE + ")"
                ElseIf where <> "" Then
                    wherefin = where
                ElseIf FiltreDEPENSE <> "" Then
                    wherefin = FiltreDEPENSE
                End If

                ' A row with no include or exclude list contributes only its Ligne2035 codes, so a
                ' parameter without filters never reads the entry tables.
                If wherefin = "" Then Continue For
                ' Part decides how PCT splits each amount in CumulerMontants and ListerEcritures.
                ' PRIV keeps the 100 - PCT share, PROF keeps the PCT share, and anything else,
                ' including an empty value, keeps the whole amount.
                Select Case DBnullDonneVide(r2("Part")).ToUpper
                    Case "PRIV" : part = OutilsCompta.ePart.Privee
                    Case "PROF" : part = OutilsCompta.ePart.Professionnelle
                    Case Else : part = OutilsCompta.ePart.Tout
                End Select


                ' Cumul rows add to whatever Ligne2035 codes already put in the column, and
                ' several paramOG rows with the same Donnee also add up.
                If r2("Cumul") = True Then
                    If IsDBNull(r(r2("Donnee"))) Then r(r2("Donnee")) = 0
                    r(r2("Donnee")) += CumulerMontants(annee, wherefin, avecbrouillard, part)


                    ' For OG31 only, the first parameter row feeding AZ1 to AZ4 or BC1 to BC4
                    ' gives that line its label from the CPTinclus account. Later rows for the
                    ' same column leave the label alone, because it is no longer empty. AZ labels
                    ' get the rptLib00047 resource appended when the account's nomenclature type
                    ' is REC.
                    If tableau.ToUpper = "OG31" Then
                        'Récupération du nom de l'entreprise
                        tableLibelleCompte = Nothing
                        If r2("Donnee") = "AZ1" And r("LIBAZ1") = "" Then
                            LibConstruit = LireLibelleCompteNomenclature(r2("CPTinclus"), Nothing)
                            TypConstruit = LireTypeNomenclature(r2("CPTinclus"), tableLibelleCompte)
                            r("LIBAZ1") = LibConstruit & IIf(TypConstruit = "REC", Ressources.LireChaine("rptLib00047", False), "")
                        ElseIf r2("Donnee") = "AZ2" And r("LIBAZ2") = "" Then
                            LibConstruit = LireLibelleCompteNomenclature(r2("CPTinclus"), Nothing)
                            TypConstruit = LireTypeNomenclature(r2("CPTinclus"), tableLibelleCompte)
                            r("LIBAZ2") = LibConstruit & IIf(TypConstruit = "REC", Ressources.LireChaine("rptLib00047", False), "")
                        ElseIf r2("Donnee") = "AZ3" And r("LIBAZ3") = "" Then
                            LibConstruit = LireLibelleCompteNomenclature(r2("CPTinclus"), Nothing)
                            TypConstruit = LireTypeNomenclature(r2("CPTinclus"), tableLibelleCompte)
                            r("LIBAZ3") = LibConstruit & IIf(TypConstruit = "REC", Ressources.LireChaine("rptLib00047", False), "")
                        ElseIf r2("Donnee") = "AZ4" And r("LIBAZ4") = "" Then
                            LibConstruit = LireLibelleCompteNomenclature(r2("CPTinclus"), Nothing)
                            TypConstruit = LireTypeNomenclature(r2("CPTinclus"), tableLibelleCompte)
                            r("LIBAZ4") = LibConstruit & IIf(TypConstruit = "REC", Ressources.LireChaine("rptLib00047", False), "")
                        ElseIf r2("Donnee") = "BC1" And r("LIBBC1") = "" Then
                            LibConstruit = LireLibelleCompteNomenclature(r2("CPTinclus"), Nothing)
                            r("LIBBC1") = LibConstruit
                        ElseIf r2("Donnee") = "BC2" And r("LIBBC2") = "" Then
                            LibConstruit = LireLibelleCompteNomenclature(r2("CPTinclus"), Nothing)
                            r("LIBBC2") = LibConstruit
                        ElseIf r2("Donnee") = "BC3" And r("LIBBC3") = "" Then
                            LibConstruit = LireLibelleCompteNomenclature(r2("CPTinclus"), Nothing)
                            r("LIBBC3") = LibConstruit
                        ElseIf r2("Donnee") = "BC4" And r("LIBBC4") = "" Then
                            LibConstruit = LireLibelleCompteNomenclature(r2("CPTinclus"), Nothing)
                            r("LIBBC4") = LibConstruit
                        End If
                    End If
                Else
                    ' Non-Cumul rows leave r untouched: each matching entry becomes one returned
                    ' row with CODE = Donnee. This is how OG24 finds FX entries and OG27 finds AJ,
                    ' AL and AR entries.
                    ListerEcritures(annee, wherefin, avecbrouillard, part, r2("Donnee"), TableParam)
                End If
            Next

        Catch ex As Exception

            ' After this message the caller still receives TableParam and a partly filled r, and
            ' its own return value stays True.
            AfficherException(ex, "", "")
            MessageErreur("MsgErreur", "Err00089", "", "", Nothing, Nothing)
        End Try

        Return TableParam

    End Function

    ''' <summary>
    ''' Turns spaces, semicolons and slashes into commas, then splits. For example, "60; 61/62"
    ''' gives {"60", "", "61", "62"}. These empty items are why every consumer skips Code = "".
    ''' </summary>
    Private Function TraiterListeParametrage(p As Object) As String()
        Dim s As String = DBnullDonneVide(p)
        s = s.Replace(" ", ",")
        s = s.Replace(";", ",")
        s = s.Replace("/", ",")
        Return Split(s, ",")
    End Function

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal: l'x becomes l''x.
    ''' </summary>
    Private Function LitteralSql(valeur As String) As String
        Return valeur.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Parses the value and prints it back with the invariant culture, so the SQL text always uses
    ''' a point; " 12.5 " gives 12.5. Unparseable text throws FormatException to the caller.
    ''' </summary>
    Private Function NombreSql(valeur As String) As String
        Dim nombre As Double = Double.Parse(valeur.Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture)
        Return nombre.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Sums the year's entries matching Where from agfecr, and also from agfbro when avecbrouillard
    ''' is set. PRIV and PROF round each entry's share to two decimals before adding it, while the
    ''' whole-amount case adds unrounded values. On an exception, Err00090 is shown and the function
    ''' ends without a Return, so the caller receives 0.
    ''' </summary>
    Private Function CumulerMontants(annee As Integer, Where As String, avecbrouillard As Boolean, part As ePart) As Double
        Try
            Dim montant As Double

            Dim table As New DataTable
            If avecbrouillard Then
                ' The date range covers the whole calendar year annee. Where is appended after
                ' AND, so it must be a complete condition, as TraiterParametrageOG builds it.
                Dim CmdTolic1 As New OleDbDataAdapter("select * from agfbro where (DAT >= #01/01/" & annee & "# and DAT <= #12/31/" & annee & "#) AND " & Where, Params.iUtilisateur.Base)
                Dim tbl As New DataTable
                CmdTolic1.Fill(tbl)
                If tbl.Rows.Count > 0 Then table.Merge(tbl)
            End If

            Dim CmdTolic As New OleDbDataAdapter("select * from agfecr where (DAT >= #01/01/" & annee & "# and DAT <= #12/31/" & annee & "#) AND " & Where, Params.iUtilisateur.Base)
            Dim tbl2 As New DataTable
            CmdTolic.Fill(tbl2)
            If tbl2.Rows.Count > 0 Then table.Merge(tbl2)

            ' Rows with mon = 1 are converted through Francs2Euros first. Example with MTE 200 and
            ' PCT 75: PROF adds 150, PRIV adds 50 and the whole-amount case adds 200.
            For Each r As DataRow In table.Rows
                If r("mon") = 1 Then
                    r("MTE") = Francs2Euros(r("MTE"))
                End If

                Select Case part
                    Case ePart.Privee
                        montant += Arrondi(r("MTE") * ((100 - r("PCT")) / 100), 2)
                    Case ePart.Professionnelle
                        montant += Arrondi(r("MTE") * (r("PCT") / 100), 2)
                    Case ePart.Tout
                        montant += r("MTE")
                End Select

            Next
            Return montant

        Catch ex As Exception
            AfficherException(ex, "", "")
            MessageErreur("MsgErreur", "Err00090", "", "", Nothing, Nothing)
        End Try

    End Function

    ''' <summary>
    ''' Uses the same selection and share rules as CumulerMontants, but appends one row per entry to
    ''' tableliste instead of summing. Each row gets CODE = Code, LIBELLE from LIB and MONTANT from
    ''' the computed share. On an exception, the rows already added remain.
    ''' </summary>
    Private Sub ListerEcritures(annee As Integer, Where As String, avecbrouillard As Boolean, part As ePart, Code As String, tableliste As DataTable)
        Try
            Dim montantCalcule As Double

            Dim table As New DataTable
            If avecbrouillard Then
                Dim CmdTolic1 As New OleDbDataAdapter("select * from agfbro where (DAT >= #01/01/" & annee & "# and DAT <= #12/31/" & annee & "#) AND " & Where, Params.iUtilisateur.Base)
                Dim tbl As New DataTable
                CmdTolic1.Fill(tbl)
                If tbl.Rows.Count > 0 Then table.Merge(tbl)
            End If

            Dim CmdTolic As New OleDbDataAdapter("select * from agfecr where (DAT >= #01/01/" & annee & "# and DAT <= #12/31/" & annee & "#) AND " & Where, Params.iUtilisateur.Base)
            Dim tbl2 As New DataTable
            CmdTolic.Fill(tbl2)
            If tbl2.Rows.Count > 0 Then table.Merge(tbl2)

            For Each r As DataRow In table.Rows

                'Convert la de devise en euro
                If r("mon") = 1 Then r("MTE") = Francs2Euros(r("MTE"))

                'Si le code a lister a une part
                Select Case part
                    Case ePart.Privee : montantCalcule = Arrondi(r("MTE") * ((100 - r("PCT")) / 100), 2)
                    Case ePart.Professionnelle : montantCalcule = Arrondi(r("MTE") * (r("PCT") / 100), 2)
                    Case ePart.Tout : montantCalcule = r("MTE")
                End Select

                Dim newrow As DataRow = tableliste.NewRow
                newrow("CODE") = Code
                newrow("LIBELLE") = r("LIB")
                newrow("MONTANT") = montantCalcule
                tableliste.Rows.Add(newrow)
            Next

        Catch ex As Exception
            AfficherException(ex, "", "")
            MessageErreur("MsgErreur", "Err00090", "", "", Nothing, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces this user base's paramOG rows for one table with the same table's rows from the
    ''' reference base, copying every column except ID. Returns True when the insert succeeds and
    ''' False after showing any exception. The reference connection is closed in Finally.
    ''' </summary>
    Public Function ReinitialiserParametrage(Tableau As String) As Boolean
        Dim CnxDestination As OleDbConnection = Nothing
        Try
            'Purge du PARAM 
            Dim cmde As New OleDbCommand("DELETE from PARAMOG where tableau = ?", Params.iUtilisateur.Base)
            cmde.Parameters.AddWithValue("@tableau", If(Tableau, ""))
            ' The delete runs at once and outside any transaction, so if opening or reading the
            ' reference base then fails, the user base is left with no parameter rows for that
            ' table.
            cmde.ExecuteNonQuery()

            'Balayage du master
            CnxDestination = New OleDbConnection(Params.iSysteme.Connexion & Params.iSysteme.CheminBaseReference)
            ' Rows are read from the reference base through this connection, built from the system
            ' connection string and the reference base path.
            CnxDestination.Open()

            Dim CmdLecteur As New OleDbDataAdapter("select * from PARAMOG where tableau = ?", CnxDestination)
            CmdLecteur.SelectCommand.Parameters.AddWithValue("@tableau", If(Tableau, ""))
            Dim TableLecture As New DataTable
            CmdLecteur.Fill(TableLecture)

            Dim CmdInsert As New OleDbDataAdapter("select * from PARAMOG where tableau = ?", Params.iUtilisateur.Base)
            CmdInsert.SelectCommand.Parameters.AddWithValue("@tableau", If(Tableau, ""))
            Dim TableInsert As New DataTable
            ' The command builder derives the INSERT that Update runs for each added row from this
            ' select.
            Dim CbInsert As New OleDbCommandBuilder(CmdInsert)
            CmdInsert.Fill(TableInsert)

            'Pour chaque source
            For Each RowLecteur As DataRow In TableLecture.Rows

                'Créé une ligne vide dans la table insert
                Dim RowInsert As DataRow = TableInsert.NewRow

                'alimente la ligne vide avec les colonnes adéquates
                For i As Integer = 0 To TableLecture.Columns.Count - 1
                    ' ID is left out so the copied rows do not carry the reference base's ID
                    ' values. The other columns are matched by name, so both PARAMOG tables must
                    ' share their column names.
                    If TableLecture.Columns(i).ColumnName.ToUpper <> "ID" Then
                        RowInsert(TableLecture.Columns(i).ColumnName) = RowLecteur(TableLecture.Columns(i).ColumnName)
                    End If
                Next

                'insere la ligne vide dans la table à updater
                TableInsert.Rows.Add(RowInsert)
            Next

            ' All added rows are sent as inserts in this single Update call.
            CmdInsert.Update(TableInsert)
            Return True

        Catch ex As Exception
            AfficherException(ex, "", "")
            Return False
        Finally
            If Not IsNothing(CnxDestination) Then
                If CnxDestination.State = ConnectionState.Open Then CnxDestination.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the OG24 reintegration mode for one parameter code. It needs exactly one OG24
    ''' paramOG row for that Donnee in the current chart or '*'. That row's CPTinclus is taken whole
    ''' as a single account code and looked up in AGFPLC. Any missing step or any exception leaves
    ''' the default "0".
    ''' </summary>
    Private Function OG24_DeterminerModeDeReintegration(Donnee As String) As String
        Dim mode As String = "0"
        Dim compte As String = ""

        Try

            'Déterminer le compte associé au paramétrage
            Dim CmdSql As New OleDbDataAdapter("select * from PARAMOG where (PlanComptable = ? or PlanComptable = '*') and Tableau = 'OG24' and Donnee = ?", Params.iUtilisateur.Base)
            CmdSql.SelectCommand.Parameters.AddWithValue("@plan", If(Params.iCompta.PlanComptableAlpha, ""))
            CmdSql.SelectCommand.Parameters.AddWithValue("@donnee", If(Donnee, ""))

            Dim cb As New OleDbCommandBuilder(CmdSql)
            Dim tbl As New DataTable
            CmdSql.Fill(tbl)
            ' Zero matching parameter rows, or several, both leave the default mode.
            If tbl.Rows.Count = 1 Then
                compte = DBnullDonneVide(tbl.Rows(0)("CPTinclus"))

                If compte <> "" Then

                    'Déterminer le regroupement de l"état 2035 associé à ce paramétrage
                    Dim rr As DataRow = LireLigne("select * from AGFPLC where code = '" & LitteralSql(compte) & "'", Params.iUtilisateur.Base, Nothing)
                    If Not IsNothing(rr) Then

                        ' RUB 36 gives "1"; otherwise a non-zero PCT gives "2", and anything else
                        ' gives "3". Example: an account with RUB 60 and PCT 50 yields "2".
                        If rr("RUB") = "36" Then
                            mode = "1"
                        ElseIf rr("PCT") <> 0 Then
                            mode = "2"
                        Else
                            mode = "3"
                        End If

                    End If
                End If
            End If


        Catch ex As Exception
        End Try


        Return mode

    End Function

#Region "Balance de clôture"

    ''' <summary>
    ''' Counterpart account code and label, handed from the Trouver... helpers to
    ''' CumulerMontantBalance.
    ''' </summary>
    Private Class cCompteAssocie
        Public Code As String
        Public Libelle As String
    End Class

    ''' <summary>
    ''' The side a movement is posted to in CumulerMontantBalance.
    ''' </summary>
    Private Enum eDebitCredit
        Debit = 1
        Credit = 2
    End Enum
    ''' <summary>
    ''' Chooses between the apport and the retrait forfait/OD accounts for type 9 entries.
    ''' </summary>
    Private Enum eApportRetrait
        Apport = 1
        Retrait = 2
    End Enum

    ''' <summary>
    ''' Counterpart accounts read from agfsys6 rows with cle BAL. Code0 to Code7 (there is no 5) map
    ''' CTP values, and the three type 9 pairs serve amortisation and forfait/OD entries. All fields
    ''' are empty until ChargementParametrageBalance fills them.
    ''' </summary>
    Public Class cParamBalanceCloture
        Public Code0 As String = ""
        Public Lib0 As String = ""
        Public Code1 As String = ""
        Public Lib1 As String = ""
        Public Code2 As String = ""
        Public Lib2 As String = ""
        Public Code3 As String = ""
        Public Lib3 As String = ""
        Public Code4 As String = ""
        Public Lib4 As String = ""
        Public Code6 As String = ""
        Public Lib6 As String = ""
        Public Code7 As String = ""
        Public Lib7 As String = ""
        Public Code9_Amortissement As String = ""
        Public Lib9_Amortissement As String = ""
        Public Code9_ForfaitEtOD_Apport As String = ""
        Public Lib9_ForfaitEtOD_Apport As String = ""
        Public Code9_ForfaitEtOD_Retrait As String = ""
        Public Lib9_ForfaitEtOD_Retrait As String = ""

    End Class


    ''' <summary>
    ''' Builds the closing balance in four steps. It posts opening balances from treasury accounts
    ''' and nomenclature SOLDINI, then every entry from the start of year ExerciceEC to the end of
    ''' the exercice year. Then it splits closing debit and credit, and finally sorts both tables.
    ''' Errors in the entry pass show Err00097, but the function still returns True with the tables
    ''' as built; only earlier errors give False.
    ''' </summary>
    Public Function CalculerBalanceDeCloture(exercice As DateTime, avecbrouillard As Boolean) As Boolean

        Try

            ' Parameters must be loaded before any Trouver... helper runs, and
            ' TableLectureTypeCompte is reset to Nothing for this run.
            ChargementParametrageBalance()
            TableLectureTypeCompte = Nothing
            Dim TableLectureLibCpt As DataTable = Nothing
            Dim CA As cCompteAssocie
            Dim dtdebut As New DateTime(exercice.Year, 1, 1)

            '// Table de la balance
            DonneesBalanceDeCloture = New DataTable
            DonneesBalanceDeCloture.Columns.Add("COMPTE", GetType(String))
            DonneesBalanceDeCloture.Columns.Add("COMPTETRESORERIE", GetType(String))
            DonneesBalanceDeCloture.Columns.Add("LIBELLECOMPTE", GetType(String))
            DonneesBalanceDeCloture.Columns.Add("TYPECOMPTE", GetType(String))
            DonneesBalanceDeCloture.Columns.Add("SOLDEDEBUT", GetType(Double))
            DonneesBalanceDeCloture.Columns.Add("MONTANTCREDIT", GetType(Double))
            DonneesBalanceDeCloture.Columns.Add("MONTANTDEBIT", GetType(Double))
            DonneesBalanceDeCloture.Columns.Add("SOLDECREDIT", GetType(Double))
            DonneesBalanceDeCloture.Columns.Add("SOLDEDEBIT", GetType(Double))

            '//Table des écritures
            EcrituresBalanceDeCloture = New DataTable
            EcrituresBalanceDeCloture.Columns.Add("COMPTE", GetType(String))
            EcrituresBalanceDeCloture.Columns.Add("COMPTETRESORERIE", GetType(String))
            EcrituresBalanceDeCloture.Columns.Add("LIBELLECOMPTE", GetType(String))
            EcrituresBalanceDeCloture.Columns.Add("COMPTEECRITURE", GetType(String))
            EcrituresBalanceDeCloture.Columns.Add("LIBELLEECRITURE", GetType(String))
            EcrituresBalanceDeCloture.Columns.Add("MONTANTCREDIT", GetType(Double))
            EcrituresBalanceDeCloture.Columns.Add("MONTANTDEBIT", GetType(Double))
            EcrituresBalanceDeCloture.Columns.Add("MONTANTCREDITPROF", GetType(Double)) '// utile pour compte de débiteurs divers non déductibles
            EcrituresBalanceDeCloture.Columns.Add("MONTANTDEBITPROF", GetType(Double))  '// utile pour compte de débiteurs divers non déductibles

            '//Ajout des comptes de Tresorerie Avec Solde de Départ
            '********************************************************************

            LireLibelleCompteNomenclature("0", TableLectureLibCpt)

            ' The loop over TableLectureLibCpt further down relies on the
            ' LireLibelleCompteNomenclature call above to fill it, since it is Nothing before that
            ' call. Treasury accounts with a non-zero opening balance are posted with amount 0 and
            ' that balance as soldeini. Because comptetres is set, the row's type is DEP and
            ' SOLDEDEBUT holds the negated balance.
            For Each CompteTresorerie As Params.CompteTresorerie In Params.iCompta.ComptesTresorerie
                If CompteTresorerie.SoldeDebutExEnEuros <> 0 Then
                    CA = TrouverCompteAssocie(CompteTresorerie.NoCompte.ToString, TableLectureLibCpt)
                    CumulerMontantBalance(dtdebut, dtdebut, CA.Code, CompteTresorerie.NoCompte.ToString, CA.Libelle, "", "", eDebitCredit.Credit, 0, CompteTresorerie.SoldeDebutExEnEuros, 0)
                End If
            Next

            '//Ajout des comptes avec Solde de Départ
            '********************************************************************

            For Each r As DataRow In TableLectureLibCpt.Rows
                ' Nomenclature accounts with a non-zero SOLDINI are opened the same way, but
                ' without a treasury number. Their type therefore comes from LireTypeNomenclature,
                ' and only DEP accounts get a negated balance.
                If r("SOLDINI") <> 0 Then
                    CumulerMontantBalance(dtdebut, dtdebut, r("code"), "", r("libelle"), "", "", eDebitCredit.Credit, 0, r("soldini"), 0)
                End If
            Next


            '//Calcul des écritures
            '********************************************************************
            Try

                Dim tableParcours As New DataTable
                Dim anneemax As String = CStr(exercice.Year)
                If avecbrouillard Then
                    ' Reading starts at year ExerciceEC, so earlier entries can be folded into
                    ' SOLDEDEBUT by CumulerMontantBalance. Each table is ordered by DAT then ID,
                    ' and drafts are merged before validated entries, so the ordering holds within
                    ' each table only.
                    Dim CmdTolic1 As OleDbDataAdapter = New OleDbDataAdapter("select * from agfbro where (DAT >= #01/01/" & Params.iUtilisateur.ExerciceEC & "# and DAT <= #12/31/" & anneemax & "#) ORDER BY DAT,ID", Params.iUtilisateur.Base)
                    Dim tbl1 As New DataTable
                    CmdTolic1.Fill(tbl1)
                    If tbl1.Rows.Count > 0 Then tableParcours.Merge(tbl1)
                End If

                Dim CmdTolic2 As OleDbDataAdapter = New OleDbDataAdapter("select * from agfecr where (DAT >= #01/01/" & Params.iUtilisateur.ExerciceEC & "# and DAT <= #12/31/" & anneemax & "#) ORDER BY DAT,ID", Params.iUtilisateur.Base)
                Dim tbl2 As New DataTable
                CmdTolic2.Fill(tbl2)
                If tbl2.Rows.Count > 0 Then tableParcours.Merge(tbl2)

                Dim montantCalculMont As Double

                Dim DebitCredit As String = ""
                Dim montantCalculMontPrivee As Double
                Dim montantecriture As Double

                For Each r2 As DataRow In tableParcours.Rows

                    If r2("mon") = 1 Then
                        montantecriture = Arrondi(Francs2Euros(r2("MTE")), 2)
                    Else
                        montantecriture = Arrondi(r2("MTE"), 2)
                    End If

                    ' The professional share uses 100 - PCT when RUB starts with 6, 7 or 9, and
                    ' PCT otherwise; the private part is the rest. Example with 120 and PCT 25:
                    ' RUB 60 gives pro 90 and private 30, while RUB 20 gives pro 30 and private
                    ' 90. InStr also returns a positive value for an empty RUB, so an empty RUB
                    ' takes the 100 - PCT branch.
                    montantCalculMont = Arrondi(montantecriture * IIf((InStr("679", Left(r2("RUB"), 1)) > 0), 100 - r2("PCT"), r2("PCT")) / 100, 2)
                    montantCalculMontPrivee = montantecriture - montantCalculMont

                    ' Types A and R without a TIE value credit the pro part to CPT and the private
                    ' part to the exploitant retrait account, and debit the full amount to the
                    ' counterpart. A or R entries with a TIE, and any type other than A, R and D,
                    ' are not posted.
                    If (r2("TYP") = "A" Or r2("TYP") = "R") And DBnullDonneVide(r2("TIE")) = "" Then

                        '//Si montant Pro
                        '********************************************************************
                        If montantCalculMont <> 0 Then
                            CumulerMontantBalance(dtdebut, r2("DAT"), r2("CPT"), "", LireLibelleCompteNomenclature(r2("CPT"), TableLectureLibCpt),
                                                  r2("CPT"), r2("LIB"), eDebitCredit.Credit, montantCalculMont)
                        End If

                        '//Si montant Dépensé Privée
                        '********************************************************************
                        If montantCalculMontPrivee <> 0 Then
                            CumulerMontantBalance(dtdebut, r2("DAT"), Params.iCompta.DefExploitantRetrait, "", LireLibelleCompteNomenclature(Params.iCompta.DefExploitantRetrait, TableLectureLibCpt),
                                                  r2("CPT"), r2("LIB"), eDebitCredit.Credit, montantCalculMontPrivee)
                        End If

                        '//Ecriture avec CTP : On écrit directement le compte dans la balance
                        '********************************************************************
                        If r2("CTP") = "9" Then
                            ' CTP 9 uses the forfait/OD retrait account rather than
                            ' TrouverCompteAssocie, whose mapping covers only 0 to 7.
                            CA = TrouverCompteAssocieForfaitEtOD(r2("CTP"), eApportRetrait.Retrait, TableLectureLibCpt)
                            CumulerMontantBalance(dtdebut, r2("DAT"), CA.Code, r2("CTP"), CA.Libelle, r2("CPT"), r2("LIB"), eDebitCredit.Debit, montantecriture, 0)
                        Else
                            CA = TrouverCompteAssocie(r2("CTP"), TableLectureLibCpt)
                            CumulerMontantBalance(dtdebut, r2("DAT"), CA.Code, r2("CTP"), CA.Libelle, r2("CPT"), r2("LIB"), eDebitCredit.Debit, montantecriture, 0)
                        End If

                    ElseIf r2("TYP") = "D" Then
                        '//Si montant Pro
                        '********************************************************************
                        If montantCalculMont <> 0 Then
                            CumulerMontantBalance(dtdebut, r2("DAT"), r2("CPT"), "", LireLibelleCompteNomenclature(r2("CPT"), TableLectureLibCpt),
                                                  r2("CPT"), r2("LIB"), eDebitCredit.Debit, montantCalculMont)
                        End If

                        '//Si montant Dépensé Privée
                        '********************************************************************
                        If montantCalculMontPrivee <> 0 Then
                            CumulerMontantBalance(dtdebut, r2("DAT"), Params.iCompta.DefExploitantRetrait, "", LireLibelleCompteNomenclature(Params.iCompta.DefExploitantRetrait, TableLectureLibCpt),
                                                  r2("CPT"), r2("LIB"), eDebitCredit.Debit, montantCalculMontPrivee)
                        End If

                        '//Ecriture avec CTP : On écrit directement le compte dans la balance
                        '********************************************************************
                        If r2("CTP") = 9 Then
                            ' Type D swaps the sides: the pro and private parts are debits and the
                            ' counterpart is credited. With CTP 9, RUB 41 goes to the amortisation
                            ' account and any other RUB goes to the forfait/OD apport account.
                            ' That apport movement also carries the pro share MTE × PCT / 100 for
                            ' the PROF columns.
                            If r2("RUB") = "41" Then
                                '// 2036
                                CA = TrouverCompteAssocieAmortissement(r2("CTP"), TableLectureLibCpt)
                                CumulerMontantBalance(dtdebut, r2("DAT"), CA.Code, r2("CTP"), CA.Libelle, r2("CPT"), r2("LIB"), eDebitCredit.Credit, montantecriture, 0)
                            Else
                                '// 2430
                                CA = TrouverCompteAssocieForfaitEtOD(r2("CTP"), eApportRetrait.Apport, TableLectureLibCpt)
                                CumulerMontantBalance(dtdebut, r2("DAT"), CA.Code, r2("CTP"), CA.Libelle, r2("CPT"), r2("LIB"), eDebitCredit.Credit, montantecriture, 0,
                                                      (montantecriture * r2("PCT")) / 100)
                            End If
                        Else
                            CA = TrouverCompteAssocie(r2("CTP"), TableLectureLibCpt)
                            CumulerMontantBalance(dtdebut, r2("DAT"), CA.Code, r2("CTP"), CA.Libelle, r2("CPT"), r2("LIB"), eDebitCredit.Credit, montantecriture)
                        End If
                    End If
                Next

                ' The closing balance is SOLDEDEBUT - MONTANTDEBIT + MONTANTCREDIT. Rows with a
                ' COMPTETRESORERIE value split it by sign; other DEP rows always put the negated
                ' value in SOLDEDEBIT, and the remaining rows always put it in SOLDECREDIT.
                ' Example: a treasury row opened at 1000 (stored as -1000) with 300 debit and 500
                ' credit ends at -800, giving SOLDEDEBIT 800.
                Dim soldefin As Double = 0
                For Each r3 As DataRow In DonneesBalanceDeCloture.Rows
                    soldefin = r3("SOLDEDEBUT") - r3("MONTANTDEBIT") + r3("MONTANTCREDIT")
                    If r3("COMPTETRESORERIE") <> "" Then
                        If soldefin >= 0 Then
                            r3("SOLDECREDIT") = soldefin
                            r3("SOLDEDEBIT") = 0
                        Else
                            r3("SOLDECREDIT") = 0
                            r3("SOLDEDEBIT") = -soldefin
                        End If
                    Else
                        If r3("TYPECOMPTE") = "DEP" Then
                            r3("SOLDECREDIT") = 0
                            r3("SOLDEDEBIT") = -soldefin
                        Else
                            r3("SOLDECREDIT") = soldefin
                            r3("SOLDEDEBIT") = 0
                        End If
                    End If
                Next

                Dim dv As DataView

                ' ToTable makes a sorted copy and the module field is replaced by it; the export
                ' writes rows in this order.
                DonneesBalanceDeCloture.DefaultView.Sort = "COMPTE"
                dv = DonneesBalanceDeCloture.DefaultView
                DonneesBalanceDeCloture = dv.ToTable

                EcrituresBalanceDeCloture.DefaultView.Sort = "COMPTE, COMPTEECRITURE"
                dv = EcrituresBalanceDeCloture.DefaultView
                EcrituresBalanceDeCloture = dv.ToTable

            Catch ex As Exception
                ' The error is shown and the function falls through to Return True, keeping
                ' whatever rows were already posted.
                AfficherException(ex, "", "")
                MessageErreur("MsgErreur", "Err00097", "", "", Nothing, Nothing)
            End Try

            Return True

        Catch ex As Exception
            AfficherException(ex, "", "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Posts one movement into DonneesBalanceDeCloture, creating the account row on first use;
    ''' dated movements also add a detail row to EcrituresBalanceDeCloture. soldeini is read only
    ''' when the row is created, so an opening balance for an account that already exists is
    ''' dropped. A call with both montant and soldeini equal to zero does nothing.
    ''' </summary>
    Private Sub CumulerMontantBalance(datedebut As DateTime, dateecriture As DateTime, compte As String, comptetres As String, libelle As String, compteecriture As String, libelleecriture As String,
                                      dc As eDebitCredit, montant As Double, Optional soldeini As Double = 0, Optional montantpro As Double = 0)

        ' A treasury number makes the type DEP without any lookup. The type is stored only when
        ' the row is created, so the first call for an account fixes it.
        Dim typecompte As String = IIf(comptetres = "", LireTypeNomenclature(compte, TableLectureTypeCompte), "DEP")
        If montant = 0 And soldeini = 0 Then Exit Sub

        '//Récupération du сompte s'il existe déjà
        '************************************************************
        Dim r() As DataRow = DonneesBalanceDeCloture.Select("COMPTE = '" & compte & "'")
        ' Rows are found by an exact COMPTE match in a Select filter, so each account code has at
        ' most one row.
        If r.Length < 1 Then

            '//Création du compte s'il n''existe pas 
            '************************************************************
            Dim myRow As DataRow = DonneesBalanceDeCloture.NewRow
            myRow("COMPTE") = compte
            myRow("COMPTETRESORERIE") = comptetres
            myRow("LIBELLECOMPTE") = libelle
            myRow("TYPECOMPTE") = typecompte

            'Solde de début
            If typecompte = "DEP" Then
                ' DEP rows store the opening balance negated.
                myRow("SOLDEDEBUT") = -soldeini
            Else
                myRow("SOLDEDEBUT") = soldeini
            End If

            myRow("MONTANTDEBIT") = 0
            myRow("MONTANTCREDIT") = 0
            myRow("SOLDEDEBIT") = 0
            myRow("SOLDECREDIT") = 0

            DonneesBalanceDeCloture.Rows.Add(myRow)

            ' The array is resized to one element so the code below can use r(0) whether the row
            ' was found or just created.
            Array.Resize(r, 1)
            r(0) = myRow
        End If


        '//Ecritures sur la période
        '************************************************************
        If dateecriture >= datedebut Then

            ' Movements dated on or after datedebut add to the period totals. Only non-zero
            ' amounts produce a detail row, so opening-balance calls with montant 0 leave no
            ' detail.
            r(0)("MONTANTCREDIT") += IIf(dc = eDebitCredit.Credit, montant, 0)
            r(0)("MONTANTDEBIT") += IIf(dc = eDebitCredit.Debit, montant, 0)

            Dim newrow As DataRow
            If montant <> 0 Then

                newrow = EcrituresBalanceDeCloture.NewRow
                newrow("COMPTE") = compte
                newrow("COMPTETRESORERIE") = comptetres
                newrow("LIBELLECOMPTE") = libelle
                newrow("COMPTEECRITURE") = compteecriture
                newrow("LIBELLEECRITURE") = libelleecriture
                If dc = eDebitCredit.Credit Then
                    newrow("MONTANTCREDIT") = montant
                    newrow("MONTANTDEBIT") = 0
                Else
                    newrow("MONTANTCREDIT") = 0
                    newrow("MONTANTDEBIT") = montant
                End If

                'For débiteur diver 
                If compte = "851990" Then
                    ' For account 851990, the pro share travels on the detail row; this is the
                    ' default forfait/OD apport account for the 2035 chart.
                    If dc = eDebitCredit.Credit Then
                        newrow("MONTANTCREDITPROF") = montantpro
                    Else
                        newrow("MONTANTDEBITPROF") = montantpro
                    End If
                Else
                    newrow("MONTANTCREDITPROF") = 0
                End If
                EcrituresBalanceDeCloture.Rows.Add(newrow)
            End If

        Else
            '//Solde de début
            If dc = eDebitCredit.Credit Then
                ' Movements dated before datedebut become part of the opening balance: credits
                ' raise SOLDEDEBUT and debits lower it, and no detail row is written.
                r(0)("SOLDEDEBUT") = r(0)("SOLDEDEBUT") + montant
            Else
                r(0)("SOLDEDEBUT") = r(0)("SOLDEDEBUT") - montant
            End If

        End If

    End Sub

    ''' <summary>
    ''' Maps a CTP value to its counterpart account. Values 0 to 4, 6 and 7 come from
    ''' ParamBalanceCloture, and 5 is the exploitant apport account labelled from the nomenclature.
    ''' Any other value is logged and posted under 000000 with a fixed label, so such entries still
    ''' appear in the balance.
    ''' </summary>
    Private Function TrouverCompteAssocie(ctp As String, dtl As DataTable) As cCompteAssocie

        Dim ca As New cCompteAssocie

        Select Case ctp
            Case "0" : ca.Code = ParamBalanceCloture.Code0 : ca.Libelle = ParamBalanceCloture.Lib0
            Case "1" : ca.Code = ParamBalanceCloture.Code1 : ca.Libelle = ParamBalanceCloture.Lib1
            Case "2" : ca.Code = ParamBalanceCloture.Code2 : ca.Libelle = ParamBalanceCloture.Lib2
            Case "3" : ca.Code = ParamBalanceCloture.Code3 : ca.Libelle = ParamBalanceCloture.Lib3
            Case "4" : ca.Code = ParamBalanceCloture.Code4 : ca.Libelle = ParamBalanceCloture.Lib4
            Case "5" : ca.Code = Params.iCompta.DefExploitantApport : ca.Libelle = LireLibelleCompteNomenclature(ca.Code, dtl)
            Case "6" : ca.Code = ParamBalanceCloture.Code6 : ca.Libelle = ParamBalanceCloture.Lib6
            Case "7" : ca.Code = ParamBalanceCloture.Code7 : ca.Libelle = ParamBalanceCloture.Lib7
            Case Else
                Journal("Balance de clôture : impossible de déterminer le compte associé : " & ctp, True)
                ca.Code = "000000"
                ca.Libelle = "Impossible de déterminer le compte associé"

        End Select

        Return ca

    End Function

    ''' <summary>
    ''' Returns the configured amortisation code and label, whatever arguments it receives.
    ''' </summary>
    Private Function TrouverCompteAssocieAmortissement(ctp As String, dtl As DataTable) As cCompteAssocie

        Dim ca As New cCompteAssocie
        ca.Code = ParamBalanceCloture.Code9_Amortissement
        ca.Libelle = ParamBalanceCloture.Lib9_Amortissement

        Return ca

    End Function

    ''' <summary>
    ''' Picks the apport or the retrait forfait/OD pair from ParamBalanceCloture.
    ''' </summary>
    Private Function TrouverCompteAssocieForfaitEtOD(ctp As String, ar As eApportRetrait, dtl As DataTable) As cCompteAssocie

        Dim ca As New cCompteAssocie
        ca.Code = IIf(ar = eApportRetrait.Apport, ParamBalanceCloture.Code9_ForfaitEtOD_Apport, ParamBalanceCloture.Code9_ForfaitEtOD_Retrait)
        ca.Libelle = IIf(ar = eApportRetrait.Apport, ParamBalanceCloture.Lib9_ForfaitEtOD_Apport, ParamBalanceCloture.Lib9_ForfaitEtOD_Retrait)

        Return ca

    End Function

    ''' <summary>
    ''' Reloads ParamBalanceCloture from agfsys6 rows with cle BAL, creating any missing CTP row
    ''' from its default code and resource label, then writes new rows back. If the write fails, the
    ''' error is only shown and the defaults still apply for this run.
    ''' </summary>
    Public Sub ChargementParametrageBalance()

        ParamBalanceCloture = New cParamBalanceCloture

        Dim CmdTolic As New OleDbDataAdapter("select * from agfsys6 where cle = 'BAL'", Params.iUtilisateur.Base)
        Dim CmdTolicBUILDER As New OleDbCommandBuilder(CmdTolic)
        Dim table As New DataTable
        CmdTolic.Fill(table)

        Dim CompteAmortisserDefaut As String = ""
        Dim CompteForfaitAccueilDefautApport As String = ""
        Dim CompteForfaitAccueilDefautRetrait As String = ""


        ' Defaults for the type 9 accounts depend on the chart; 1957, 1982 and 2035 each have
        ' their own codes. Any other chart leaves them empty, so missing CTP9 rows are created
        ' with an empty code.
        Select Case Params.iCompta.PlanComptableAlpha
            Case "1957"
                CompteAmortisserDefaut = "280000"
                CompteForfaitAccueilDefautApport = "109590"
                CompteForfaitAccueilDefautRetrait = "109690"
            Case "1982"
                CompteAmortisserDefaut = "280000"
                CompteForfaitAccueilDefautApport = "108190"
                CompteForfaitAccueilDefautRetrait = "108090"
            Case "2035"
                CompteAmortisserDefaut = "852200"
                CompteForfaitAccueilDefautApport = "851990"
                CompteForfaitAccueilDefautRetrait = "850990"
            Case Else
        End Select

        ' Each call fills one Code/Lib pair ByRef, from the stored row or from the default. The
        ' fixed defaults for CTP0 to CTP7 apply whatever the chart.
        ChargementLigneParametrageBalance(table, "CTP0", "530000", Ressources.LireChaine("BalLIB0", False), ParamBalanceCloture.Code0, ParamBalanceCloture.Lib0)
        ChargementLigneParametrageBalance(table, "CTP1", "512100", Ressources.LireChaine("BalLIB1", False), ParamBalanceCloture.Code1, ParamBalanceCloture.Lib1)
        ChargementLigneParametrageBalance(table, "CTP2", "512200", Ressources.LireChaine("BalLIB2", False), ParamBalanceCloture.Code2, ParamBalanceCloture.Lib2)
        ChargementLigneParametrageBalance(table, "CTP3", "512300", Ressources.LireChaine("BalLIB3", False), ParamBalanceCloture.Code3, ParamBalanceCloture.Lib3)
        ChargementLigneParametrageBalance(table, "CTP4", "512400", Ressources.LireChaine("BalLIB4", False), ParamBalanceCloture.Code4, ParamBalanceCloture.Lib4)

        ChargementLigneParametrageBalance(table, "CTP6", "511600", Ressources.LireChaine("BalLIB6", False), ParamBalanceCloture.Code6, ParamBalanceCloture.Lib6)
        ChargementLigneParametrageBalance(table, "CTP7", "511700", Ressources.LireChaine("BalLIB7", False), ParamBalanceCloture.Code7, ParamBalanceCloture.Lib7)

        ChargementLigneParametrageBalance(table, "CTP9_A", CompteAmortisserDefaut, Ressources.LireChaine("BalLIB9_A", False), ParamBalanceCloture.Code9_Amortissement, ParamBalanceCloture.Lib9_Amortissement)

        ChargementLigneParametrageBalance(table, "CTP9_F_A", CompteForfaitAccueilDefautApport, Ressources.LireChaine("BalLIB9_F_A", False), ParamBalanceCloture.Code9_ForfaitEtOD_Apport, ParamBalanceCloture.Lib9_ForfaitEtOD_Apport)
        ChargementLigneParametrageBalance(table, "CTP9_F_R", CompteForfaitAccueilDefautRetrait, Ressources.LireChaine("BalLIB9_F_R", False), ParamBalanceCloture.Code9_ForfaitEtOD_Retrait, ParamBalanceCloture.Lib9_ForfaitEtOD_Retrait)

        Try
            ' Only the rows created for missing codes change the table, so only those are written
            ' back.
            CmdTolic.Update(table)
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Looks up a CODE row in the agfsys6 table already loaded. When it is absent, the method adds
    ''' a row with cle BAL, the default code in TEXTE and the default label in LIBELLE, and returns
    ''' those values. Otherwise it returns the stored TEXTE and LIBELLE, so edits in agfsys6 take
    ''' precedence over the defaults.
    ''' </summary>
    Private Sub ChargementLigneParametrageBalance(dt As DataTable, code As String, defcode As String, deflib As String, ByRef outCode As String, ByRef outLib As String)

        Dim r() As DataRow = dt.Select("CODE='" & code & "'")
        If r.Length = 0 Then

            Dim newRow As DataRow = dt.NewRow
            newRow("CLE") = "BAL"
            newRow("CODE") = code
            newRow("LIBELLE") = deflib
            newRow("TEXTE") = defcode
            newRow("VALEUR") = 0
            newRow("MONTANT") = 0
            newRow("MONNAIE") = ""
            dt.Rows.Add(newRow)

            outCode = newRow("TEXTE")
            outLib = newRow("LIBELLE")
        Else
            outCode = r(0)("TEXTE")
            outLib = r(0)("LIBELLE")
        End If

    End Sub

    ''' <summary>
    ''' Writes five files, each deleted first and rewritten with Encoding.Default: balance details,
    ''' balance totals with a TOTAL line, and the OG24, OG27 and OG31 code;value lines. Every field
    ''' is wrapped in double quotes and separated by semicolons, lines end with CRLF, and amounts
    ''' use the "0.00" pattern in the current culture. Any exception is shown and stops the
    ''' remaining files.
    ''' </summary>
    Public Sub ExporterDonneesEDI(FichierDetailBalance As String, fichierCumulsBalance As String, FichierOG24 As String, FichierOG27 As String, FichierOG31 As String)
        '//Balance de clotûre
        '************************************************************
        '///////////////////////////////////////////////////////////

        Dim ligne As String = ""

        Try
            If IO.File.Exists(FichierDetailBalance) Then IO.File.Delete(FichierDetailBalance)
            ' Each detail row gives seven fields; only the two labels pass through
            ' TraiterChainePourExportCSV.
            Using EcritureDetailBalance As New IO.StreamWriter(FichierDetailBalance, False, System.Text.Encoding.Default)
                For Each r As DataRow In EcrituresBalanceDeCloture.Rows
                    ligne = ""
                    ligne += "" & Chr(34) & r("COMPTE") & Chr(34) & ";"
                    ligne += "" & Chr(34) & r("COMPTETRESORERIE") & Chr(34) & ";"
                    ligne += "" & Chr(34) & TraiterChainePourExportCSV(r("LIBELLECOMPTE")) & Chr(34) & ";"
                    ligne += "" & Chr(34) & r("COMPTEECRITURE") & Chr(34) & ";"
                    ligne += "" & Chr(34) & TraiterChainePourExportCSV(r("LIBELLEECRITURE")) & Chr(34) & ";"
                    ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r("MONTANTCREDIT")), "0.00") & Chr(34) & ";"
                    ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r("MONTANTDEBIT")), "0.00") & Chr(34)
                    EcritureDetailBalance.Write(ligne & vbCrLf)
                Next
            End Using


            If IO.File.Exists(fichierCumulsBalance) Then IO.File.Delete(fichierCumulsBalance)
            Dim MontantSoldeDeb As Double = 0
            Dim MontantDeb As Double = 0
            Dim MontantCred As Double = 0
            Dim MontantSoldeDebit As Double = 0
            Dim MontantSoldeCredit As Double = 0

            ' The TOTAL line sums the five amount columns over every account row.
            Using EcrituresoldeBalance As New IO.StreamWriter(fichierCumulsBalance, False, System.Text.Encoding.Default)
                For Each r As DataRow In DonneesBalanceDeCloture.Rows
                    ligne = ""
                    ligne += "" & Chr(34) & r("COMPTE") & Chr(34) & ";"
                    ligne += "" & Chr(34) & r("COMPTETRESORERIE") & Chr(34) & ";"
                    ligne += "" & Chr(34) & TraiterChainePourExportCSV(r("LIBELLECOMPTE")) & Chr(34) & ";"
                    ligne += "" & Chr(34) & r("TYPECOMPTE") & Chr(34) & ";"
                    ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r("SOLDEDEBUT")), "0.00") & Chr(34) & ";"
                    ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r("MONTANTDEBIT")), "0.00") & Chr(34) & ";"
                    ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r("MONTANTCREDIT")), "0.00") & Chr(34) & ";"
                    ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r("SOLDEDEBIT")), "0.00") & Chr(34) & ";"
                    ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r("SOLDECREDIT")), "0.00") & Chr(34)

                    MontantSoldeDeb += r("SOLDEDEBUT")
                    MontantDeb += r("MONTANTDEBIT")
                    MontantCred += r("MONTANTCREDIT")
                    MontantSoldeDebit += r("SOLDEDEBIT")
                    MontantSoldeCredit += r("SOLDECREDIT")
                    EcrituresoldeBalance.Write(ligne & vbCrLf)
                Next
                ligne = ""
                ligne += "" & Chr(34) & "TOTAL:" & Chr(34) & ";"
                ligne += "" & Chr(34) & "" & Chr(34) & ";"
                ligne += "" & Chr(34) & "" & Chr(34) & ";"
                ligne += "" & Chr(34) & "" & Chr(34) & ";"
                ligne += "" & Chr(34) & Format(MontantSoldeDeb, "0.00") & Chr(34) & ";"
                ligne += "" & Chr(34) & Format(MontantDeb, "0.00") & Chr(34) & ";"
                ligne += "" & Chr(34) & Format(MontantCred, "0.00") & Chr(34) & ";"
                ligne += "" & Chr(34) & Format(MontantSoldeDebit, "0.00") & Chr(34) & ";"
                ligne += "" & Chr(34) & Format(MontantSoldeCredit, "0.00") & Chr(34)
                EcrituresoldeBalance.Write(ligne & vbCrLf)
            End Using

            '//Tableau OG24
            '************************************************************
            '///////////////////////////////////////////////////////////
            If IO.File.Exists(FichierOG24) Then IO.File.Delete(FichierOG24)
            ' Each OG24 row gives three lines: CODE1;MONTANT, CODE2;MODE and CODE3;REINTEG. FX
            ' rows are preceded by a GA line carrying their label. Example: CODE1 DA with MONTANT
            ' 1500, MODE 2 and REINTEG 0 gives "DA";"1500.00", "DB";"2" and "DC";"0.00", using the
            ' current culture's decimal separator.
            Using EcritureOG24 As New IO.StreamWriter(FichierOG24, False, System.Text.Encoding.Default)
                For Each r As DataRow In DonneesTableauOG24.Rows
                    If r("CODE1") = "FX" Then
                        ligne = ""
                        ligne += "" & Chr(34) & "GA" & Chr(34) & ";"
                        ligne += "" & Chr(34) & r("LIBELLE") & Chr(34) & ""
                        EcritureOG24.Write(ligne & vbCrLf)
                    End If

                    ligne = ""
                    ligne += "" & Chr(34) & r("CODE1") & Chr(34) & ";"
                    ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r("MONTANT")), "0.00") & Chr(34) & ""
                    EcritureOG24.Write(ligne & vbCrLf)

                    ligne = ""
                    ligne += "" & Chr(34) & r("CODE2") & Chr(34) & ";"
                    ligne += "" & Chr(34) & r("MODE") & Chr(34) & ""
                    EcritureOG24.Write(ligne & vbCrLf)

                    ligne = ""
                    ligne += "" & Chr(34) & r("CODE3") & Chr(34) & ";"
                    ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r("REINTEG")), "0.00") & Chr(34) & ""
                    EcritureOG24.Write(ligne & vbCrLf)

                Next
            End Using

            '//Tableau OG27
            '************************************************************
            '///////////////////////////////////////////////////////////
            If IO.File.Exists(FichierOG27) Then IO.File.Delete(FichierOG27)
            ' A CODE1;LIBELLE line comes before the CODE2;MONTANT line only for rows that have a
            ' CODE1, which are the AJ, AL and AR rows.
            Using EcritureOG27 As New IO.StreamWriter(FichierOG27, False, System.Text.Encoding.Default)
                For Each r As DataRow In DonneesTableauOG27.Rows
                    ligne = ""

                    If r("CODE1").ToString <> "" Then
                        ligne += "" & Chr(34) & r("CODE1") & Chr(34) & ";"
                        ligne += "" & Chr(34) & r("LIBELLE") & Chr(34) & ""
                        EcritureOG27.Write(ligne & vbCrLf)
                    End If

                    ligne = ""
                    ligne += "" & Chr(34) & r("CODE2") & Chr(34) & ";"
                    ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r("MONTANT")), "0.00") & Chr(34) & ""
                    EcritureOG27.Write(ligne & vbCrLf)
                Next
            End Using


            '//Tableau OG31
            '************************************************************
            '///////////////////////////////////////////////////////////
            If IO.File.Exists(FichierOG31) Then IO.File.Delete(FichierOG31)
            Using EcritureOG31 As New IO.StreamWriter(FichierOG31, False, System.Text.Encoding.Default)

                ' Columns are walked in declaration order. Every two-letter column is written as
                ' name;value. Each non-empty LIBAZn label gives a BA label line and an AZ line
                ' with AZn's value, and each non-empty LIBBCn gives BB and BC lines the same way.
                ' Treasury slot columns and the numbered AZn/BCn columns are never written on
                ' their own.
                If DonneesTableauOG31.Rows.Count > 0 Then
                    Dim r As DataRow = DonneesTableauOG31.Rows(0)
                    For Each c As DataColumn In DonneesTableauOG31.Columns
                        If Left(c.ColumnName, 5) = "LIBAZ" Then
                            If r(c.ColumnName).ToString <> "" Then
                                ligne = ""
                                ligne += "" & Chr(34) & "BA" & Chr(34) & ";"
                                ligne += "" & Chr(34) & r(c.ColumnName) & Chr(34) & ""
                                EcritureOG31.Write(ligne & vbCrLf)

                                ligne = ""
                                ligne += "" & Chr(34) & "AZ" & Chr(34) & ";"
                                ' Characters 4 to 6 of the label column's name give the value
                                ' column; for example, LIBAZ3 gives AZ3.
                                ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r(c.ColumnName.Substring(3, 3))), "0.00") & Chr(34) & ""
                                EcritureOG31.Write(ligne & vbCrLf)
                            End If
                        ElseIf Left(c.ColumnName, 5) = "LIBBC" Then
                            If r(c.ColumnName).ToString <> "" Then
                                ligne = ""
                                ligne += "" & Chr(34) & "BB" & Chr(34) & ";"
                                ligne += "" & Chr(34) & r(c.ColumnName) & Chr(34) & ""
                                EcritureOG31.Write(ligne & vbCrLf)

                                ligne = ""
                                ligne += "" & Chr(34) & "BC" & Chr(34) & ";"
                                ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r(c.ColumnName.Substring(3, 3))), "0.00") & Chr(34) & ""
                                EcritureOG31.Write(ligne & vbCrLf)
                            End If
                        ElseIf c.ColumnName.Length = 2 Then

                            ligne = ""
                            ligne += "" & Chr(34) & c.ColumnName & Chr(34) & ";"
                            ligne += "" & Chr(34) & Format(DBnullDonneDoubleZero(r(c.ColumnName)), "0.00") & Chr(34) & ""
                            EcritureOG31.Write(ligne & vbCrLf)
                        End If
                    Next
                End If

            End Using

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Turns semicolons into commas and double quotes into single quotes, so a label cannot break
    ''' the quoted, semicolon-separated field.
    ''' </summary>
    Private Function TraiterChainePourExportCSV(p As String) As String
        Dim s As String = p
        s = s.Replace(";", ",")
        s = s.Replace(Chr(34), "'")
        Return s
    End Function

#End Region

End Module
