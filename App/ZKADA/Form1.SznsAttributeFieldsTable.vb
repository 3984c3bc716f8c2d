Imports System.Data.SqlClient
Namespace ZKADA
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ensures the SZNS_atributiniai_laukai table exists, then replaces every row of its copy in
    ''' ZKada_DbDataSet with the fixed list of 191 field definitions (IDs 1–191). Only the dataset
    ''' is changed here; this method sends neither the deletions nor the new rows to the database,
    ''' so they stay pending until an update is applied. An empty constr means the connection string
    ''' the table adapter already holds is used.
    ''' </summary>
    Private Sub PridetiUzpildyti_SZNS_atributiniai_laukai_lentele(ByVal constr As String)
        ' Starts as True and becomes False only when loading the existing table throws.
        Dim lentelė_sukurta As Boolean = True
        ' The first Try does two things before anything is written: it points the adapter at the
        ' caller's database, and it checks for the table by loading it. Its only lasting effects
        ' are the flag below and, for a non-empty constr, the adapter's new connection string.
        ' That string stays set even when the Fill that follows fails.
        Try
            ' Reading Length means a constr of Nothing throws at this test, inside the Try, and is
            ' handled like a missing table. The create step below then receives Nothing, cannot
            ' open a connection, and shows its message. DB_atnaujinimas passes the
            ' ConnectionString of a SqlConnectionStringBuilder with AttachDBFilename set, so
            ' constr is never empty on that path.
            If constr.Length > 0 Then
                ' A non-empty constr replaces the adapter's connection string, and the adapter
                ' keeps that string for this call and for every later one.
                Me.SZNS_atributiniai_laukaiTableAdapter.Connection.ConnectionString = constr
            Else
                ' Copies the adapter's connection string back into constr, so the CREATE TABLE
                ' connection below opens the same database the adapter reads.
                constr = Me.SZNS_atributiniai_laukaiTableAdapter.Connection.ConnectionString
            End If
            ' Any exception here counts as "table not created", not only a missing table. A bad
            ' connection string or an unreachable server also leads to the CREATE TABLE attempt
            ' below, which then fails and is reported there.
            Me.SZNS_atributiniai_laukaiTableAdapter.Fill(Me.ZKada_DbDataSet.SZNS_atributiniai_laukai)
        Catch
            ' The exception is discarded and no message is shown. If the load failed for some
            ' reason other than a missing table, the user sees only the CREATE TABLE error raised
            ' next, not the error that led to this path.
            lentelė_sukurta = False
        End Try

        ' Set only when the create-and-load step throws. It stays False when the table already
        ' existed, so the list is written in both cases.
        Dim klaida_kuriant_lentele As Boolean = False
        ' When the load succeeded, this whole block is skipped. An existing table then keeps
        ' whatever columns it already has, even if they differ from the CREATE TABLE text below.
        ' This method only replaces rows, so a schema change written here reaches only databases
        ' that do not yet have the table.
        If lentelė_sukurta = False Then
            ' ID has no IDENTITY, so every row must be given its ID explicitly, as the rows below
            ' are. Pavadinimas and Klasifikatorius hold at most 20 characters and Aprasymas at
            ' most 200, and the database rejects longer values when the rows are saved. There is
            ' no unique constraint on Sluoksnio_Kodas with Pavadinimas, so the database does not
            ' stop a duplicate pair.
            Dim sqlCreateTable As String = "CREATE TABLE [dbo].[SZNS_atributiniai_laukai] (" & vbCrLf &
                "    [ID]              INT            NOT NULL," & vbCrLf &
                "    [Sluoksnio_Kodas] INT            NULL," & vbCrLf &
                "    [Pavadinimas]     NVARCHAR (20)  NULL," & vbCrLf &
                "    [Tipo_ID]         INT            NULL," & vbCrLf &
                "    [Ilgis]           INT            NULL," & vbCrLf &
                "    [Tikslumas]       INT            NULL," & vbCrLf &
                "    [Klasifikatorius] NVARCHAR (20)  NULL," & vbCrLf &
                "    [Privalomas]      BIT            NULL," & vbCrLf &
                "    [Aprasymas]       NVARCHAR (200) NULL," & vbCrLf &
                "    PRIMARY KEY CLUSTERED ([ID] ASC)" & vbCrLf &
                ")"
            ' One Try covers opening, creating and reloading, so the user gets a single message
            ' whichever step fails. klaida_kuriant_lentele then stops the rest of the method from
            ' touching the dataset table.
            Try

                ' Built from the same string the adapter now holds, so the table is created in the
                ' database that the adapter reads.
                Using dbConnection As New SqlConnection(constr)
                ' This connection is separate from the adapter's. Its Using closes it before the
                ' adapter's Fill below opens its own connection, so the create and the reload
                ' never share one.
                dbConnection.Open()
                ' Both Using blocks dispose the command and the connection even when
                ' ExecuteNonQuery throws. The exception then continues to the Catch below with the
                ' connection already closed.
                Using sqlCreateTableCmd As New SqlCommand(sqlCreateTable, dbConnection)
                ' Text is already the default CommandType of SqlCommand, so this line only makes
                ' it explicit. The whole CREATE TABLE string runs as a single statement.
                sqlCreateTableCmd.CommandType = CommandType.Text
                ' This throws if the table already exists, which happens when the Fill above
                ' failed for some other reason. The Catch then reports the error, and the existing
                ' rows are left untouched.
                sqlCreateTableCmd.ExecuteNonQuery()
                End Using
                End Using
                ' This writes back the string the adapter already holds, because the first Try
                ' either set the adapter from constr or copied constr from the adapter. Setting
                ' ConnectionString on an open SqlConnection throws, so this line relies on the
                ' adapter's connection being closed at this point.
                Me.SZNS_atributiniai_laukaiTableAdapter.Connection.ConnectionString = constr
                ' The table has just been created, so this Fill loads no rows. The delete loop
                ' below then finds nothing, and the list goes into an empty table. A failure here
                ' is reported the same way as a failed create.
                Me.SZNS_atributiniai_laukaiTableAdapter.Fill(Me.ZKada_DbDataSet.SZNS_atributiniai_laukai)

            Catch e As Exception
                ' After this message the dataset table is left as it is; no rows are deleted or
                ' added.
                MsgBox("Įvyko klaida sukuriant arba užpildant 'SZNS_atributiniai_laukai' lentelę: " & vbLf & e.Message, MsgBoxStyle.Critical, "Klaida")
                ' With the flag set, the replacement below is skipped, and the method returns with
                ' the table either missing or unchanged. The Update that DB_atnaujinimas runs next
                ' then receives no deletes or inserts from this method for this table.
                klaida_kuriant_lentele = True
            End Try
        End If

        ' Runs both when the table was already there and when it has just been created. It is
        ' skipped only when the create-and-load step above threw.
        If klaida_kuriant_lentele = False Then
            ' Delete on a row that Fill has just loaded (state Unchanged) only marks it Deleted
            ' and leaves it in the collection, which keeps this For Each valid. Delete on a row in
            ' the Added state removes it outright, which would change the collection under the
            ' loop. The new rows below reuse the IDs of the rows marked here. The in-memory table
            ' accepts this because Deleted rows are not checked against the primary key. When the
            ' rows are saved, though, the deletes must reach the database before the inserts, or
            ' the clustered primary key on ID rejects the new rows.
            For Each row As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow In Me.ZKada_DbDataSet.SZNS_atributiniai_laukai
                ' Rows.Count still counts the rows marked here until the changes are accepted. For
                ' example, if Fill loaded 191 rows, Count reads 382 after the 191 Add calls below.
                ' Reading a column of a Deleted row throws, so any code that walks this table
                ' before the save must skip rows whose RowState is Deleted.
                row.Delete()
            Next

            ' Every block below sets all nine columns, either to a value or through a Set...Null
            ' call, so no row depends on column defaults. Because the list is replaced as a whole,
            ' each run produces a delete and an insert for all 191 IDs, even when a loaded row
            ' already holds exactly the same values.
            Dim rowNaujas As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            ' A row from NewSZNS_atributiniai_laukaiRow is detached and not part of the table
            ' until AddSZNS_atributiniai_laukaiRow is called. A block that leaves out the Add call
            ' silently drops its row.
            rowNaujas = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow

            'Reglamento lentelé Nr. 1
            rowNaujas.ID = 1
            ' Sluoksnio_Kodas 1000 marks the 17 rows of table Nr. 1 (IDs 1–17). It lies outside
            ' the range 101–170 used for the per-layer rows, so a lookup by a single layer code
            ' from that range does not return these rows.
            rowNaujas.Sluoksnio_Kodas = 1000
            ' Field names in this list run from 2 characters (ID) to 10 (INST_KODAS, TIKSL_DATA,
            ' TELK_KODAS, ISTIRTUMAS), well under the 20 that the Pavadinimas column allows.
            rowNaujas.Pavadinimas = "UNIK_NR"
            ' The trailing comments give the meaning of each Tipo_ID code used here: 19 real, 3
            ' Varchar, 10 Text, 8 Date, and 4 Integer (also written 'int'). Only the number is
            ' stored, so any code that reads these rows needs the same mapping.
            rowNaujas.Tipo_ID = 19     'real
            ' In this list, type 19 rows always carry Ilgis 19 and Tikslumas 11. Type 10 rows
            ' carry only an Ilgis, and types 3, 4 and 8 carry neither. Keep this pattern when
            ' adding rows.
            rowNaujas.Ilgis = 19
            rowNaujas.Tikslumas = 11
            ' "-" stands for "no classifier" throughout the list. Klasifikatorius is never left
            ' null here, so code reading these rows has to test for "-" rather than for null.
            rowNaujas.Klasifikatorius = "-"
            ' In table Nr. 1, only UNIK_NR, SUK_DATA, TIKSL_DATA, OB_GKODAS and INFO are optional;
            ' the other twelve rows are mandatory.
            rowNaujas.Privalomas = False
            ' Aprasymas is NVARCHAR, so the Lithuanian letters in the descriptions are stored as
            ' written. Nothing in this method reads the text back.
            rowNaujas.Aprasymas = "Unikalus Teritorijos numeris NTK žemėlapyje (privalomas teikiant pasikeitusių Teritorijų erdvinius duomenis)"
            ' After Add, the row belongs to the table, and any later assignment through rowNaujas
            ' would change the pending insert. Nothing below touches rowNaujas again; each later
            ' block uses its own variable.
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas)

            ' From here on, the number in a variable name runs one ahead of the row's ID:
            ' rowNaujas3 holds ID 2 and rowNaujas192 holds ID 191. There is no rowNaujas2, so find
            ' a row by its ID value, not by its variable name.
            Dim rowNaujas3 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            ' NewSZNS_atributiniai_laukaiRow returns a row that already has the table's columns.
            ' The row is not yet in the table, so no key check runs while its fields are set; that
            ' check happens at the Add call that ends the block.
            rowNaujas3 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            ' IDs rise by exactly one from block to block, in the same order as the Add calls. A
            ' row's ID is therefore also its position in the insert order; for example, the row
            ' with ID 18 is the 18th row added.
            rowNaujas3.ID = 2
            rowNaujas3.Sluoksnio_Kodas = 1000
            ' PLOTAS is one of six type 19 rows in the list: IDs 1, 2, 15 and 16 in table Nr. 1,
            ' and EL_ITAMP (30) and SLEGIS (39) further down.
            rowNaujas3.Pavadinimas = "PLOTAS"
            rowNaujas3.Tipo_ID = 19     'real
            rowNaujas3.Ilgis = 19
            rowNaujas3.Tikslumas = 11
            rowNaujas3.Klasifikatorius = "-"
            rowNaujas3.Privalomas = True
            rowNaujas3.Aprasymas = "Teritorijos plotas, kv. m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas3)

            Dim rowNaujas4 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas4 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas4.ID = 3
            rowNaujas4.Sluoksnio_Kodas = 1000
            ' TER_KODAS is a type 3 field with classifier "-". Its description names an external
            ' classifier, but nothing in this row links the field to a classifier table.
            rowNaujas4.Pavadinimas = "TER_KODAS"
            rowNaujas4.Tipo_ID = 3     'Varchar
            ' The explicit Set...Null calls make the value null whatever default the dataset
            ' column may have, rather than relying on a new row being empty.
            rowNaujas4.SetIlgisNull()
            rowNaujas4.SetTikslumasNull()
            rowNaujas4.Klasifikatorius = "-"
            rowNaujas4.Privalomas = True
            rowNaujas4.Aprasymas = "Teritorijos kodas pagal VĮ Registrų centro direktoriaus įsakymu patvirtiną Teritorijų klasifikatorių"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas4)

            Dim rowNaujas5 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas5 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas5.ID = 4
            rowNaujas5.Sluoksnio_Kodas = 1000
            ' OB_BUKLE and DUOM_MET (ID 14) are the only rows whose classifier has the same name
            ' as the field. Every other classifier in the list is the field name plus a suffix,
            ' such as APZ_T_KULT for APZ_T or GRUPE_KARST for GRUPE.
            rowNaujas5.Pavadinimas = "OB_BUKLE"
            rowNaujas5.Tipo_ID = 10     'Text
            ' OB_BUKLE is 1 character long and bound to the classifier of the same name, so any
            ' value taken from that classifier has to fit in a single character.
            rowNaujas5.Ilgis = 1
            rowNaujas5.SetTikslumasNull()
            ' Each classifier name other than "-" is used by exactly one row in this list. A
            ' classifier renamed elsewhere therefore has to be changed here on that one row.
            rowNaujas5.Klasifikatorius = "OB_BUKLE"
            rowNaujas5.Privalomas = True
            rowNaujas5.Aprasymas = "Teritorijos būklė"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas5)

            Dim rowNaujas6 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas6 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas6.ID = 5
            rowNaujas6.Sluoksnio_Kodas = 1000
            ' Type 10 lengths in the list are 1, 4, 6, 12, 13, 15, 40, 60, 100, 150 and 254. Ilgis
            ' is the only size that type 10 rows carry.
            rowNaujas6.Pavadinimas = "DOKUMENT"
            rowNaujas6.Tipo_ID = 10     'Text
            ' 254 is the largest Ilgis in the list. DOKUMENT, INST_PAV, TEIKEJAS and INFO use it,
            ' and so do all PAVADINIM rows except those on layers 120, 123, 124, 125, 165 and 166.
            rowNaujas6.Ilgis = 254
            rowNaujas6.SetTikslumasNull()
            rowNaujas6.Klasifikatorius = "-"
            rowNaujas6.Privalomas = True
            rowNaujas6.Aprasymas = "Dokumento, kurio pagrindu nustatoma teritorija, pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas6)

            Dim rowNaujas7 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas7 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas7.ID = 6
            rowNaujas7.Sluoksnio_Kodas = 1000
            rowNaujas7.Pavadinimas = "DOK_NR"
            rowNaujas7.Tipo_ID = 10     'Text
            ' DOK_NR is the only row with Ilgis 60.
            rowNaujas7.Ilgis = 60
            rowNaujas7.SetTikslumasNull()
            rowNaujas7.Klasifikatorius = "-"
            rowNaujas7.Privalomas = True
            rowNaujas7.Aprasymas = "Dokumento, kurio pagrindu nustatoma teritorija, numeris"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas7)

            Dim rowNaujas8 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas8 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas8.ID = 7
            rowNaujas8.Sluoksnio_Kodas = 1000
            rowNaujas8.Pavadinimas = "DOK_DATA"
            ' Type 8 appears only in table Nr. 1, on DOK_DATA, SUK_DATA and TIKSL_DATA (IDs 7, 10
            ' and 11). Table Nr. 2 has no date fields.
            rowNaujas8.Tipo_ID = 8     'Date
            rowNaujas8.SetIlgisNull()
            rowNaujas8.SetTikslumasNull()
            rowNaujas8.Klasifikatorius = "-"
            rowNaujas8.Privalomas = True
            rowNaujas8.Aprasymas = "Dokumento, kurio pagrindu nustatoma teritorija, patvirtinimo data"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas8)

            Dim rowNaujas9 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas9 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas9.ID = 8
            rowNaujas9.Sluoksnio_Kodas = 1000
            ' INST_PAV (text, 254) is followed by INST_KODAS (type 4), and TEIKEJAS and TEI_KODAS
            ' at IDs 12 and 13 follow the same pattern. Each pair is one text field followed by
            ' one integer field.
            rowNaujas9.Pavadinimas = "INST_PAV"
            rowNaujas9.Tipo_ID = 10     'Text
            rowNaujas9.Ilgis = 254
            rowNaujas9.SetTikslumasNull()
            rowNaujas9.Klasifikatorius = "-"
            rowNaujas9.Privalomas = True
            ' This description ends with a space after "pavadinimas". The space is stored as part
            ' of the text, so an exact comparison against this description must include it.
            rowNaujas9.Aprasymas = "Institucijos, priėmusios sprendimą patvirtinti dokumentą, pavadinimas "
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas9)

            Dim rowNaujas10 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas10 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas10.ID = 9
            rowNaujas10.Sluoksnio_Kodas = 1000
            rowNaujas10.Pavadinimas = "INST_KODAS"
            ' Type 4 is used by four rows: INST_KODAS and TEI_KODAS here, and KODAS (64) and
            ' TELK_KODAS (75) in table Nr. 2. None of them sets a length or a precision.
            rowNaujas10.Tipo_ID = 4     'Integer
            rowNaujas10.SetIlgisNull()
            rowNaujas10.SetTikslumasNull()
            rowNaujas10.Klasifikatorius = "-"
            rowNaujas10.Privalomas = True
            rowNaujas10.Aprasymas = "Institucijos, priėmusios sprendimą patvirtinti dokumentą, juridinio asmens kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas10)

            Dim rowNaujas11 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas11 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas11.ID = 10
            rowNaujas11.Sluoksnio_Kodas = 1000
            rowNaujas11.Pavadinimas = "SUK_DATA"
            rowNaujas11.Tipo_ID = 8     'Date
            rowNaujas11.SetIlgisNull()
            rowNaujas11.SetTikslumasNull()
            rowNaujas11.Klasifikatorius = "-"
            rowNaujas11.Privalomas = False
            rowNaujas11.Aprasymas = "Teritorijos erdvinių duomenų NTK sukūrimo data (užpildo NTK tvarkytojas)"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas11)

            Dim rowNaujas12 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas12 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas12.ID = 11
            rowNaujas12.Sluoksnio_Kodas = 1000
            rowNaujas12.Pavadinimas = "TIKSL_DATA"
            rowNaujas12.Tipo_ID = 8     'Date
            rowNaujas12.SetIlgisNull()
            rowNaujas12.SetTikslumasNull()
            rowNaujas12.Klasifikatorius = "-"
            rowNaujas12.Privalomas = False
            rowNaujas12.Aprasymas = "Pasikeitusių Teritorijų erdvinių duomenų NTK patikslinimo data (užpildo NTK tvarkytojas)"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas12)

            Dim rowNaujas13 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas13 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas13.ID = 12
            rowNaujas13.Sluoksnio_Kodas = 1000
            rowNaujas13.Pavadinimas = "TEIKEJAS"
            rowNaujas13.Tipo_ID = 10     'Text
            rowNaujas13.Ilgis = 254
            rowNaujas13.SetTikslumasNull()
            rowNaujas13.Klasifikatorius = "-"
            rowNaujas13.Privalomas = True
            ' ChrW(&HA0) is a non-breaking space, not an ordinary one, and it sits on both sides
            ' of the slash. A search or comparison that uses plain spaces around "/" will not
            ' match this description, so keep the same characters if the text is retyped.
            rowNaujas13.Aprasymas = "Teritorijos erdvinius duomenis pateikusi institucija" & ChrW(&HA0) & "/" & ChrW(&HA0) & "juridinis asmuo"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas13)

            Dim rowNaujas14 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas14 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas14.ID = 13
            rowNaujas14.Sluoksnio_Kodas = 1000
            rowNaujas14.Pavadinimas = "TEI_KODAS"
            rowNaujas14.Tipo_ID = 4     'Integer
            rowNaujas14.SetIlgisNull()
            rowNaujas14.SetTikslumasNull()
            rowNaujas14.Klasifikatorius = "-"
            rowNaujas14.Privalomas = True
            ' This description uses the same ChrW(&HA0) pair as the TEIKEJAS description above, so
            ' the two texts match on that point and should be edited together.
            rowNaujas14.Aprasymas = "Teritorijos erdvinius duomenis pateikusios institucijos" & ChrW(&HA0) & "/" & ChrW(&HA0) & "juridinio asmens kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas14)

            Dim rowNaujas15 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas15 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas15.ID = 14
            rowNaujas15.Sluoksnio_Kodas = 1000
            rowNaujas15.Pavadinimas = "DUOM_MET"
            rowNaujas15.Tipo_ID = 10     'Text
            ' DUOM_MET allows 4 characters, so every value taken from the DUOM_MET classifier for
            ' this field has to fit in 4.
            rowNaujas15.Ilgis = 4
            rowNaujas15.SetTikslumasNull()
            rowNaujas15.Klasifikatorius = "DUOM_MET"
            rowNaujas15.Privalomas = True
            ' This is the only description in the list that ends with a full stop.
            rowNaujas15.Aprasymas = "Duomenų nustatymo metodo charakteristika, kuri susideda iš metodo ir erdvinių duomenų tikslumą nusakančio mastelio."
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas15)

            Dim rowNaujas16 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas16 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas16.ID = 15
            rowNaujas16.Sluoksnio_Kodas = 1000
            ' OB_GKODAS is a real in table Nr. 1, while GKODAS in table Nr. 2 is 12-character
            ' text. They are separate fields despite the similar names.
            rowNaujas16.Pavadinimas = "OB_GKODAS"
            rowNaujas16.Tipo_ID = 19     'real
            rowNaujas16.Ilgis = 19
            rowNaujas16.Tikslumas = 11
            rowNaujas16.Klasifikatorius = "-"
            rowNaujas16.Privalomas = False
            ' At 162 characters this is the longest description in the list, and it still fits the
            ' 200-character Aprasymas column. New descriptions must stay within that limit.
            rowNaujas16.Aprasymas = "Objekto, kuriam nustatyta Teritorija, kodas erdvinių duomenų rinkinyje (Pvz. objekto unikalus identifikatorius GlobalID savivaldybių erdvinių duomenų rinkiniuose)"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas16)

            Dim rowNaujas17 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas17 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas17.ID = 16
            rowNaujas17.Sluoksnio_Kodas = 1000
            rowNaujas17.Pavadinimas = "TIKSL"
            rowNaujas17.Tipo_ID = 19     'real
            rowNaujas17.Ilgis = 19
            rowNaujas17.Tikslumas = 11
            rowNaujas17.Klasifikatorius = "-"
            rowNaujas17.Privalomas = True
            rowNaujas17.Aprasymas = "Teritorijos tikslumas, m (dviejų skaitmenų po kablelio tikslumu)"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas17)

            Dim rowNaujas18 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas18 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas18.ID = 17
            rowNaujas18.Sluoksnio_Kodas = 1000
            ' INFO ends table Nr. 1 at ID 17, and the layer rows begin at ID 18. Because IDs
            ' follow insert order with no gaps, a field inserted into table Nr. 1 here would
            ' require every later ID to be raised by one.
            rowNaujas18.Pavadinimas = "INFO"
            rowNaujas18.Tipo_ID = 10     'Text
            rowNaujas18.Ilgis = 254
            rowNaujas18.SetTikslumasNull()
            rowNaujas18.Klasifikatorius = "-"
            rowNaujas18.Privalomas = False
            rowNaujas18.Aprasymas = "Papildoma informacija apie teritorijos duomenis"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas18)

            'Reglamento lentelé Nr. 2 
            Dim rowNaujas19 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            ' Only the heading comment above marks where table Nr. 2 begins. In the data, the
            ' boundary appears only as the jump in Sluoksnio_Kodas from 1000 to 101.
            rowNaujas19 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            ' ID 18 follows directly from INFO's 17, so both tables share one ID sequence rather
            ' than each starting at 1.
            rowNaujas19.ID = 18
            ' Table Nr. 2 uses layer codes 101 to 170 in ascending order with no gaps, 70 layers
            ' in all. Each code's group starts with a GKODAS row (type 10, Ilgis 12, mandatory).
            ' The same field names (GKODAS, AP_ZONA, ID, PAVADINIM, TALPA, GRUPE, APZ_T, VARDAS,
            ' GRAKTAS) repeat across layers, so a field is identified by Sluoksnio_Kodas together
            ' with Pavadinimas, never by Pavadinimas alone.
            rowNaujas19.Sluoksnio_Kodas = 101
            ' GKODAS has the same description on every layer from 101 to 170, so that text cannot
            ' be used to tell layers apart.
            rowNaujas19.Pavadinimas = "GKODAS"
            rowNaujas19.Tipo_ID = 10     'Text
            ' GKODAS has Ilgis 12 on every layer. GRAKTAS (IDs 179 and 182) is the only other
            ' field with that length.
            rowNaujas19.Ilgis = 12
            rowNaujas19.SetTikslumasNull()
            rowNaujas19.Klasifikatorius = "-"
            rowNaujas19.Privalomas = True
            rowNaujas19.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas19)

            Dim rowNaujas20 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas20 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas20.ID = 19
            rowNaujas20.Sluoksnio_Kodas = 101
            ' Every AP_ZONA row in the list is type 3 with no length, has classifier "-" and is
            ' mandatory. Only Sluoksnio_Kodas, ID and the description change from layer to layer.
            rowNaujas20.Pavadinimas = "AP_ZONA"
            rowNaujas20.Tipo_ID = 3     'Varchar
            rowNaujas20.SetIlgisNull()
            rowNaujas20.SetTikslumasNull()
            rowNaujas20.Klasifikatorius = "-"
            rowNaujas20.Privalomas = True
            rowNaujas20.Aprasymas = "Ryšių linijos apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas20)

            Dim rowNaujas21 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas21 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas21.ID = 20
            ' Layer 102 is the first layer with three rows: GKODAS, REIKSME and AP_ZONA, at IDs 20
            ' to 22.
            rowNaujas21.Sluoksnio_Kodas = 102
            rowNaujas21.Pavadinimas = "GKODAS"
            rowNaujas21.Tipo_ID = 10     'Text
            rowNaujas21.Ilgis = 12
            rowNaujas21.SetTikslumasNull()
            rowNaujas21.Klasifikatorius = "-"
            rowNaujas21.Privalomas = True
            rowNaujas21.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas21)

            Dim rowNaujas22 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas22 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas22.ID = 21
            rowNaujas22.Sluoksnio_Kodas = 102
            ' REIKSME occurs only on layer 102, as 40-character text bound to REIKSME_KELIU. That
            ' classifier name is 13 characters long, within the 20 that Klasifikatorius allows.
            rowNaujas22.Pavadinimas = "REIKSME"
            rowNaujas22.Tipo_ID = 10     'Text
            rowNaujas22.Ilgis = 40
            rowNaujas22.SetTikslumasNull()
            rowNaujas22.Klasifikatorius = "REIKSME_KELIU"
            rowNaujas22.Privalomas = True
            rowNaujas22.Aprasymas = "Kelio, kuriam nustatyta apsaugos zona, reikšmė"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas22)

            Dim rowNaujas23 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas23 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas23.ID = 22
            rowNaujas23.Sluoksnio_Kodas = 102
            rowNaujas23.Pavadinimas = "AP_ZONA"
            rowNaujas23.Tipo_ID = 3     'Varchar
            rowNaujas23.SetIlgisNull()
            rowNaujas23.SetTikslumasNull()
            rowNaujas23.Klasifikatorius = "-"
            rowNaujas23.Privalomas = True
            rowNaujas23.Aprasymas = "Kelių apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas23)

            Dim rowNaujas24 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas24 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas24.ID = 23
            rowNaujas24.Sluoksnio_Kodas = 103
            rowNaujas24.Pavadinimas = "GKODAS"
            rowNaujas24.Tipo_ID = 10     'Text
            rowNaujas24.Ilgis = 12
            rowNaujas24.SetTikslumasNull()
            rowNaujas24.Klasifikatorius = "-"
            rowNaujas24.Privalomas = True
            rowNaujas24.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas24)

            Dim rowNaujas25 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas25 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas25.ID = 24
            rowNaujas25.Sluoksnio_Kodas = 103
            rowNaujas25.Pavadinimas = "AP_ZONA"
            rowNaujas25.Tipo_ID = 3     'Varchar
            rowNaujas25.SetIlgisNull()
            rowNaujas25.SetTikslumasNull()
            rowNaujas25.Klasifikatorius = "-"
            rowNaujas25.Privalomas = True
            rowNaujas25.Aprasymas = "Geležinkelio ir jo įrenginių apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas25)

            Dim rowNaujas26 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas26 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas26.ID = 25
            ' Layer 104 has a GKODAS row and nothing else, and so do layers 116, 117, 122, 126,
            ' 130, 131, 148, 152, 159, 162 and 167 to 170. Code that reads fields by layer
            ' therefore has to handle a layer with a single field.
            rowNaujas26.Sluoksnio_Kodas = 104
            rowNaujas26.Pavadinimas = "GKODAS"
            rowNaujas26.Tipo_ID = 10     'Text
            rowNaujas26.Ilgis = 12
            rowNaujas26.SetTikslumasNull()
            rowNaujas26.Klasifikatorius = "-"
            rowNaujas26.Privalomas = True
            rowNaujas26.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas26)

            Dim rowNaujas27 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas27 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas27.ID = 26
            ' Layer 105 sets the order GKODAS, PAVADINIM, AP_ZONA, which layers 114, 115, 118 and
            ' 150 repeat.
            rowNaujas27.Sluoksnio_Kodas = 105
            rowNaujas27.Pavadinimas = "GKODAS"
            rowNaujas27.Tipo_ID = 10     'Text
            rowNaujas27.Ilgis = 12
            rowNaujas27.SetTikslumasNull()
            rowNaujas27.Klasifikatorius = "-"
            rowNaujas27.Privalomas = True
            rowNaujas27.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas27)

            Dim rowNaujas28 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas28 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas28.ID = 27
            rowNaujas28.Sluoksnio_Kodas = 105
            ' PAVADINIM is 254 long on this layer but 100 long on layers 120, 123, 124, 125, 165
            ' and 166. Its length, like its description, has to be read from the row of the layer
            ' in question.
            rowNaujas28.Pavadinimas = "PAVADINIM"
            rowNaujas28.Tipo_ID = 10     'Text
            rowNaujas28.Ilgis = 254
            rowNaujas28.SetTikslumasNull()
            rowNaujas28.Klasifikatorius = "-"
            rowNaujas28.Privalomas = True
            rowNaujas28.Aprasymas = "Objekto (įrenginio) pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas28)

            Dim rowNaujas29 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas29 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas29.ID = 28
            rowNaujas29.Sluoksnio_Kodas = 105
            rowNaujas29.Pavadinimas = "AP_ZONA"
            rowNaujas29.Tipo_ID = 3     'Varchar
            rowNaujas29.SetIlgisNull()
            rowNaujas29.SetTikslumasNull()
            rowNaujas29.Klasifikatorius = "-"
            rowNaujas29.Privalomas = True
            ' The same text is the AP_ZONA description on layers 114, 115 and 150. Repeated
            ' descriptions are allowed, because neither this method nor the table uses Aprasymas
            ' as a key.
            rowNaujas29.Aprasymas = "Sanitarinės apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas29)

            Dim rowNaujas30 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas30 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas30.ID = 29
            rowNaujas30.Sluoksnio_Kodas = 106
            rowNaujas30.Pavadinimas = "GKODAS"
            rowNaujas30.Tipo_ID = 10     'Text
            rowNaujas30.Ilgis = 12
            rowNaujas30.SetTikslumasNull()
            rowNaujas30.Klasifikatorius = "-"
            rowNaujas30.Privalomas = True
            rowNaujas30.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas30)

            Dim rowNaujas31 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas31 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas31.ID = 30
            rowNaujas31.Sluoksnio_Kodas = 106
            ' EL_ITAMP and SLEGIS (ID 39) are the only real-typed fields in table Nr. 2. Both use
            ' the same Ilgis 19 and Tikslumas 11 as the real fields of table Nr. 1.
            rowNaujas31.Pavadinimas = "EL_ITAMP"
            rowNaujas31.Tipo_ID = 19     'real
            rowNaujas31.Ilgis = 19
            rowNaujas31.Tikslumas = 11
            rowNaujas31.Klasifikatorius = "-"
            rowNaujas31.Privalomas = True
            rowNaujas31.Aprasymas = "Elektros linijos įtampa"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas31)

            Dim rowNaujas32 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas32 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas32.ID = 31
            rowNaujas32.Sluoksnio_Kodas = 106
            rowNaujas32.Pavadinimas = "AP_ZONA"
            rowNaujas32.Tipo_ID = 3     'Varchar
            rowNaujas32.SetIlgisNull()
            rowNaujas32.SetTikslumasNull()
            rowNaujas32.Klasifikatorius = "-"
            rowNaujas32.Privalomas = True
            rowNaujas32.Aprasymas = "Elektros oro linijos apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas32)

            Dim rowNaujas33 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas33 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas33.ID = 32
            ' Layer 107 has the two-row form GKODAS then AP_ZONA, which it shares with layers 101,
            ' 103, 108, 129 and 154 to 156. Within that form, only Sluoksnio_Kodas, ID and the
            ' AP_ZONA text change.
            rowNaujas33.Sluoksnio_Kodas = 107
            rowNaujas33.Pavadinimas = "GKODAS"
            rowNaujas33.Tipo_ID = 10     'Text
            rowNaujas33.Ilgis = 12
            rowNaujas33.SetTikslumasNull()
            rowNaujas33.Klasifikatorius = "-"
            rowNaujas33.Privalomas = True
            rowNaujas33.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas33)

            Dim rowNaujas34 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas34 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas34.ID = 33
            rowNaujas34.Sluoksnio_Kodas = 107
            rowNaujas34.Pavadinimas = "AP_ZONA"
            rowNaujas34.Tipo_ID = 3     'Varchar
            rowNaujas34.SetIlgisNull()
            rowNaujas34.SetTikslumasNull()
            rowNaujas34.Klasifikatorius = "-"
            rowNaujas34.Privalomas = True
            rowNaujas34.Aprasymas = "Magistralinio dujotiekio ir naftotiekio ir jų įrenginių apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas34)

            Dim rowNaujas35 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas35 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas35.ID = 34
            rowNaujas35.Sluoksnio_Kodas = 108
            rowNaujas35.Pavadinimas = "GKODAS"
            rowNaujas35.Tipo_ID = 10     'Text
            rowNaujas35.Ilgis = 12
            rowNaujas35.SetTikslumasNull()
            rowNaujas35.Klasifikatorius = "-"
            rowNaujas35.Privalomas = True
            rowNaujas35.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas35)

            Dim rowNaujas36 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas36 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas36.ID = 35
            rowNaujas36.Sluoksnio_Kodas = 108
            rowNaujas36.Pavadinimas = "AP_ZONA"
            rowNaujas36.Tipo_ID = 3     'Varchar
            rowNaujas36.SetIlgisNull()
            rowNaujas36.SetTikslumasNull()
            rowNaujas36.Klasifikatorius = "-"
            rowNaujas36.Privalomas = True
            rowNaujas36.Aprasymas = "Naftos ir naftos produktų įrenginių apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas36)

            Dim rowNaujas37 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas37 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas37.ID = 36
            ' Layer 109 has four rows, GKODAS, AP_ZONA, TALPA and SLEGIS, at IDs 36 to 39. TALPA
            ' and SLEGIS here are the only optional rows in table Nr. 2; every other row from ID
            ' 18 on is mandatory.
            rowNaujas37.Sluoksnio_Kodas = 109
            rowNaujas37.Pavadinimas = "GKODAS"
            rowNaujas37.Tipo_ID = 10     'Text
            rowNaujas37.Ilgis = 12
            rowNaujas37.SetTikslumasNull()
            rowNaujas37.Klasifikatorius = "-"
            rowNaujas37.Privalomas = True
            rowNaujas37.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas37)

            Dim rowNaujas38 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas38 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas38.ID = 37
            rowNaujas38.Sluoksnio_Kodas = 109
            rowNaujas38.Pavadinimas = "AP_ZONA"
            rowNaujas38.Tipo_ID = 3     'Varchar
            rowNaujas38.SetIlgisNull()
            rowNaujas38.SetTikslumasNull()
            rowNaujas38.Klasifikatorius = "-"
            rowNaujas38.Privalomas = True
            rowNaujas38.Aprasymas = "Skirstomųjų dujotiekių apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas38)

            Dim rowNaujas39 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas39 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas39.ID = 38
            rowNaujas39.Sluoksnio_Kodas = 109
            rowNaujas39.Pavadinimas = "TALPA"
            rowNaujas39.Tipo_ID = 3     'Varchar
            rowNaujas39.SetIlgisNull()
            rowNaujas39.SetTikslumasNull()
            rowNaujas39.Klasifikatorius = "-"
            ' TALPA is optional for layer 109 but mandatory for layer 110 (ID 41). Privalomas
            ' belongs to the layer-and-field pair, not to the field name.
            rowNaujas39.Privalomas = False
            rowNaujas39.Aprasymas = "Suskystintų dujų rezervuaro, baliono talpa, kub. m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas39)

            Dim rowNaujas40 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas40 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas40.ID = 39
            rowNaujas40.Sluoksnio_Kodas = 109
            rowNaujas40.Pavadinimas = "SLEGIS"
            rowNaujas40.Tipo_ID = 19     'real
            rowNaujas40.Ilgis = 19
            rowNaujas40.Tikslumas = 11
            rowNaujas40.Klasifikatorius = "-"
            rowNaujas40.Privalomas = False
            rowNaujas40.Aprasymas = "Slėgis, barais"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas40)

            Dim rowNaujas41 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas41 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas41.ID = 40
            ' Layer 110 lists TALPA before AP_ZONA, the reverse of layer 109. The order of fields
            ' within a layer is therefore not fixed by field name; only the IDs give it.
            rowNaujas41.Sluoksnio_Kodas = 110
            rowNaujas41.Pavadinimas = "GKODAS"
            rowNaujas41.Tipo_ID = 10     'Text
            rowNaujas41.Ilgis = 12
            rowNaujas41.SetTikslumasNull()
            rowNaujas41.Klasifikatorius = "-"
            rowNaujas41.Privalomas = True
            rowNaujas41.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas41)

            Dim rowNaujas42 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas42 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas42.ID = 41
            rowNaujas42.Sluoksnio_Kodas = 110
            rowNaujas42.Pavadinimas = "TALPA"
            rowNaujas42.Tipo_ID = 3     'Varchar
            rowNaujas42.SetIlgisNull()
            rowNaujas42.SetTikslumasNull()
            rowNaujas42.Klasifikatorius = "-"
            rowNaujas42.Privalomas = True
            rowNaujas42.Aprasymas = "Suskystintų dujų rezervuaro, baliono talpa, kub. m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas42)

            Dim rowNaujas43 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas43 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas43.ID = 42
            rowNaujas43.Sluoksnio_Kodas = 110
            rowNaujas43.Pavadinimas = "AP_ZONA"
            rowNaujas43.Tipo_ID = 3     'Varchar
            rowNaujas43.SetIlgisNull()
            rowNaujas43.SetTikslumasNull()
            rowNaujas43.Klasifikatorius = "-"
            rowNaujas43.Privalomas = True
            rowNaujas43.Aprasymas = "Suskystintų dujų įrenginių, pilstymo stočių, degalinių, dujų balionų apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas43)

            Dim rowNaujas44 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas44 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas44.ID = 43
            ' Layer 111 is the first layer with the rows GKODAS, ID and PAVADINIM. Layers 112,
            ' 113, 127, 132 to 147, 151, 153, 157, 158, 160 and 161 use the same three rows with
            ' the same types, lengths and descriptions.
            rowNaujas44.Sluoksnio_Kodas = 111
            rowNaujas44.Pavadinimas = "GKODAS"
            rowNaujas44.Tipo_ID = 10     'Text
            rowNaujas44.Ilgis = 12
            rowNaujas44.SetTikslumasNull()
            rowNaujas44.Klasifikatorius = "-"
            rowNaujas44.Privalomas = True
            rowNaujas44.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas44)

            Dim rowNaujas45 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas45 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas45.ID = 44
            rowNaujas45.Sluoksnio_Kodas = 111
            ' "ID" here is a field name stored as data in Pavadinimas and is unrelated to the
            ' table's ID key column. Every "ID" row in this list is type 10 with Ilgis 13.
            rowNaujas45.Pavadinimas = "ID"
            rowNaujas45.Tipo_ID = 10     'Text
            rowNaujas45.Ilgis = 13
            rowNaujas45.SetTikslumasNull()
            rowNaujas45.Klasifikatorius = "-"
            rowNaujas45.Privalomas = True
            rowNaujas45.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas45)

            Dim rowNaujas46 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas46 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas46.ID = 45
            rowNaujas46.Sluoksnio_Kodas = 111
            rowNaujas46.Pavadinimas = "PAVADINIM"
            rowNaujas46.Tipo_ID = 10     'Text
            rowNaujas46.Ilgis = 254
            rowNaujas46.SetTikslumasNull()
            rowNaujas46.Klasifikatorius = "-"
            rowNaujas46.Privalomas = True
            rowNaujas46.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas46)

            Dim rowNaujas47 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas47 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas47.ID = 46
            rowNaujas47.Sluoksnio_Kodas = 112
            rowNaujas47.Pavadinimas = "GKODAS"
            rowNaujas47.Tipo_ID = 10     'Text
            rowNaujas47.Ilgis = 12
            rowNaujas47.SetTikslumasNull()
            rowNaujas47.Klasifikatorius = "-"
            rowNaujas47.Privalomas = True
            rowNaujas47.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas47)

            Dim rowNaujas48 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas48 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas48.ID = 47
            rowNaujas48.Sluoksnio_Kodas = 112
            rowNaujas48.Pavadinimas = "ID"
            rowNaujas48.Tipo_ID = 10     'Text
            rowNaujas48.Ilgis = 13
            rowNaujas48.SetTikslumasNull()
            rowNaujas48.Klasifikatorius = "-"
            rowNaujas48.Privalomas = True
            rowNaujas48.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas48)

            Dim rowNaujas49 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas49 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas49.ID = 48
            rowNaujas49.Sluoksnio_Kodas = 112
            rowNaujas49.Pavadinimas = "PAVADINIM"
            rowNaujas49.Tipo_ID = 10     'Text
            rowNaujas49.Ilgis = 254
            rowNaujas49.SetTikslumasNull()
            rowNaujas49.Klasifikatorius = "-"
            rowNaujas49.Privalomas = True
            rowNaujas49.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas49)

            Dim rowNaujas50 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas50 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas50.ID = 49
            rowNaujas50.Sluoksnio_Kodas = 113
            rowNaujas50.Pavadinimas = "GKODAS"
            rowNaujas50.Tipo_ID = 10     'Text
            rowNaujas50.Ilgis = 12
            rowNaujas50.SetTikslumasNull()
            rowNaujas50.Klasifikatorius = "-"
            rowNaujas50.Privalomas = True
            rowNaujas50.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas50)

            Dim rowNaujas51 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas51 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas51.ID = 50
            rowNaujas51.Sluoksnio_Kodas = 113
            rowNaujas51.Pavadinimas = "ID"
            rowNaujas51.Tipo_ID = 10     'Text
            rowNaujas51.Ilgis = 13
            rowNaujas51.SetTikslumasNull()
            rowNaujas51.Klasifikatorius = "-"
            rowNaujas51.Privalomas = True
            rowNaujas51.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas51)

            Dim rowNaujas52 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas52 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas52.ID = 51
            rowNaujas52.Sluoksnio_Kodas = 113
            rowNaujas52.Pavadinimas = "PAVADINIM"
            rowNaujas52.Tipo_ID = 10     'Text
            rowNaujas52.Ilgis = 254
            rowNaujas52.SetTikslumasNull()
            rowNaujas52.Klasifikatorius = "-"
            rowNaujas52.Privalomas = True
            rowNaujas52.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas52)

            Dim rowNaujas53 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas53 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas53.ID = 52
            rowNaujas53.Sluoksnio_Kodas = 114
            rowNaujas53.Pavadinimas = "GKODAS"
            rowNaujas53.Tipo_ID = 10     'Text
            rowNaujas53.Ilgis = 12
            rowNaujas53.SetTikslumasNull()
            rowNaujas53.Klasifikatorius = "-"
            rowNaujas53.Privalomas = True
            rowNaujas53.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas53)

            Dim rowNaujas54 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas54 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas54.ID = 53
            rowNaujas54.Sluoksnio_Kodas = 114
            rowNaujas54.Pavadinimas = "PAVADINIM"
            rowNaujas54.Tipo_ID = 10     'Text
            rowNaujas54.Ilgis = 254
            rowNaujas54.SetTikslumasNull()
            rowNaujas54.Klasifikatorius = "-"
            rowNaujas54.Privalomas = True
            rowNaujas54.Aprasymas = "Objekto (įrenginio) pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas54)

            Dim rowNaujas55 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas55 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas55.ID = 54
            rowNaujas55.Sluoksnio_Kodas = 114
            rowNaujas55.Pavadinimas = "AP_ZONA"
            rowNaujas55.Tipo_ID = 3     'Varchar
            rowNaujas55.SetIlgisNull()
            rowNaujas55.SetTikslumasNull()
            rowNaujas55.Klasifikatorius = "-"
            rowNaujas55.Privalomas = True
            rowNaujas55.Aprasymas = "Sanitarinės apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas55)

            Dim rowNaujas56 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas56 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas56.ID = 55
            rowNaujas56.Sluoksnio_Kodas = 115
            rowNaujas56.Pavadinimas = "GKODAS"
            rowNaujas56.Tipo_ID = 10     'Text
            rowNaujas56.Ilgis = 12
            rowNaujas56.SetTikslumasNull()
            rowNaujas56.Klasifikatorius = "-"
            rowNaujas56.Privalomas = True
            rowNaujas56.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas56)

            Dim rowNaujas57 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas57 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas57.ID = 56
            rowNaujas57.Sluoksnio_Kodas = 115
            rowNaujas57.Pavadinimas = "PAVADINIM"
            rowNaujas57.Tipo_ID = 10     'Text
            rowNaujas57.Ilgis = 254
            rowNaujas57.SetTikslumasNull()
            rowNaujas57.Klasifikatorius = "-"
            rowNaujas57.Privalomas = True
            rowNaujas57.Aprasymas = "Objekto (įrenginio) pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas57)

            Dim rowNaujas58 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas58 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas58.ID = 57
            rowNaujas58.Sluoksnio_Kodas = 115
            rowNaujas58.Pavadinimas = "AP_ZONA"
            rowNaujas58.Tipo_ID = 3     'Varchar
            rowNaujas58.SetIlgisNull()
            rowNaujas58.SetTikslumasNull()
            rowNaujas58.Klasifikatorius = "-"
            rowNaujas58.Privalomas = True
            rowNaujas58.Aprasymas = "Sanitarinės apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas58)

            Dim rowNaujas59 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas59 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas59.ID = 58
            rowNaujas59.Sluoksnio_Kodas = 116
            rowNaujas59.Pavadinimas = "GKODAS"
            rowNaujas59.Tipo_ID = 10     'Text
            rowNaujas59.Ilgis = 12
            rowNaujas59.SetTikslumasNull()
            rowNaujas59.Klasifikatorius = "-"
            rowNaujas59.Privalomas = True
            rowNaujas59.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas59)

            Dim rowNaujas60 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas60 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas60.ID = 59
            rowNaujas60.Sluoksnio_Kodas = 117
            rowNaujas60.Pavadinimas = "GKODAS"
            rowNaujas60.Tipo_ID = 10     'Text
            rowNaujas60.Ilgis = 12
            rowNaujas60.SetTikslumasNull()
            rowNaujas60.Klasifikatorius = "-"
            rowNaujas60.Privalomas = True
            rowNaujas60.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas60)

            Dim rowNaujas61 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas61 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas61.ID = 60
            rowNaujas61.Sluoksnio_Kodas = 118
            rowNaujas61.Pavadinimas = "GKODAS"
            rowNaujas61.Tipo_ID = 10     'Text
            rowNaujas61.Ilgis = 12
            rowNaujas61.SetTikslumasNull()
            rowNaujas61.Klasifikatorius = "-"
            rowNaujas61.Privalomas = True
            rowNaujas61.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas61)

            Dim rowNaujas62 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas62 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas62.ID = 61
            rowNaujas62.Sluoksnio_Kodas = 118
            rowNaujas62.Pavadinimas = "PAVADINIM"
            rowNaujas62.Tipo_ID = 10     'Text
            rowNaujas62.Ilgis = 254
            rowNaujas62.SetTikslumasNull()
            rowNaujas62.Klasifikatorius = "-"
            rowNaujas62.Privalomas = True
            rowNaujas62.Aprasymas = "Meteorologijos aikštelės pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas62)

            Dim rowNaujas63 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas63 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas63.ID = 62
            rowNaujas63.Sluoksnio_Kodas = 118
            rowNaujas63.Pavadinimas = "AP_ZONA"
            rowNaujas63.Tipo_ID = 3     'Varchar
            rowNaujas63.SetIlgisNull()
            rowNaujas63.SetTikslumasNull()
            rowNaujas63.Klasifikatorius = "-"
            rowNaujas63.Privalomas = True
            ' AP_ZONA on layer 129 (ID 92) uses the same wording.
            rowNaujas63.Aprasymas = "Apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas63)

            Dim rowNaujas64 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas64 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas64.ID = 63
            ' Layer 119 has four rows, GKODAS, KODAS, PAVADINIM and APZ_T, at IDs 63 to 66. KODAS
            ' is a separate integer field and has no link to GKODAS.
            rowNaujas64.Sluoksnio_Kodas = 119
            rowNaujas64.Pavadinimas = "GKODAS"
            rowNaujas64.Tipo_ID = 10     'Text
            rowNaujas64.Ilgis = 12
            rowNaujas64.SetTikslumasNull()
            rowNaujas64.Klasifikatorius = "-"
            rowNaujas64.Privalomas = True
            rowNaujas64.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas64)

            Dim rowNaujas65 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas65 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas65.ID = 64
            rowNaujas65.Sluoksnio_Kodas = 119
            rowNaujas65.Pavadinimas = "KODAS"
            rowNaujas65.Tipo_ID = 4     'int
            rowNaujas65.SetIlgisNull()
            rowNaujas65.SetTikslumasNull()
            rowNaujas65.Klasifikatorius = "-"
            rowNaujas65.Privalomas = True
            rowNaujas65.Aprasymas = "Atpažinties kodas Kultūros vertybių registre"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas65)

            Dim rowNaujas66 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas66 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas66.ID = 65
            rowNaujas66.Sluoksnio_Kodas = 119
            rowNaujas66.Pavadinimas = "PAVADINIM"
            rowNaujas66.Tipo_ID = 10     'Text
            rowNaujas66.Ilgis = 254
            rowNaujas66.SetTikslumasNull()
            rowNaujas66.Klasifikatorius = "-"
            rowNaujas66.Privalomas = True
            rowNaujas66.Aprasymas = "Objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas66)

            Dim rowNaujas67 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas67 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas67.ID = 66
            rowNaujas67.Sluoksnio_Kodas = 119
            rowNaujas67.Pavadinimas = "APZ_T"
            ' APZ_T is type 3 with no length here, but type 10 with Ilgis 6 for layers 120 and
            ' 165. Type and length are therefore looked up per row, not per field name.
            rowNaujas67.Tipo_ID = 3     'Varchar
            rowNaujas67.SetIlgisNull()
            rowNaujas67.SetTikslumasNull()
            ' APZ_T_KULT, APZ_T_POZEMV (ID 69) and APZ_T_AERO (ID 185) are three different
            ' classifiers for the single field name APZ_T. The classifier, like the type, has to
            ' be read from the row for the layer being filled.
            rowNaujas67.Klasifikatorius = "APZ_T_KULT"
            rowNaujas67.Privalomas = True
            rowNaujas67.Aprasymas = "Kultūros paveldo apsaugos zonos juostos"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas67)

            Dim rowNaujas68 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas68 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas68.ID = 67
            ' Layer 120 has four rows, GKODAS, PAVADINIM at length 100, APZ_T and GRUPE, at IDs 67
            ' to 70.
            rowNaujas68.Sluoksnio_Kodas = 120
            rowNaujas68.Pavadinimas = "GKODAS"
            rowNaujas68.Tipo_ID = 10     'Text
            rowNaujas68.Ilgis = 12
            rowNaujas68.SetTikslumasNull()
            rowNaujas68.Klasifikatorius = "-"
            rowNaujas68.Privalomas = True
            rowNaujas68.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas68)

            Dim rowNaujas69 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas69 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas69.ID = 68
            rowNaujas69.Sluoksnio_Kodas = 120
            rowNaujas69.Pavadinimas = "PAVADINIM"
            rowNaujas69.Tipo_ID = 10     'Text
            ' Ilgis 100 is used by the six shorter PAVADINIM rows and by ZON_TIPAS (ID 72).
            rowNaujas69.Ilgis = 100
            rowNaujas69.SetTikslumasNull()
            rowNaujas69.Klasifikatorius = "-"
            rowNaujas69.Privalomas = True
            rowNaujas69.Aprasymas = "Vandenvietės pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas69)

            Dim rowNaujas70 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas70 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas70.ID = 69
            rowNaujas70.Sluoksnio_Kodas = 120
            rowNaujas70.Pavadinimas = "APZ_T"
            rowNaujas70.Tipo_ID = 10     'Text
            ' APZ_T values for this layer must fit in 6 characters. Layer 165 (ID 185) uses the
            ' same length.
            rowNaujas70.Ilgis = 6
            rowNaujas70.SetTikslumasNull()
            rowNaujas70.Klasifikatorius = "APZ_T_POZEMV"
            rowNaujas70.Privalomas = True
            rowNaujas70.Aprasymas = "Požeminių vandens telkinių (vandenviečių) sanitarinės apsaugos zonų juostos"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas70)

            Dim rowNaujas71 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas71 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas71.ID = 70
            rowNaujas71.Sluoksnio_Kodas = 120
            rowNaujas71.Pavadinimas = "GRUPE"
            rowNaujas71.Tipo_ID = 3     'Varchar
            rowNaujas71.SetIlgisNull()
            rowNaujas71.SetTikslumasNull()
            ' GRUPE for layer 120 is type 3 with classifier GRUPE_POZEMV. For layer 124 it is type
            ' 10, Ilgis 15, with classifier GRUPE_KARST.
            rowNaujas71.Klasifikatorius = "GRUPE_POZEMV"
            rowNaujas71.Privalomas = True
            rowNaujas71.Aprasymas = "1, 2 arba 3 požeminio vandens vandenvietės grupė"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas71)

            Dim rowNaujas72 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas72 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas72.ID = 71
            ' Layer 121 pairs GKODAS with ZON_TIPAS, the only row that uses ZON_TIPAS_MELIOR. At
            ' 16 characters, that name ties with TIPAS_TIEK_INFRA (ID 145) as the longest
            ' classifier name, and it still fits the 20-character column.
            rowNaujas72.Sluoksnio_Kodas = 121
            rowNaujas72.Pavadinimas = "GKODAS"
            rowNaujas72.Tipo_ID = 10     'Text
            rowNaujas72.Ilgis = 12
            rowNaujas72.SetTikslumasNull()
            rowNaujas72.Klasifikatorius = "-"
            rowNaujas72.Privalomas = True
            rowNaujas72.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas72)

            Dim rowNaujas73 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas73 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas73.ID = 72
            rowNaujas73.Sluoksnio_Kodas = 121
            rowNaujas73.Pavadinimas = "ZON_TIPAS"
            rowNaujas73.Tipo_ID = 10     'Text
            ' ZON_TIPAS is the only text field bound to a classifier that has length 100. The
            ' other classifier-bound text fields are 1, 4, 6, 15 or 40 long.
            rowNaujas73.Ilgis = 100
            rowNaujas73.SetTikslumasNull()
            rowNaujas73.Klasifikatorius = "ZON_TIPAS_MELIOR"
            rowNaujas73.Privalomas = True
            rowNaujas73.Aprasymas = "Melioruotos žemės ir melioracijos statinių apsaugos zonos tipas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas73)

            Dim rowNaujas74 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas74 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas74.ID = 73
            rowNaujas74.Sluoksnio_Kodas = 122
            rowNaujas74.Pavadinimas = "GKODAS"
            rowNaujas74.Tipo_ID = 10     'Text
            rowNaujas74.Ilgis = 12
            rowNaujas74.SetTikslumasNull()
            rowNaujas74.Klasifikatorius = "-"
            rowNaujas74.Privalomas = True
            rowNaujas74.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas74)

            Dim rowNaujas75 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas75 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas75.ID = 74
            ' Layer 123 has more rows than any other layer, six in all: GKODAS, TELK_KODAS,
            ' PAVADINIM, RUSIS, ISTIRTUMAS and APROB, at IDs 74 to 79.
            rowNaujas75.Sluoksnio_Kodas = 123
            rowNaujas75.Pavadinimas = "GKODAS"
            rowNaujas75.Tipo_ID = 10     'Text
            rowNaujas75.Ilgis = 12
            rowNaujas75.SetTikslumasNull()
            rowNaujas75.Klasifikatorius = "-"
            rowNaujas75.Privalomas = True
            rowNaujas75.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas75)

            Dim rowNaujas76 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas76 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas76.ID = 75
            rowNaujas76.Sluoksnio_Kodas = 123
            ' TELK_KODAS is type 4, like KODAS on layer 119, so both codes are stored as integers
            ' with no length.
            rowNaujas76.Pavadinimas = "TELK_KODAS"
            rowNaujas76.Tipo_ID = 4     'int
            rowNaujas76.SetIlgisNull()
            rowNaujas76.SetTikslumasNull()
            rowNaujas76.Klasifikatorius = "-"
            rowNaujas76.Privalomas = True
            rowNaujas76.Aprasymas = "Naudingųjų iškasenų telkinio kodas Žemės gelmių registre"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas76)

            Dim rowNaujas77 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas77 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas77.ID = 76
            rowNaujas77.Sluoksnio_Kodas = 123
            rowNaujas77.Pavadinimas = "PAVADINIM"
            rowNaujas77.Tipo_ID = 10     'Text
            rowNaujas77.Ilgis = 100
            rowNaujas77.SetTikslumasNull()
            rowNaujas77.Klasifikatorius = "-"
            rowNaujas77.Privalomas = True
            rowNaujas77.Aprasymas = "Naudingųjų iškasenų telkinio pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas77)

            Dim rowNaujas78 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas78 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas78.ID = 77
            rowNaujas78.Sluoksnio_Kodas = 123
            rowNaujas78.Pavadinimas = "RUSIS"
            rowNaujas78.Tipo_ID = 10     'Text
            ' RUSIS is free text with no classifier, limited to 15 characters, the same length
            ' GRUPE has on layer 124 (ID 82).
            rowNaujas78.Ilgis = 15
            rowNaujas78.SetTikslumasNull()
            rowNaujas78.Klasifikatorius = "-"
            rowNaujas78.Privalomas = True
            rowNaujas78.Aprasymas = "Naudingųjų iškasenų rūšis"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas78)

            Dim rowNaujas79 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas79 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas79.ID = 78
            rowNaujas79.Sluoksnio_Kodas = 123
            rowNaujas79.Pavadinimas = "ISTIRTUMAS"
            rowNaujas79.Tipo_ID = 3     'Varchar
            rowNaujas79.SetIlgisNull()
            rowNaujas79.SetTikslumasNull()
            ' ISTIRTUMAS and APROB (ID 79) are type 3 fields tied to classifiers. Like every other
            ' type 3 row, they carry no Ilgis.
            rowNaujas79.Klasifikatorius = "ISTIRTUMAS_TELK"
            rowNaujas79.Privalomas = True
            rowNaujas79.Aprasymas = "Naudingųjų iškasenų telkinių ištirtumas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas79)

            Dim rowNaujas80 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas80 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas80.ID = 79
            rowNaujas80.Sluoksnio_Kodas = 123
            rowNaujas80.Pavadinimas = "APROB"
            rowNaujas80.Tipo_ID = 3     'Varchar
            rowNaujas80.SetIlgisNull()
            rowNaujas80.SetTikslumasNull()
            rowNaujas80.Klasifikatorius = "APROB_TELK"
            rowNaujas80.Privalomas = True
            rowNaujas80.Aprasymas = "Aprobuotas žemės gelmių išteklių telkinys"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas80)

            Dim rowNaujas81 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas81 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas81.ID = 80
            ' Layer 124 has GKODAS, PAVADINIM and GRUPE, at IDs 80 to 82, and no AP_ZONA.
            rowNaujas81.Sluoksnio_Kodas = 124
            rowNaujas81.Pavadinimas = "GKODAS"
            rowNaujas81.Tipo_ID = 10     'Text
            rowNaujas81.Ilgis = 12
            rowNaujas81.SetTikslumasNull()
            rowNaujas81.Klasifikatorius = "-"
            rowNaujas81.Privalomas = True
            rowNaujas81.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas81)

            Dim rowNaujas82 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas82 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas82.ID = 81
            rowNaujas82.Sluoksnio_Kodas = 124
            rowNaujas82.Pavadinimas = "PAVADINIM"
            rowNaujas82.Tipo_ID = 10     'Text
            rowNaujas82.Ilgis = 100
            rowNaujas82.SetTikslumasNull()
            rowNaujas82.Klasifikatorius = "-"
            rowNaujas82.Privalomas = True
            rowNaujas82.Aprasymas = "Regiono pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas82)

            Dim rowNaujas83 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas83 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas83.ID = 82
            rowNaujas83.Sluoksnio_Kodas = 124
            rowNaujas83.Pavadinimas = "GRUPE"
            rowNaujas83.Tipo_ID = 10     'Text
            rowNaujas83.Ilgis = 15
            rowNaujas83.SetTikslumasNull()
            rowNaujas83.Klasifikatorius = "GRUPE_KARST"
            rowNaujas83.Privalomas = True
            rowNaujas83.Aprasymas = "Intensyvaus karsto zonos žemių grupė (I, II, III, IV)"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas83)

            Dim rowNaujas84 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas84 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas84.ID = 83
            ' Layer 125 has only GKODAS and PAVADINIM, with no AP_ZONA. Layer 166 (IDs 186 and
            ' 187) has the same two rows at the same length of 100, with a different description.
            rowNaujas84.Sluoksnio_Kodas = 125
            rowNaujas84.Pavadinimas = "GKODAS"
            rowNaujas84.Tipo_ID = 10     'Text
            rowNaujas84.Ilgis = 12
            rowNaujas84.SetTikslumasNull()
            rowNaujas84.Klasifikatorius = "-"
            rowNaujas84.Privalomas = True
            rowNaujas84.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas84)

            Dim rowNaujas85 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas85 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas85.ID = 84
            rowNaujas85.Sluoksnio_Kodas = 125
            rowNaujas85.Pavadinimas = "PAVADINIM"
            rowNaujas85.Tipo_ID = 10     'Text
            rowNaujas85.Ilgis = 100
            rowNaujas85.SetTikslumasNull()
            rowNaujas85.Klasifikatorius = "-"
            rowNaujas85.Privalomas = True
            rowNaujas85.Aprasymas = "Observatorijos pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas85)

            Dim rowNaujas86 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas86 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas86.ID = 85
            rowNaujas86.Sluoksnio_Kodas = 126
            rowNaujas86.Pavadinimas = "GKODAS"
            rowNaujas86.Tipo_ID = 10     'Text
            rowNaujas86.Ilgis = 12
            rowNaujas86.SetTikslumasNull()
            rowNaujas86.Klasifikatorius = "-"
            rowNaujas86.Privalomas = True
            rowNaujas86.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas86)

            Dim rowNaujas87 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas87 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas87.ID = 86
            rowNaujas87.Sluoksnio_Kodas = 127
            rowNaujas87.Pavadinimas = "GKODAS"
            rowNaujas87.Tipo_ID = 10     'Text
            rowNaujas87.Ilgis = 12
            rowNaujas87.SetTikslumasNull()
            rowNaujas87.Klasifikatorius = "-"
            rowNaujas87.Privalomas = True
            rowNaujas87.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas87)

            Dim rowNaujas88 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas88 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas88.ID = 87
            rowNaujas88.Sluoksnio_Kodas = 127
            rowNaujas88.Pavadinimas = "ID"
            rowNaujas88.Tipo_ID = 10     'Text
            rowNaujas88.Ilgis = 13
            rowNaujas88.SetTikslumasNull()
            rowNaujas88.Klasifikatorius = "-"
            rowNaujas88.Privalomas = True
            rowNaujas88.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas88)

            Dim rowNaujas89 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas89 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas89.ID = 88
            rowNaujas89.Sluoksnio_Kodas = 127
            rowNaujas89.Pavadinimas = "PAVADINIM"
            rowNaujas89.Tipo_ID = 10     'Text
            rowNaujas89.Ilgis = 254
            rowNaujas89.SetTikslumasNull()
            rowNaujas89.Klasifikatorius = "-"
            rowNaujas89.Privalomas = True
            rowNaujas89.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas89)

            Dim rowNaujas90 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas90 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas90.ID = 89
            ' Layer 128 pairs GKODAS with VARDAS at length 150. Layers 163 and 164 repeat VARDAS
            ' with the same length and description and add GRAKTAS after it.
            rowNaujas90.Sluoksnio_Kodas = 128
            rowNaujas90.Pavadinimas = "GKODAS"
            rowNaujas90.Tipo_ID = 10     'Text
            rowNaujas90.Ilgis = 12
            rowNaujas90.SetTikslumasNull()
            rowNaujas90.Klasifikatorius = "-"
            rowNaujas90.Privalomas = True
            rowNaujas90.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas90)

            Dim rowNaujas91 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas91 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas91.ID = 90
            rowNaujas91.Sluoksnio_Kodas = 128
            rowNaujas91.Pavadinimas = "VARDAS"
            rowNaujas91.Tipo_ID = 10     'Text
            ' Ilgis 150 is used only by the three VARDAS rows, IDs 90, 178 and 181.
            rowNaujas91.Ilgis = 150
            rowNaujas91.SetTikslumasNull()
            rowNaujas91.Klasifikatorius = "-"
            rowNaujas91.Privalomas = True
            rowNaujas91.Aprasymas = "Hidrografinio objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas91)

            Dim rowNaujas92 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas92 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas92.ID = 91
            rowNaujas92.Sluoksnio_Kodas = 129
            rowNaujas92.Pavadinimas = "GKODAS"
            rowNaujas92.Tipo_ID = 10     'Text
            rowNaujas92.Ilgis = 12
            rowNaujas92.SetTikslumasNull()
            rowNaujas92.Klasifikatorius = "-"
            rowNaujas92.Privalomas = True
            rowNaujas92.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas92)

            Dim rowNaujas93 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas93 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas93.ID = 92
            rowNaujas93.Sluoksnio_Kodas = 129
            rowNaujas93.Pavadinimas = "AP_ZONA"
            rowNaujas93.Tipo_ID = 3     'Varchar
            rowNaujas93.SetIlgisNull()
            rowNaujas93.SetTikslumasNull()
            rowNaujas93.Klasifikatorius = "-"
            rowNaujas93.Privalomas = True
            rowNaujas93.Aprasymas = "Apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas93)

            Dim rowNaujas94 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas94 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas94.ID = 93
            rowNaujas94.Sluoksnio_Kodas = 130
            rowNaujas94.Pavadinimas = "GKODAS"
            rowNaujas94.Tipo_ID = 10     'Text
            rowNaujas94.Ilgis = 12
            rowNaujas94.SetTikslumasNull()
            rowNaujas94.Klasifikatorius = "-"
            rowNaujas94.Privalomas = True
            rowNaujas94.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas94)

            Dim rowNaujas95 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas95 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas95.ID = 94
            rowNaujas95.Sluoksnio_Kodas = 131
            rowNaujas95.Pavadinimas = "GKODAS"
            rowNaujas95.Tipo_ID = 10     'Text
            rowNaujas95.Ilgis = 12
            rowNaujas95.SetTikslumasNull()
            rowNaujas95.Klasifikatorius = "-"
            rowNaujas95.Privalomas = True
            rowNaujas95.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas95)

            Dim rowNaujas96 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas96 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas96.ID = 95
            ' Layers 132 to 147 form sixteen identical three-row groups at IDs 95 to 142. Each
            ' group is GKODAS, ID, PAVADINIM with the same lengths and descriptions, and only
            ' Sluoksnio_Kodas and ID differ.
            rowNaujas96.Sluoksnio_Kodas = 132
            rowNaujas96.Pavadinimas = "GKODAS"
            rowNaujas96.Tipo_ID = 10     'Text
            rowNaujas96.Ilgis = 12
            rowNaujas96.SetTikslumasNull()
            rowNaujas96.Klasifikatorius = "-"
            rowNaujas96.Privalomas = True
            rowNaujas96.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas96)

            Dim rowNaujas97 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas97 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas97.ID = 96
            rowNaujas97.Sluoksnio_Kodas = 132
            rowNaujas97.Pavadinimas = "ID"
            rowNaujas97.Tipo_ID = 10     'Text
            rowNaujas97.Ilgis = 13
            rowNaujas97.SetTikslumasNull()
            rowNaujas97.Klasifikatorius = "-"
            rowNaujas97.Privalomas = True
            rowNaujas97.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas97)

            Dim rowNaujas98 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas98 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas98.ID = 97
            rowNaujas98.Sluoksnio_Kodas = 132
            rowNaujas98.Pavadinimas = "PAVADINIM"
            rowNaujas98.Tipo_ID = 10     'Text
            rowNaujas98.Ilgis = 254
            rowNaujas98.SetTikslumasNull()
            rowNaujas98.Klasifikatorius = "-"
            rowNaujas98.Privalomas = True
            rowNaujas98.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas98)

            Dim rowNaujas99 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas99 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas99.ID = 98
            rowNaujas99.Sluoksnio_Kodas = 133
            rowNaujas99.Pavadinimas = "GKODAS"
            rowNaujas99.Tipo_ID = 10     'Text
            rowNaujas99.Ilgis = 12
            rowNaujas99.SetTikslumasNull()
            rowNaujas99.Klasifikatorius = "-"
            rowNaujas99.Privalomas = True
            rowNaujas99.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas99)

            Dim rowNaujas100 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas100 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas100.ID = 99
            rowNaujas100.Sluoksnio_Kodas = 133
            rowNaujas100.Pavadinimas = "ID"
            rowNaujas100.Tipo_ID = 10     'Text
            rowNaujas100.Ilgis = 13
            rowNaujas100.SetTikslumasNull()
            rowNaujas100.Klasifikatorius = "-"
            rowNaujas100.Privalomas = True
            rowNaujas100.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas100)

            Dim rowNaujas101 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas101 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas101.ID = 100
            rowNaujas101.Sluoksnio_Kodas = 133
            rowNaujas101.Pavadinimas = "PAVADINIM"
            rowNaujas101.Tipo_ID = 10     'Text
            rowNaujas101.Ilgis = 254
            rowNaujas101.SetTikslumasNull()
            rowNaujas101.Klasifikatorius = "-"
            rowNaujas101.Privalomas = True
            rowNaujas101.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas101)

            Dim rowNaujas102 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas102 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas102.ID = 101
            rowNaujas102.Sluoksnio_Kodas = 134
            rowNaujas102.Pavadinimas = "GKODAS"
            rowNaujas102.Tipo_ID = 10     'Text
            rowNaujas102.Ilgis = 12
            rowNaujas102.SetTikslumasNull()
            rowNaujas102.Klasifikatorius = "-"
            rowNaujas102.Privalomas = True
            rowNaujas102.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas102)

            Dim rowNaujas103 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas103 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas103.ID = 102
            rowNaujas103.Sluoksnio_Kodas = 134
            rowNaujas103.Pavadinimas = "ID"
            rowNaujas103.Tipo_ID = 10     'Text
            rowNaujas103.Ilgis = 13
            rowNaujas103.SetTikslumasNull()
            rowNaujas103.Klasifikatorius = "-"
            rowNaujas103.Privalomas = True
            rowNaujas103.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas103)

            Dim rowNaujas104 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas104 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas104.ID = 103
            rowNaujas104.Sluoksnio_Kodas = 134
            rowNaujas104.Pavadinimas = "PAVADINIM"
            rowNaujas104.Tipo_ID = 10     'Text
            rowNaujas104.Ilgis = 254
            rowNaujas104.SetTikslumasNull()
            rowNaujas104.Klasifikatorius = "-"
            rowNaujas104.Privalomas = True
            rowNaujas104.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas104)

            Dim rowNaujas105 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas105 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas105.ID = 104
            ' Within that run, the GKODAS row of layer c has ID 95 + 3 × (c − 132). For layer 135
            ' this gives 95 + 9 = 104, as here, with its ID and PAVADINIM rows at 105 and 106.
            rowNaujas105.Sluoksnio_Kodas = 135
            rowNaujas105.Pavadinimas = "GKODAS"
            rowNaujas105.Tipo_ID = 10     'Text
            rowNaujas105.Ilgis = 12
            rowNaujas105.SetTikslumasNull()
            rowNaujas105.Klasifikatorius = "-"
            rowNaujas105.Privalomas = True
            rowNaujas105.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas105)

            Dim rowNaujas106 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas106 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas106.ID = 105
            rowNaujas106.Sluoksnio_Kodas = 135
            rowNaujas106.Pavadinimas = "ID"
            rowNaujas106.Tipo_ID = 10     'Text
            rowNaujas106.Ilgis = 13
            rowNaujas106.SetTikslumasNull()
            rowNaujas106.Klasifikatorius = "-"
            rowNaujas106.Privalomas = True
            rowNaujas106.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas106)

            Dim rowNaujas107 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas107 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas107.ID = 106
            rowNaujas107.Sluoksnio_Kodas = 135
            rowNaujas107.Pavadinimas = "PAVADINIM"
            rowNaujas107.Tipo_ID = 10     'Text
            rowNaujas107.Ilgis = 254
            rowNaujas107.SetTikslumasNull()
            rowNaujas107.Klasifikatorius = "-"
            rowNaujas107.Privalomas = True
            rowNaujas107.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas107)

            Dim rowNaujas108 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas108 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas108.ID = 107
            rowNaujas108.Sluoksnio_Kodas = 136
            rowNaujas108.Pavadinimas = "GKODAS"
            rowNaujas108.Tipo_ID = 10     'Text
            rowNaujas108.Ilgis = 12
            rowNaujas108.SetTikslumasNull()
            rowNaujas108.Klasifikatorius = "-"
            rowNaujas108.Privalomas = True
            rowNaujas108.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas108)

            Dim rowNaujas109 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas109 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas109.ID = 108
            rowNaujas109.Sluoksnio_Kodas = 136
            rowNaujas109.Pavadinimas = "ID"
            rowNaujas109.Tipo_ID = 10     'Text
            rowNaujas109.Ilgis = 13
            rowNaujas109.SetTikslumasNull()
            rowNaujas109.Klasifikatorius = "-"
            rowNaujas109.Privalomas = True
            rowNaujas109.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas109)

            Dim rowNaujas110 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas110 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas110.ID = 109
            rowNaujas110.Sluoksnio_Kodas = 136
            rowNaujas110.Pavadinimas = "PAVADINIM"
            rowNaujas110.Tipo_ID = 10     'Text
            rowNaujas110.Ilgis = 254
            rowNaujas110.SetTikslumasNull()
            rowNaujas110.Klasifikatorius = "-"
            rowNaujas110.Privalomas = True
            rowNaujas110.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas110)

            Dim rowNaujas111 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas111 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas111.ID = 110
            rowNaujas111.Sluoksnio_Kodas = 137
            rowNaujas111.Pavadinimas = "GKODAS"
            rowNaujas111.Tipo_ID = 10     'Text
            rowNaujas111.Ilgis = 12
            rowNaujas111.SetTikslumasNull()
            rowNaujas111.Klasifikatorius = "-"
            rowNaujas111.Privalomas = True
            rowNaujas111.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas111)

            Dim rowNaujas112 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas112 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas112.ID = 111
            rowNaujas112.Sluoksnio_Kodas = 137
            rowNaujas112.Pavadinimas = "ID"
            rowNaujas112.Tipo_ID = 10     'Text
            rowNaujas112.Ilgis = 13
            rowNaujas112.SetTikslumasNull()
            rowNaujas112.Klasifikatorius = "-"
            rowNaujas112.Privalomas = True
            rowNaujas112.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas112)

            Dim rowNaujas113 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas113 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas113.ID = 112
            rowNaujas113.Sluoksnio_Kodas = 137
            rowNaujas113.Pavadinimas = "PAVADINIM"
            rowNaujas113.Tipo_ID = 10     'Text
            rowNaujas113.Ilgis = 254
            rowNaujas113.SetTikslumasNull()
            rowNaujas113.Klasifikatorius = "-"
            rowNaujas113.Privalomas = True
            rowNaujas113.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas113)

            Dim rowNaujas114 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas114 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas114.ID = 113
            rowNaujas114.Sluoksnio_Kodas = 138
            rowNaujas114.Pavadinimas = "GKODAS"
            rowNaujas114.Tipo_ID = 10     'Text
            rowNaujas114.Ilgis = 12
            rowNaujas114.SetTikslumasNull()
            rowNaujas114.Klasifikatorius = "-"
            rowNaujas114.Privalomas = True
            rowNaujas114.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas114)

            Dim rowNaujas115 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas115 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas115.ID = 114
            rowNaujas115.Sluoksnio_Kodas = 138
            rowNaujas115.Pavadinimas = "ID"
            rowNaujas115.Tipo_ID = 10     'Text
            rowNaujas115.Ilgis = 13
            rowNaujas115.SetTikslumasNull()
            rowNaujas115.Klasifikatorius = "-"
            rowNaujas115.Privalomas = True
            rowNaujas115.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas115)

            Dim rowNaujas116 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas116 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas116.ID = 115
            rowNaujas116.Sluoksnio_Kodas = 138
            rowNaujas116.Pavadinimas = "PAVADINIM"
            rowNaujas116.Tipo_ID = 10     'Text
            rowNaujas116.Ilgis = 254
            rowNaujas116.SetTikslumasNull()
            rowNaujas116.Klasifikatorius = "-"
            rowNaujas116.Privalomas = True
            rowNaujas116.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas116)

            Dim rowNaujas117 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas117 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas117.ID = 116
            rowNaujas117.Sluoksnio_Kodas = 139
            rowNaujas117.Pavadinimas = "GKODAS"
            rowNaujas117.Tipo_ID = 10     'Text
            rowNaujas117.Ilgis = 12
            rowNaujas117.SetTikslumasNull()
            rowNaujas117.Klasifikatorius = "-"
            rowNaujas117.Privalomas = True
            rowNaujas117.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas117)

            Dim rowNaujas118 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas118 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas118.ID = 117
            rowNaujas118.Sluoksnio_Kodas = 139
            rowNaujas118.Pavadinimas = "ID"
            rowNaujas118.Tipo_ID = 10     'Text
            rowNaujas118.Ilgis = 13
            rowNaujas118.SetTikslumasNull()
            rowNaujas118.Klasifikatorius = "-"
            rowNaujas118.Privalomas = True
            rowNaujas118.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas118)

            Dim rowNaujas119 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas119 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas119.ID = 118
            rowNaujas119.Sluoksnio_Kodas = 139
            rowNaujas119.Pavadinimas = "PAVADINIM"
            rowNaujas119.Tipo_ID = 10     'Text
            rowNaujas119.Ilgis = 254
            rowNaujas119.SetTikslumasNull()
            rowNaujas119.Klasifikatorius = "-"
            rowNaujas119.Privalomas = True
            rowNaujas119.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas119)

            Dim rowNaujas120 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas120 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas120.ID = 119
            ' By the same rule, layer 140 starts at 95 + 3 × 8 = 119.
            rowNaujas120.Sluoksnio_Kodas = 140
            rowNaujas120.Pavadinimas = "GKODAS"
            rowNaujas120.Tipo_ID = 10     'Text
            rowNaujas120.Ilgis = 12
            rowNaujas120.SetTikslumasNull()
            rowNaujas120.Klasifikatorius = "-"
            rowNaujas120.Privalomas = True
            rowNaujas120.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas120)

            Dim rowNaujas121 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas121 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas121.ID = 120
            rowNaujas121.Sluoksnio_Kodas = 140
            rowNaujas121.Pavadinimas = "ID"
            rowNaujas121.Tipo_ID = 10     'Text
            rowNaujas121.Ilgis = 13
            rowNaujas121.SetTikslumasNull()
            rowNaujas121.Klasifikatorius = "-"
            rowNaujas121.Privalomas = True
            rowNaujas121.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas121)

            Dim rowNaujas122 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas122 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas122.ID = 121
            rowNaujas122.Sluoksnio_Kodas = 140
            rowNaujas122.Pavadinimas = "PAVADINIM"
            rowNaujas122.Tipo_ID = 10     'Text
            rowNaujas122.Ilgis = 254
            rowNaujas122.SetTikslumasNull()
            rowNaujas122.Klasifikatorius = "-"
            rowNaujas122.Privalomas = True
            rowNaujas122.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas122)

            Dim rowNaujas123 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas123 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas123.ID = 122
            rowNaujas123.Sluoksnio_Kodas = 141
            rowNaujas123.Pavadinimas = "GKODAS"
            rowNaujas123.Tipo_ID = 10     'Text
            rowNaujas123.Ilgis = 12
            rowNaujas123.SetTikslumasNull()
            rowNaujas123.Klasifikatorius = "-"
            rowNaujas123.Privalomas = True
            rowNaujas123.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas123)

            Dim rowNaujas124 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas124 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas124.ID = 123
            rowNaujas124.Sluoksnio_Kodas = 141
            rowNaujas124.Pavadinimas = "ID"
            rowNaujas124.Tipo_ID = 10     'Text
            rowNaujas124.Ilgis = 13
            rowNaujas124.SetTikslumasNull()
            rowNaujas124.Klasifikatorius = "-"
            rowNaujas124.Privalomas = True
            rowNaujas124.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas124)

            Dim rowNaujas125 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas125 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas125.ID = 124
            rowNaujas125.Sluoksnio_Kodas = 141
            rowNaujas125.Pavadinimas = "PAVADINIM"
            rowNaujas125.Tipo_ID = 10     'Text
            rowNaujas125.Ilgis = 254
            rowNaujas125.SetTikslumasNull()
            rowNaujas125.Klasifikatorius = "-"
            rowNaujas125.Privalomas = True
            rowNaujas125.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas125)

            Dim rowNaujas126 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas126 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas126.ID = 125
            rowNaujas126.Sluoksnio_Kodas = 142
            rowNaujas126.Pavadinimas = "GKODAS"
            rowNaujas126.Tipo_ID = 10     'Text
            rowNaujas126.Ilgis = 12
            rowNaujas126.SetTikslumasNull()
            rowNaujas126.Klasifikatorius = "-"
            rowNaujas126.Privalomas = True
            rowNaujas126.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas126)

            Dim rowNaujas127 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas127 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas127.ID = 126
            rowNaujas127.Sluoksnio_Kodas = 142
            rowNaujas127.Pavadinimas = "ID"
            rowNaujas127.Tipo_ID = 10     'Text
            rowNaujas127.Ilgis = 13
            rowNaujas127.SetTikslumasNull()
            rowNaujas127.Klasifikatorius = "-"
            rowNaujas127.Privalomas = True
            rowNaujas127.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas127)

            Dim rowNaujas128 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas128 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas128.ID = 127
            rowNaujas128.Sluoksnio_Kodas = 142
            rowNaujas128.Pavadinimas = "PAVADINIM"
            rowNaujas128.Tipo_ID = 10     'Text
            rowNaujas128.Ilgis = 254
            rowNaujas128.SetTikslumasNull()
            rowNaujas128.Klasifikatorius = "-"
            rowNaujas128.Privalomas = True
            rowNaujas128.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas128)

            Dim rowNaujas129 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas129 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas129.ID = 128
            rowNaujas129.Sluoksnio_Kodas = 143
            rowNaujas129.Pavadinimas = "GKODAS"
            rowNaujas129.Tipo_ID = 10     'Text
            rowNaujas129.Ilgis = 12
            rowNaujas129.SetTikslumasNull()
            rowNaujas129.Klasifikatorius = "-"
            rowNaujas129.Privalomas = True
            rowNaujas129.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas129)

            Dim rowNaujas130 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas130 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas130.ID = 129
            rowNaujas130.Sluoksnio_Kodas = 143
            rowNaujas130.Pavadinimas = "ID"
            rowNaujas130.Tipo_ID = 10     'Text
            rowNaujas130.Ilgis = 13
            rowNaujas130.SetTikslumasNull()
            rowNaujas130.Klasifikatorius = "-"
            rowNaujas130.Privalomas = True
            rowNaujas130.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas130)

            Dim rowNaujas131 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas131 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas131.ID = 130
            rowNaujas131.Sluoksnio_Kodas = 143
            rowNaujas131.Pavadinimas = "PAVADINIM"
            rowNaujas131.Tipo_ID = 10     'Text
            rowNaujas131.Ilgis = 254
            rowNaujas131.SetTikslumasNull()
            rowNaujas131.Klasifikatorius = "-"
            rowNaujas131.Privalomas = True
            rowNaujas131.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas131)

            Dim rowNaujas132 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas132 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas132.ID = 131
            rowNaujas132.Sluoksnio_Kodas = 144
            rowNaujas132.Pavadinimas = "GKODAS"
            rowNaujas132.Tipo_ID = 10     'Text
            rowNaujas132.Ilgis = 12
            rowNaujas132.SetTikslumasNull()
            rowNaujas132.Klasifikatorius = "-"
            rowNaujas132.Privalomas = True
            rowNaujas132.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas132)

            Dim rowNaujas133 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas133 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas133.ID = 132
            rowNaujas133.Sluoksnio_Kodas = 144
            rowNaujas133.Pavadinimas = "ID"
            rowNaujas133.Tipo_ID = 10     'Text
            rowNaujas133.Ilgis = 13
            rowNaujas133.SetTikslumasNull()
            rowNaujas133.Klasifikatorius = "-"
            rowNaujas133.Privalomas = True
            rowNaujas133.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas133)

            Dim rowNaujas134 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas134 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas134.ID = 133
            rowNaujas134.Sluoksnio_Kodas = 144
            rowNaujas134.Pavadinimas = "PAVADINIM"
            rowNaujas134.Tipo_ID = 10     'Text
            rowNaujas134.Ilgis = 254
            rowNaujas134.SetTikslumasNull()
            rowNaujas134.Klasifikatorius = "-"
            rowNaujas134.Privalomas = True
            rowNaujas134.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas134)

            Dim rowNaujas135 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas135 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas135.ID = 134
            rowNaujas135.Sluoksnio_Kodas = 145
            rowNaujas135.Pavadinimas = "GKODAS"
            rowNaujas135.Tipo_ID = 10     'Text
            rowNaujas135.Ilgis = 12
            rowNaujas135.SetTikslumasNull()
            rowNaujas135.Klasifikatorius = "-"
            rowNaujas135.Privalomas = True
            rowNaujas135.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas135)

            Dim rowNaujas136 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas136 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas136.ID = 135
            rowNaujas136.Sluoksnio_Kodas = 145
            rowNaujas136.Pavadinimas = "ID"
            rowNaujas136.Tipo_ID = 10     'Text
            rowNaujas136.Ilgis = 13
            rowNaujas136.SetTikslumasNull()
            rowNaujas136.Klasifikatorius = "-"
            rowNaujas136.Privalomas = True
            rowNaujas136.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas136)

            Dim rowNaujas137 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas137 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas137.ID = 136
            rowNaujas137.Sluoksnio_Kodas = 145
            rowNaujas137.Pavadinimas = "PAVADINIM"
            rowNaujas137.Tipo_ID = 10     'Text
            rowNaujas137.Ilgis = 254
            rowNaujas137.SetTikslumasNull()
            rowNaujas137.Klasifikatorius = "-"
            rowNaujas137.Privalomas = True
            rowNaujas137.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas137)

            Dim rowNaujas138 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas138 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas138.ID = 137
            rowNaujas138.Sluoksnio_Kodas = 146
            rowNaujas138.Pavadinimas = "GKODAS"
            rowNaujas138.Tipo_ID = 10     'Text
            rowNaujas138.Ilgis = 12
            rowNaujas138.SetTikslumasNull()
            rowNaujas138.Klasifikatorius = "-"
            rowNaujas138.Privalomas = True
            rowNaujas138.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas138)

            Dim rowNaujas139 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas139 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas139.ID = 138
            rowNaujas139.Sluoksnio_Kodas = 146
            rowNaujas139.Pavadinimas = "ID"
            rowNaujas139.Tipo_ID = 10     'Text
            rowNaujas139.Ilgis = 13
            rowNaujas139.SetTikslumasNull()
            rowNaujas139.Klasifikatorius = "-"
            rowNaujas139.Privalomas = True
            rowNaujas139.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas139)

            Dim rowNaujas140 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas140 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas140.ID = 139
            rowNaujas140.Sluoksnio_Kodas = 146
            rowNaujas140.Pavadinimas = "PAVADINIM"
            rowNaujas140.Tipo_ID = 10     'Text
            rowNaujas140.Ilgis = 254
            rowNaujas140.SetTikslumasNull()
            rowNaujas140.Klasifikatorius = "-"
            rowNaujas140.Privalomas = True
            rowNaujas140.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas140)

            Dim rowNaujas141 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas141 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas141.ID = 140
            ' Layer 147 ends the run: 95 + 3 × 15 = 140, with its ID and PAVADINIM rows at 141 and
            ' 142. Layer 148, which follows, breaks the pattern with a single GKODAS row.
            rowNaujas141.Sluoksnio_Kodas = 147
            rowNaujas141.Pavadinimas = "GKODAS"
            rowNaujas141.Tipo_ID = 10     'Text
            rowNaujas141.Ilgis = 12
            rowNaujas141.SetTikslumasNull()
            rowNaujas141.Klasifikatorius = "-"
            rowNaujas141.Privalomas = True
            rowNaujas141.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas141)

            Dim rowNaujas142 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas142 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas142.ID = 141
            rowNaujas142.Sluoksnio_Kodas = 147
            rowNaujas142.Pavadinimas = "ID"
            rowNaujas142.Tipo_ID = 10     'Text
            rowNaujas142.Ilgis = 13
            rowNaujas142.SetTikslumasNull()
            rowNaujas142.Klasifikatorius = "-"
            rowNaujas142.Privalomas = True
            rowNaujas142.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas142)

            Dim rowNaujas143 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas143 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas143.ID = 142
            rowNaujas143.Sluoksnio_Kodas = 147
            rowNaujas143.Pavadinimas = "PAVADINIM"
            rowNaujas143.Tipo_ID = 10     'Text
            rowNaujas143.Ilgis = 254
            rowNaujas143.SetTikslumasNull()
            rowNaujas143.Klasifikatorius = "-"
            rowNaujas143.Privalomas = True
            rowNaujas143.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas143)

            Dim rowNaujas144 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas144 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas144.ID = 143
            rowNaujas144.Sluoksnio_Kodas = 148
            rowNaujas144.Pavadinimas = "GKODAS"
            rowNaujas144.Tipo_ID = 10     'Text
            rowNaujas144.Ilgis = 12
            rowNaujas144.SetTikslumasNull()
            rowNaujas144.Klasifikatorius = "-"
            rowNaujas144.Privalomas = True
            rowNaujas144.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas144)

            Dim rowNaujas145 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas145 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas145.ID = 144
            ' Layer 149 places TIPAS, the only row that uses TIPAS_TIEK_INFRA, between GKODAS and
            ' AP_ZONA, at IDs 144 to 146.
            rowNaujas145.Sluoksnio_Kodas = 149
            rowNaujas145.Pavadinimas = "GKODAS"
            rowNaujas145.Tipo_ID = 10     'Text
            rowNaujas145.Ilgis = 12
            rowNaujas145.SetTikslumasNull()
            rowNaujas145.Klasifikatorius = "-"
            rowNaujas145.Privalomas = True
            rowNaujas145.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas145)

            Dim rowNaujas146 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas146 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas146.ID = 145
            rowNaujas146.Sluoksnio_Kodas = 149
            rowNaujas146.Pavadinimas = "TIPAS"
            rowNaujas146.Tipo_ID = 3     'Varchar
            rowNaujas146.SetIlgisNull()
            rowNaujas146.SetTikslumasNull()
            rowNaujas146.Klasifikatorius = "TIPAS_TIEK_INFRA"
            rowNaujas146.Privalomas = True
            rowNaujas146.Aprasymas = "Tipo kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas146)

            Dim rowNaujas147 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas147 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas147.ID = 146
            rowNaujas147.Sluoksnio_Kodas = 149
            rowNaujas147.Pavadinimas = "AP_ZONA"
            rowNaujas147.Tipo_ID = 3     'Varchar
            rowNaujas147.SetIlgisNull()
            rowNaujas147.SetTikslumasNull()
            rowNaujas147.Klasifikatorius = "-"
            rowNaujas147.Privalomas = True
            rowNaujas147.Aprasymas = "Vandens tiekimo ir nuotekų, paviršinių nuotekų tvarkymo vamzdynų apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas147)

            Dim rowNaujas148 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas148 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas148.ID = 147
            rowNaujas148.Sluoksnio_Kodas = 150
            rowNaujas148.Pavadinimas = "GKODAS"
            rowNaujas148.Tipo_ID = 10     'Text
            rowNaujas148.Ilgis = 12
            rowNaujas148.SetTikslumasNull()
            rowNaujas148.Klasifikatorius = "-"
            rowNaujas148.Privalomas = True
            rowNaujas148.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas148)

            Dim rowNaujas149 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas149 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas149.ID = 148
            rowNaujas149.Sluoksnio_Kodas = 150
            rowNaujas149.Pavadinimas = "PAVADINIM"
            rowNaujas149.Tipo_ID = 10     'Text
            rowNaujas149.Ilgis = 254
            rowNaujas149.SetTikslumasNull()
            rowNaujas149.Klasifikatorius = "-"
            rowNaujas149.Privalomas = True
            rowNaujas149.Aprasymas = "Objekto (įrenginio) pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas149)

            Dim rowNaujas150 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas150 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas150.ID = 149
            rowNaujas150.Sluoksnio_Kodas = 150
            rowNaujas150.Pavadinimas = "AP_ZONA"
            rowNaujas150.Tipo_ID = 3     'Varchar
            rowNaujas150.SetIlgisNull()
            rowNaujas150.SetTikslumasNull()
            rowNaujas150.Klasifikatorius = "-"
            rowNaujas150.Privalomas = True
            rowNaujas150.Aprasymas = "Sanitarinės apsaugos zonos plotis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas150)

            Dim rowNaujas151 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas151 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas151.ID = 150
            rowNaujas151.Sluoksnio_Kodas = 151
            rowNaujas151.Pavadinimas = "GKODAS"
            rowNaujas151.Tipo_ID = 10     'Text
            rowNaujas151.Ilgis = 12
            rowNaujas151.SetTikslumasNull()
            rowNaujas151.Klasifikatorius = "-"
            rowNaujas151.Privalomas = True
            rowNaujas151.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas151)

            Dim rowNaujas152 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas152 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas152.ID = 151
            rowNaujas152.Sluoksnio_Kodas = 151
            rowNaujas152.Pavadinimas = "ID"
            rowNaujas152.Tipo_ID = 10     'Text
            rowNaujas152.Ilgis = 13
            rowNaujas152.SetTikslumasNull()
            rowNaujas152.Klasifikatorius = "-"
            rowNaujas152.Privalomas = True
            rowNaujas152.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas152)

            Dim rowNaujas153 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas153 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas153.ID = 152
            rowNaujas153.Sluoksnio_Kodas = 151
            rowNaujas153.Pavadinimas = "PAVADINIM"
            rowNaujas153.Tipo_ID = 10     'Text
            rowNaujas153.Ilgis = 254
            rowNaujas153.SetTikslumasNull()
            rowNaujas153.Klasifikatorius = "-"
            rowNaujas153.Privalomas = True
            rowNaujas153.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas153)

            Dim rowNaujas154 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas154 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas154.ID = 153
            rowNaujas154.Sluoksnio_Kodas = 152
            rowNaujas154.Pavadinimas = "GKODAS"
            rowNaujas154.Tipo_ID = 10     'Text
            rowNaujas154.Ilgis = 12
            rowNaujas154.SetTikslumasNull()
            rowNaujas154.Klasifikatorius = "-"
            rowNaujas154.Privalomas = True
            rowNaujas154.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas154)

            Dim rowNaujas155 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas155 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas155.ID = 154
            rowNaujas155.Sluoksnio_Kodas = 153
            rowNaujas155.Pavadinimas = "GKODAS"
            rowNaujas155.Tipo_ID = 10     'Text
            rowNaujas155.Ilgis = 12
            rowNaujas155.SetTikslumasNull()
            rowNaujas155.Klasifikatorius = "-"
            rowNaujas155.Privalomas = True
            rowNaujas155.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas155)

            Dim rowNaujas156 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas156 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas156.ID = 155
            rowNaujas156.Sluoksnio_Kodas = 153
            rowNaujas156.Pavadinimas = "ID"
            rowNaujas156.Tipo_ID = 10     'Text
            rowNaujas156.Ilgis = 13
            rowNaujas156.SetTikslumasNull()
            rowNaujas156.Klasifikatorius = "-"
            rowNaujas156.Privalomas = True
            rowNaujas156.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas156)

            Dim rowNaujas157 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas157 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas157.ID = 156
            rowNaujas157.Sluoksnio_Kodas = 153
            rowNaujas157.Pavadinimas = "PAVADINIM"
            rowNaujas157.Tipo_ID = 10     'Text
            rowNaujas157.Ilgis = 254
            rowNaujas157.SetTikslumasNull()
            rowNaujas157.Klasifikatorius = "-"
            rowNaujas157.Privalomas = True
            rowNaujas157.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas157)

            Dim rowNaujas158 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas158 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas158.ID = 157
            ' Layers 154, 155 and 156 each have only GKODAS and AP_ZONA. Their AP_ZONA
            ' descriptions use "dydis" where the earlier AP_ZONA rows use "plotis", so a text
            ' search for either word alone does not find every AP_ZONA row.
            rowNaujas158.Sluoksnio_Kodas = 154
            rowNaujas158.Pavadinimas = "GKODAS"
            rowNaujas158.Tipo_ID = 10     'Text
            rowNaujas158.Ilgis = 12
            rowNaujas158.SetTikslumasNull()
            rowNaujas158.Klasifikatorius = "-"
            rowNaujas158.Privalomas = True
            rowNaujas158.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas158)

            Dim rowNaujas159 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas159 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas159.ID = 158
            rowNaujas159.Sluoksnio_Kodas = 154
            rowNaujas159.Pavadinimas = "AP_ZONA"
            rowNaujas159.Tipo_ID = 3     'Varchar
            rowNaujas159.SetIlgisNull()
            rowNaujas159.SetTikslumasNull()
            rowNaujas159.Klasifikatorius = "-"
            rowNaujas159.Privalomas = True
            rowNaujas159.Aprasymas = "Valstybės sienos apsaugos objektų ir įrenginių apsaugos zonos dydis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas159)

            Dim rowNaujas160 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas160 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas160.ID = 159
            rowNaujas160.Sluoksnio_Kodas = 155
            rowNaujas160.Pavadinimas = "GKODAS"
            rowNaujas160.Tipo_ID = 10     'Text
            rowNaujas160.Ilgis = 12
            rowNaujas160.SetTikslumasNull()
            rowNaujas160.Klasifikatorius = "-"
            rowNaujas160.Privalomas = True
            rowNaujas160.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas160)

            Dim rowNaujas161 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas161 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas161.ID = 160
            rowNaujas161.Sluoksnio_Kodas = 155
            rowNaujas161.Pavadinimas = "AP_ZONA"
            rowNaujas161.Tipo_ID = 3     'Varchar
            rowNaujas161.SetIlgisNull()
            rowNaujas161.SetTikslumasNull()
            rowNaujas161.Klasifikatorius = "-"
            rowNaujas161.Privalomas = True
            rowNaujas161.Aprasymas = "Radiolokatorių apsaugos zonų dydis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas161)

            Dim rowNaujas162 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas162 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas162.ID = 161
            rowNaujas162.Sluoksnio_Kodas = 156
            rowNaujas162.Pavadinimas = "GKODAS"
            rowNaujas162.Tipo_ID = 10     'Text
            rowNaujas162.Ilgis = 12
            rowNaujas162.SetTikslumasNull()
            rowNaujas162.Klasifikatorius = "-"
            rowNaujas162.Privalomas = True
            rowNaujas162.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas162)

            Dim rowNaujas163 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas163 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas163.ID = 162
            rowNaujas163.Sluoksnio_Kodas = 156
            rowNaujas163.Pavadinimas = "AP_ZONA"
            rowNaujas163.Tipo_ID = 3     'Varchar
            rowNaujas163.SetIlgisNull()
            rowNaujas163.SetTikslumasNull()
            rowNaujas163.Klasifikatorius = "-"
            rowNaujas163.Privalomas = True
            rowNaujas163.Aprasymas = "Krašto apsaugos objektų apsaugos zonų dydis, m"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas163)

            Dim rowNaujas164 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas164 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas164.ID = 163
            rowNaujas164.Sluoksnio_Kodas = 157
            rowNaujas164.Pavadinimas = "GKODAS"
            rowNaujas164.Tipo_ID = 10     'Text
            rowNaujas164.Ilgis = 12
            rowNaujas164.SetTikslumasNull()
            rowNaujas164.Klasifikatorius = "-"
            rowNaujas164.Privalomas = True
            rowNaujas164.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas164)

            Dim rowNaujas165 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas165 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas165.ID = 164
            rowNaujas165.Sluoksnio_Kodas = 157
            rowNaujas165.Pavadinimas = "ID"
            rowNaujas165.Tipo_ID = 10     'Text
            rowNaujas165.Ilgis = 13
            rowNaujas165.SetTikslumasNull()
            rowNaujas165.Klasifikatorius = "-"
            rowNaujas165.Privalomas = True
            rowNaujas165.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas165)

            Dim rowNaujas166 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas166 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas166.ID = 165
            rowNaujas166.Sluoksnio_Kodas = 157
            rowNaujas166.Pavadinimas = "PAVADINIM"
            rowNaujas166.Tipo_ID = 10     'Text
            rowNaujas166.Ilgis = 254
            rowNaujas166.SetTikslumasNull()
            rowNaujas166.Klasifikatorius = "-"
            rowNaujas166.Privalomas = True
            rowNaujas166.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas166)

            Dim rowNaujas167 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas167 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas167.ID = 166
            rowNaujas167.Sluoksnio_Kodas = 158
            rowNaujas167.Pavadinimas = "GKODAS"
            rowNaujas167.Tipo_ID = 10     'Text
            rowNaujas167.Ilgis = 12
            rowNaujas167.SetTikslumasNull()
            rowNaujas167.Klasifikatorius = "-"
            rowNaujas167.Privalomas = True
            rowNaujas167.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas167)

            Dim rowNaujas168 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas168 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas168.ID = 167
            rowNaujas168.Sluoksnio_Kodas = 158
            rowNaujas168.Pavadinimas = "ID"
            rowNaujas168.Tipo_ID = 10     'Text
            rowNaujas168.Ilgis = 13
            rowNaujas168.SetTikslumasNull()
            rowNaujas168.Klasifikatorius = "-"
            rowNaujas168.Privalomas = True
            rowNaujas168.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas168)

            Dim rowNaujas169 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas169 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas169.ID = 168
            rowNaujas169.Sluoksnio_Kodas = 158
            rowNaujas169.Pavadinimas = "PAVADINIM"
            rowNaujas169.Tipo_ID = 10     'Text
            rowNaujas169.Ilgis = 254
            rowNaujas169.SetTikslumasNull()
            rowNaujas169.Klasifikatorius = "-"
            rowNaujas169.Privalomas = True
            rowNaujas169.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas169)

            Dim rowNaujas170 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas170 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas170.ID = 169
            rowNaujas170.Sluoksnio_Kodas = 159
            rowNaujas170.Pavadinimas = "GKODAS"
            rowNaujas170.Tipo_ID = 10     'Text
            rowNaujas170.Ilgis = 12
            rowNaujas170.SetTikslumasNull()
            rowNaujas170.Klasifikatorius = "-"
            rowNaujas170.Privalomas = True
            rowNaujas170.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas170)

            Dim rowNaujas171 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas171 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas171.ID = 170
            rowNaujas171.Sluoksnio_Kodas = 160
            rowNaujas171.Pavadinimas = "GKODAS"
            rowNaujas171.Tipo_ID = 10     'Text
            rowNaujas171.Ilgis = 12
            rowNaujas171.SetTikslumasNull()
            rowNaujas171.Klasifikatorius = "-"
            rowNaujas171.Privalomas = True
            rowNaujas171.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas171)

            Dim rowNaujas172 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas172 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas172.ID = 171
            rowNaujas172.Sluoksnio_Kodas = 160
            rowNaujas172.Pavadinimas = "ID"
            rowNaujas172.Tipo_ID = 10     'Text
            rowNaujas172.Ilgis = 13
            rowNaujas172.SetTikslumasNull()
            rowNaujas172.Klasifikatorius = "-"
            rowNaujas172.Privalomas = True
            rowNaujas172.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas172)

            Dim rowNaujas173 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas173 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas173.ID = 172
            rowNaujas173.Sluoksnio_Kodas = 160
            rowNaujas173.Pavadinimas = "PAVADINIM"
            rowNaujas173.Tipo_ID = 10     'Text
            rowNaujas173.Ilgis = 254
            rowNaujas173.SetTikslumasNull()
            rowNaujas173.Klasifikatorius = "-"
            rowNaujas173.Privalomas = True
            rowNaujas173.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas173)

            Dim rowNaujas174 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas174 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas174.ID = 173
            rowNaujas174.Sluoksnio_Kodas = 161
            rowNaujas174.Pavadinimas = "GKODAS"
            rowNaujas174.Tipo_ID = 10     'Text
            rowNaujas174.Ilgis = 12
            rowNaujas174.SetTikslumasNull()
            rowNaujas174.Klasifikatorius = "-"
            rowNaujas174.Privalomas = True
            rowNaujas174.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas174)

            Dim rowNaujas175 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas175 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas175.ID = 174
            rowNaujas175.Sluoksnio_Kodas = 161
            rowNaujas175.Pavadinimas = "ID"
            rowNaujas175.Tipo_ID = 10     'Text
            rowNaujas175.Ilgis = 13
            rowNaujas175.SetTikslumasNull()
            rowNaujas175.Klasifikatorius = "-"
            rowNaujas175.Privalomas = True
            rowNaujas175.Aprasymas = "Atpažinties kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas175)

            Dim rowNaujas176 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas176 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas176.ID = 175
            rowNaujas176.Sluoksnio_Kodas = 161
            rowNaujas176.Pavadinimas = "PAVADINIM"
            rowNaujas176.Tipo_ID = 10     'Text
            rowNaujas176.Ilgis = 254
            rowNaujas176.SetTikslumasNull()
            rowNaujas176.Klasifikatorius = "-"
            rowNaujas176.Privalomas = True
            rowNaujas176.Aprasymas = "Saugomo objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas176)

            Dim rowNaujas177 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas177 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas177.ID = 176
            rowNaujas177.Sluoksnio_Kodas = 162
            rowNaujas177.Pavadinimas = "GKODAS"
            rowNaujas177.Tipo_ID = 10     'Text
            rowNaujas177.Ilgis = 12
            rowNaujas177.SetTikslumasNull()
            rowNaujas177.Klasifikatorius = "-"
            rowNaujas177.Privalomas = True
            rowNaujas177.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas177)

            Dim rowNaujas178 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas178 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas178.ID = 177
            ' Layers 163 and 164 carry the same three rows, GKODAS, VARDAS and GRAKTAS, at IDs 177
            ' to 179 and 180 to 182.
            rowNaujas178.Sluoksnio_Kodas = 163
            rowNaujas178.Pavadinimas = "GKODAS"
            rowNaujas178.Tipo_ID = 10     'Text
            rowNaujas178.Ilgis = 12
            rowNaujas178.SetTikslumasNull()
            rowNaujas178.Klasifikatorius = "-"
            rowNaujas178.Privalomas = True
            rowNaujas178.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas178)

            Dim rowNaujas179 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas179 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas179.ID = 178
            rowNaujas179.Sluoksnio_Kodas = 163
            rowNaujas179.Pavadinimas = "VARDAS"
            rowNaujas179.Tipo_ID = 10     'Text
            rowNaujas179.Ilgis = 150
            rowNaujas179.SetTikslumasNull()
            rowNaujas179.Klasifikatorius = "-"
            rowNaujas179.Privalomas = True
            rowNaujas179.Aprasymas = "Hidrografinio objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas179)

            Dim rowNaujas180 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas180 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas180.ID = 179
            rowNaujas180.Sluoksnio_Kodas = 163
            ' GRAKTAS is 12-character text with classifier "-". Its description refers to a
            ' classifier, but nothing in this row links the field to one.
            rowNaujas180.Pavadinimas = "GRAKTAS"
            rowNaujas180.Tipo_ID = 10     'Text
            rowNaujas180.Ilgis = 12
            rowNaujas180.SetTikslumasNull()
            rowNaujas180.Klasifikatorius = "-"
            rowNaujas180.Privalomas = True
            rowNaujas180.Aprasymas = "Vandentakio kodas pagal Lietuvos Respublikos upių ir tvenkinių klasifikatorių"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas180)

            Dim rowNaujas181 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas181 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas181.ID = 180
            rowNaujas181.Sluoksnio_Kodas = 164
            rowNaujas181.Pavadinimas = "GKODAS"
            rowNaujas181.Tipo_ID = 10     'Text
            rowNaujas181.Ilgis = 12
            rowNaujas181.SetTikslumasNull()
            rowNaujas181.Klasifikatorius = "-"
            rowNaujas181.Privalomas = True
            rowNaujas181.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas181)

            Dim rowNaujas182 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas182 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas182.ID = 181
            rowNaujas182.Sluoksnio_Kodas = 164
            rowNaujas182.Pavadinimas = "VARDAS"
            rowNaujas182.Tipo_ID = 10     'Text
            rowNaujas182.Ilgis = 150
            rowNaujas182.SetTikslumasNull()
            rowNaujas182.Klasifikatorius = "-"
            rowNaujas182.Privalomas = True
            rowNaujas182.Aprasymas = "Hidrografinio objekto pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas182)

            Dim rowNaujas183 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas183 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas183.ID = 182
            rowNaujas183.Sluoksnio_Kodas = 164
            rowNaujas183.Pavadinimas = "GRAKTAS"
            rowNaujas183.Tipo_ID = 10     'Text
            rowNaujas183.Ilgis = 12
            rowNaujas183.SetTikslumasNull()
            rowNaujas183.Klasifikatorius = "-"
            rowNaujas183.Privalomas = True
            rowNaujas183.Aprasymas = "Vandentakio kodas pagal Lietuvos Respublikos upių ir tvenkinių klasifikatorių"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas183)

            Dim rowNaujas184 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas184 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas184.ID = 183
            ' Layer 165 has GKODAS, PAVADINIM at length 100, and APZ_T. Its APZ_T row, ID 185, is
            ' the last row in the list bound to a classifier.
            rowNaujas184.Sluoksnio_Kodas = 165
            rowNaujas184.Pavadinimas = "GKODAS"
            rowNaujas184.Tipo_ID = 10     'Text
            rowNaujas184.Ilgis = 12
            rowNaujas184.SetTikslumasNull()
            rowNaujas184.Klasifikatorius = "-"
            rowNaujas184.Privalomas = True
            rowNaujas184.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas184)

            Dim rowNaujas185 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas185 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas185.ID = 184
            rowNaujas185.Sluoksnio_Kodas = 165
            rowNaujas185.Pavadinimas = "PAVADINIM"
            rowNaujas185.Tipo_ID = 10     'Text
            rowNaujas185.Ilgis = 100
            rowNaujas185.SetTikslumasNull()
            rowNaujas185.Klasifikatorius = "-"
            rowNaujas185.Privalomas = True
            rowNaujas185.Aprasymas = "Aerodromo pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas185)

            Dim rowNaujas186 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas186 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas186.ID = 185
            rowNaujas186.Sluoksnio_Kodas = 165
            rowNaujas186.Pavadinimas = "APZ_T"
            rowNaujas186.Tipo_ID = 10     'Text
            rowNaujas186.Ilgis = 6
            rowNaujas186.SetTikslumasNull()
            rowNaujas186.Klasifikatorius = "APZ_T_AERO"
            rowNaujas186.Privalomas = True
            rowNaujas186.Aprasymas = "Aerodromų apsaugos zonų tipas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas186)

            Dim rowNaujas187 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas187 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas187.ID = 186
            rowNaujas187.Sluoksnio_Kodas = 166
            rowNaujas187.Pavadinimas = "GKODAS"
            rowNaujas187.Tipo_ID = 10     'Text
            rowNaujas187.Ilgis = 12
            rowNaujas187.SetTikslumasNull()
            rowNaujas187.Klasifikatorius = "-"
            rowNaujas187.Privalomas = True
            rowNaujas187.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas187)

            Dim rowNaujas188 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas188 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas188.ID = 187
            rowNaujas188.Sluoksnio_Kodas = 166
            rowNaujas188.Pavadinimas = "PAVADINIM"
            rowNaujas188.Tipo_ID = 10     'Text
            rowNaujas188.Ilgis = 100
            rowNaujas188.SetTikslumasNull()
            rowNaujas188.Klasifikatorius = "-"
            rowNaujas188.Privalomas = True
            rowNaujas188.Aprasymas = "Aerodromo pavadinimas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas188)

            Dim rowNaujas189 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas189 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas189.ID = 188
            rowNaujas189.Sluoksnio_Kodas = 167
            rowNaujas189.Pavadinimas = "GKODAS"
            rowNaujas189.Tipo_ID = 10     'Text
            rowNaujas189.Ilgis = 12
            rowNaujas189.SetTikslumasNull()
            rowNaujas189.Klasifikatorius = "-"
            rowNaujas189.Privalomas = True
            rowNaujas189.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas189)

            Dim rowNaujas190 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas190 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas190.ID = 189
            rowNaujas190.Sluoksnio_Kodas = 168
            rowNaujas190.Pavadinimas = "GKODAS"
            rowNaujas190.Tipo_ID = 10     'Text
            rowNaujas190.Ilgis = 12
            rowNaujas190.SetTikslumasNull()
            rowNaujas190.Klasifikatorius = "-"
            rowNaujas190.Privalomas = True
            rowNaujas190.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas190)

            Dim rowNaujas191 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas191 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas191.ID = 190
            rowNaujas191.Sluoksnio_Kodas = 169
            rowNaujas191.Pavadinimas = "GKODAS"
            rowNaujas191.Tipo_ID = 10     'Text
            rowNaujas191.Ilgis = 12
            rowNaujas191.SetTikslumasNull()
            rowNaujas191.Klasifikatorius = "-"
            rowNaujas191.Privalomas = True
            rowNaujas191.Aprasymas = "Erdvinio objekto kodas"
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas191)

            Dim rowNaujas192 As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow
            rowNaujas192 = Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.NewSZNS_atributiniai_laukaiRow
            rowNaujas192.ID = 191
            ' 170 is the last layer code, and this GKODAS row with ID 191 is the last row added.
            ' Layers 167 to 170 each hold a single GKODAS row, so IDs 188 to 191 differ only in ID
            ' and Sluoksnio_Kodas.
            rowNaujas192.Sluoksnio_Kodas = 170
            rowNaujas192.Pavadinimas = "GKODAS"
            rowNaujas192.Tipo_ID = 10     'Text
            rowNaujas192.Ilgis = 12
            rowNaujas192.SetTikslumasNull()
            rowNaujas192.Klasifikatorius = "-"
            rowNaujas192.Privalomas = True
            rowNaujas192.Aprasymas = "Erdvinio objekto kodas"
            ' IDs run from 1 to 191 with no gaps or repeats, and 170 is the highest layer code. A
            ' new row needs the next free ID, 192, because ID is the primary key and nothing
            ' assigns it automatically.
            Me.ZKada_DbDataSet.SZNS_atributiniai_laukai.AddSZNS_atributiniai_laukaiRow(rowNaujas192)
        End If

    End Sub

End Class
End Namespace
