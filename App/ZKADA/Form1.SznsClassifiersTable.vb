' Makes sure the SZNS_klasifikatoriai lookup table exists and loads a fixed set of classifier rows
' into the form's typed dataset. The adapter is pointed at a connection string, or its current one
' is kept, and then it tries to fill the dataset table. If that fill throws, the method runs a
' CREATE TABLE on its own connection and fills again. Unless that create or refill step fails,
' every loaded row is marked deleted and 87 rows with IDs 1 to 87 are added, grouped by classifier
' name. The method only changes the in-memory dataset: the deletes and inserts stay pending in it
' and are not sent to the database here.
Namespace ZKADA
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter for the classifier table. The method below overwrites its connection string and
    ''' calls Fill on it twice at most, so other users of this adapter see whatever string was last
    ''' set here.
    ''' </summary>
    Friend WithEvents SZNS_klasifikatoriaiTableAdapter As ZKADA.ZKada_DbDataSetTableAdapters.SZNS_klasifikatoriaiTableAdapter

#Region "Metodai"

    ''' <summary>
    ''' An empty constr keeps the adapter's current string. If constr is Nothing, .Length throws
    ''' inside the first Try, so the create path runs. There New SqlConnection(Nothing) cannot be
    ''' opened, the error message box is shown and no rows are seeded.
    ''' </summary>
    Private Sub PridetiUzpildyti_SZNS_klasifikatoriai_lentele(ByVal constr As String)
        ' Set only when the create-and-refill path throws. When it is set, the method skips
        ' clearing and seeding the table.
        Dim bLentelesSukurimoKlaida As Boolean = False
        ' Starts True and is set False only when the first fill throws. The False value is what
        ' makes the method run CREATE TABLE.
        Dim bBandytiSukurtiLentele As Boolean = True
        Try
            If constr.Length > 0 Then
                SZNS_klasifikatoriaiTableAdapter.Connection.ConnectionString = constr
            Else
                ' constr is copied back from the adapter so the later SqlConnection for CREATE
                ' TABLE targets the same database the adapter uses.
                constr = SZNS_klasifikatoriaiTableAdapter.Connection.ConnectionString
            End If

            ' Fill adds rows to the typed table. Any exception here leads to the same create
            ' attempt, whether the table is missing, the server is down or the string is
            ' malformed.
            Me.SZNS_klasifikatoriaiTableAdapter.Fill(Me.ZKada_DbDataSet.SZNS_klasifikatoriai)


        Catch
            ' The bare Catch does not tell causes apart. With an unreachable server, the CREATE
            ' attempt below also fails, so the user sees the message box instead of this first
            ' error.
            bBandytiSukurtiLentele = False
        End Try

        Dim sLenteles_Susikurimo_SQL As String
        ' Reached only after the first fill threw.
        If (bBandytiSukurtiLentele = False) Then
            'Sukuriam lentele
            sLenteles_Susikurimo_SQL = "CREATE TABLE [dbo].[SZNS_klasifikatoriai] (
    [ID]              INT            NOT NULL,
    [Klasifikatorius] NVARCHAR (20)  NULL,
    [Reiksme]         NVARCHAR (200) NULL,
    [Kodas]           NVARCHAR (50)  NULL,
    PRIMARY KEY CLUSTERED ([ID] ASC)
)"

            ' If the first fill failed for a reason other than a missing table, and the table does
            ' exist, CREATE TABLE raises an object-exists error. That error ends in the message
            ' box.
            Try
                ' A separate connection is used just for the DDL. Using closes and disposes it
                ' before the adapter fills again.
                Using myConnection = New SqlClient.SqlConnection(constr)
                    myConnection.Open()
                    Using myCommand = New SqlClient.SqlCommand(sLenteles_Susikurimo_SQL, myConnection)
                        myCommand.CommandType = CommandType.Text
                        ' ExecuteNonQuery runs the DDL. Its returned row count is not needed.
                        myCommand.ExecuteNonQuery()
                    End Using
                End Using

                ' The adapter is put back on constr, which in both branches above already matches
                ' the adapter's string. This guarantees the refill reads the database where the
                ' table was just created.
                SZNS_klasifikatoriaiTableAdapter.Connection.ConnectionString = constr

                ' The new table is empty, so this refill loads no rows. It shows that the adapter
                ' can now read the table before seeding goes ahead.
                Me.SZNS_klasifikatoriaiTableAdapter.Fill(Me.ZKada_DbDataSet.SZNS_klasifikatoriai)
            Catch Exc As Exception
                ' Style 0 + 16 is OK-only with the critical icon. The message adds the exception
                ' text after a line feed.
                MsgBox("Įvyko klaida sukuriant arba užpildant 'SZNS_klasifikatoriai' lentelę: " & vbLf & Exc.Message, 0 + 16, "Klaida")
                bLentelesSukurimoKlaida = True
            End Try


        End If

        'Jei lentele yra ar ja sukurem
        If (bLentelesSukurimoKlaida = False) Then
            'uzpildom ir ja
            'Visu pirma ja isvalom
            For Each RowObj As ZKADA.ZKada_DbDataSet.SZNS_klasifikatoriaiRow In Me.ZKada_DbDataSet.SZNS_klasifikatoriai
                ' Rows loaded by Fill are in the Unchanged state, so Delete only marks them
                ' Deleted and leaves them in the collection. That lets the For Each keep walking
                ' it. Their original values stay, so a later save of the dataset would turn them
                ' into DELETE statements.
                RowObj.Delete()
            Next

            ' The arguments follow the column order of the CREATE TABLE above: ID,
            ' Klasifikatorius, Reiksme, Kodas. For example, this row becomes ID 1, group
            ' APZ_T_AERO, the description text and code A. New values must fit the column widths
            ' of 20, 200 and 50 characters; the longest group name here, ZON_TIPAS_MELIOR, has 16.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(1, "APZ_T_AERO", "A – aerodromų apsaugos zona", "A")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(2, "APZ_T_AERO", "B – aerodromų apsaugos zona", "B")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(3, "APZ_T_AERO", "C – aerodromų apsaugos zona", "C")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(4, "APZ_T_AERO", "D – aerodromų apsaugos zona", "D")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(5, "APZ_T_AERO", "E – aerodromų apsaugos zona", "E")

            ' In this group the code repeats the full description instead of being a short letter.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(6, "REIKSME_KELIU", "magistralinis", "magistralinis")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(7, "REIKSME_KELIU", "krašto", "krašto")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(8, "REIKSME_KELIU", "rajoninis", "rajoninis")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(9, "REIKSME_KELIU", "vietinis I kategorija", "vietinis I kategorija")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(10, "REIKSME_KELIU", "vietinis II kategorija", "vietinis II kategorija")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(11, "REIKSME_KELIU", "vietinis III kategorija", "vietinis III kategorija")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(12, "REIKSME_KELIU", "vietinis IV kategorija", "vietinis IV kategorija")

            ' These descriptions are the longest in the table, at around 110 characters, which is
            ' still under the 200-character Reiksme limit.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(13, "TIPAS_TIEK_INFRA", "1 – vandens tiekimo ir nuotekų, paviršinių nuotekų tvarkymo vamzdynų, įrengiamų iki 2,5 metro gylyje", "1")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(14, "TIPAS_TIEK_INFRA", "2 – vandens tiekimo ir nuotekų, paviršinių nuotekų tvarkymo vamzdynų, įrengiamų didesniame kaip 2,5 metro gylyje", "2")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(15, "TIPAS_TIEK_INFRA", "3 – magistralinių vamzdynų, kurių skersmuo yra 400 milimetrų ir didesnis", "3")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(16, "TIPAS_TIEK_INFRA", "4 – vandens rezervuarų, skaidrintuvų", "4")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(17, "TIPAS_TIEK_INFRA", "5 – vandens tiekimo bokštų, vandens ir nuotekų siurblinių, nuotekų rezervuarų", "5")

            ' Only codes 8 and 9 are defined for this group.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(18, "APZ_T_KULT", "8 – apsaugos nuo fizinio poveikio", "8")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(19, "APZ_T_KULT", "9 – vizualinės apsaugos", "9")

            ' As with the road rows, the code here equals the description text.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(20, "ZON_TIPAS_MELIOR", "melioruotai žemei", "melioruotai žemei")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(21, "ZON_TIPAS_MELIOR", "melioracijos grioviui", "melioracijos grioviui")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(22, "ZON_TIPAS_MELIOR", "bendrojo naudojimo drenažo rinktuvams", "bendrojo naudojimo drenažo rinktuvams")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(23, "ZON_TIPAS_MELIOR", "polderiams", "polderiams")


            ' Codes repeat across groups; for example, "1" also appears under TIPAS_TIEK_INFRA,
            ' ISTIRTUMAS_TELK and others. A lookup must match both Klasifikatorius and Kodas.
            ' Within this group all eight codes are distinct.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(24, "APZ_T_POZEMV", "0 – vandenvietės teritorija", "0")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(25, "APZ_T_POZEMV", "50 – pirmoji (griežto režimo) vandenvietės juosta, 50 metrų", "50")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(26, "APZ_T_POZEMV", "1 – pirmoji (griežto režimo) vandenvietės juosta", "1")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(27, "APZ_T_POZEMV", "2 – antroji vandenvietės juosta", "2")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(28, "APZ_T_POZEMV", "3 – trečioji vandenvietės juosta", "3")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(29, "APZ_T_POZEMV", "3A – trečioji vandenvietės juosta", "3A")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(30, "APZ_T_POZEMV", "3B – trečioji vandenvietės juosta", "3B")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(31, "APZ_T_POZEMV", "3R – trečioji vandenvietės juosta, rekomenduojama", "3R")

            ' Two-value group: 1 for the first description, 2 for the second.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(32, "ISTIRTUMAS_TELK", "1 – išžvalgyti naudingųjų iškasenų telkiniai, kurių ištekliai patvirtinti", "1")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(33, "ISTIRTUMAS_TELK", "2 – perspektyvūs naudingųjų iškasenų plotai", "2")

            ' Yes/no flag stored as the strings "1" and "0", not as numbers.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(34, "APROB_TELK", "1 – taip", "1")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(35, "APROB_TELK", "0 – ne", "0")

            ' Two states, keyed by a single letter.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(36, "OB_BUKLE", "E – Esama", "E")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(37, "OB_BUKLE", "P – Projektuojama", "P")


            ' DUOM_MET takes 43 rows, IDs 38 to 80. Six prefixes (g, i, v, vo, m, a) each repeat
            ' the same seven scale bands in the same order, from up to 1:100 through 1:10000, as
            ' the descriptions state. A single code s then closes the group.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(38, "DUOM_MET", "g12 – topografinis planas iki M 1:100", "g12")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(39, "DUOM_MET", "g22 – topografinis planas nuo M 1:101 iki M 1:200", "g22")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(40, "DUOM_MET", "g52 – topografinis planas nuo M 1:201 iki M 1:500", "g52")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(41, "DUOM_MET", "g13 – topografinis planas nuo M 1:501 iki M 1:1000", "g13")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(42, "DUOM_MET", "g23 – topografinis planas nuo M 1:1001 iki M 1:2000", "g23")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(43, "DUOM_MET", "g53 – topografinis planas nuo M 1:2001 iki M 1:5000", "g53")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(44, "DUOM_MET", "g14 – topografinis planas nuo M 1:5001 iki M 1:10000", "g14")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(45, "DUOM_MET", "i12 – inžinerinio tinklo planas iki M 1:100", "i12")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(46, "DUOM_MET", "i22 – inžinerinio tinklo planas nuo M 1:101 iki M 1:200", "i22")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(47, "DUOM_MET", "i52 – inžinerinio tinklo planas nuo M 1:201 iki M 1:500", "i52")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(48, "DUOM_MET", "i13 – inžinerinio tinklo planas nuo M 1:501 iki M 1:1000", "i13")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(49, "DUOM_MET", "i23 – inžinerinio tinklo planas nuo M 1:1001 iki M 1:2000", "i23")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(50, "DUOM_MET", "i53 – inžinerinio tinklo planas nuo M 1:2001 iki M 1:5000", "i53")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(51, "DUOM_MET", "i14 – inžinerinio tinklo planas nuo M 1:5001 iki M 1:10000", "i14")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(52, "DUOM_MET", "v12 – vektorizavimas iki M 1:100", "v12")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(53, "DUOM_MET", "v22 – vektorizavimas nuo M 1:101 iki M 1:200", "v22")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(54, "DUOM_MET", "v52 – vektorizavimas nuo M 1:201 iki M 1:500", "v52")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(55, "DUOM_MET", "v13 – vektorizavimas nuo M 1:501 iki M 1:1000", "v13")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(56, "DUOM_MET", "v23 – vektorizavimas nuo M 1:1001 iki M 1:2000", "v23")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(57, "DUOM_MET", "v53 – vektorizavimas nuo M 1:2001 iki M 1:5000", "v53")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(58, "DUOM_MET", "v14 – vektorizavimas nuo M 1:5001 iki M 1:10000", "v14")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(59, "DUOM_MET", "vo12 – vektorizavimas nuo ortofotografinio žemėlapio iki M 1:100", "vo12")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(60, "DUOM_MET", "vo22 – vektorizavimas nuo ortofotografinio žemėlapio nuo M 1:101 iki M 1:200", "vo22")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(61, "DUOM_MET", "vo52 – vektorizavimas nuo ortofotografinio žemėlapio nuo M 1:201 iki M 1:500", "vo52")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(62, "DUOM_MET", "vo13 – vektorizavimas nuo ortofotografinio žemėlapio nuo M 1:501 iki M 1:1000", "vo13")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(63, "DUOM_MET", "vo23 – vektorizavimas nuo ortofotografinio žemėlapio nuo M 1:1001 iki M 1:2000", "vo23")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(64, "DUOM_MET", "vo53 – vektorizavimas nuo ortofotografinio žemėlapio nuo M 1:2001 iki M 1:5000", "vo53")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(65, "DUOM_MET", "vo14 – vektorizavimas nuo ortofotografinio žemėlapio nuo M 1:5001 iki M 1:10000", "vo14")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(66, "DUOM_MET", "m12 – mišrus iki M 1:100", "m12")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(67, "DUOM_MET", "m22 – mišrus nuo M 1:101 iki M 1:200", "m22")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(68, "DUOM_MET", "m52 – mišrus nuo M 1:201 iki M 1:500", "m52")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(69, "DUOM_MET", "m13 – mišrus nuo M 1:501 iki M 1:1000", "m13")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(70, "DUOM_MET", "m23 – mišrus nuo M 1:1001 iki M 1:2000", "m23")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(71, "DUOM_MET", "m53 – mišrus nuo M 1:2001 iki M 1:5000", "m53")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(72, "DUOM_MET", "m14 – mišrus nuo M 1:5001 iki M 1:10000", "m14")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(73, "DUOM_MET", "a12 – automatizuotas iki M 1:100", "a12")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(74, "DUOM_MET", "a22 – automatizuotas nuo M 1:101 iki M 1:200", "a22")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(75, "DUOM_MET", "a52 – automatizuotas nuo M 1:201 iki M 1:500", "a52")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(76, "DUOM_MET", "a13 – automatizuotas nuo M 1:501 iki M 1:1000", "a13")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(77, "DUOM_MET", "a23 – automatizuotas nuo M 1:1001 iki M 1:2000", "a23")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(78, "DUOM_MET", "a53 – automatizuotas nuo M 1:2001 iki M 1:5000", "a53")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(79, "DUOM_MET", "a14 – automatizuotas nuo M 1:5001 iki M 1:10000", "a14")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(80, "DUOM_MET", "s – schema", "s")

            ' Three numbered groups whose descriptions differ only in the number.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(81, "GRUPE_POZEMV", "1 – požeminio vandens vandenvietės grupė", "1")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(82, "GRUPE_POZEMV", "2 – požeminio vandens vandenvietės grupė", "2")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(83, "GRUPE_POZEMV", "3 – požeminio vandens vandenvietės grupė", "3")

            ' Last group, so ID 87 is the highest. IDs run from 1 to 87 without gaps, and ID is
            ' the primary key in CREATE TABLE, so a new row should take the next free ID.
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(84, "GRUPE_KARST", "I – intensyvaus karsto zonos žemių grupė", "I")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(85, "GRUPE_KARST", "II – intensyvaus karsto zonos žemių grupė", "II")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(86, "GRUPE_KARST", "III – intensyvaus karsto zonos žemių grupė", "III")
            Me.ZKada_DbDataSet.SZNS_klasifikatoriai.AddSZNS_klasifikatoriaiRow(87, "GRUPE_KARST", "IV – intensyvaus karsto zonos žemių grupė", "IV")

        End If

    End Sub

#End Region

End Class
End Namespace
