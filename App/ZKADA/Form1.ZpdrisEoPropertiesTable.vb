Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Math

Namespace ZKADA
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads ZPDRIS_EO_savybes into the dataset. If that load fails, it first creates the SQL
    ''' Server table and loads again. It then replaces every loaded row with 171 fixed default rows.
    ''' An empty constr keeps the adapter's own connection string. The only write to the database is
    ''' the CREATE TABLE. The row replacement stays in the dataset as pending deletes and inserts,
    ''' because this method calls neither Update nor AcceptChanges.
    ''' </summary>
    Private Sub Add_ZPDRIS_EO_savybes_TABLE(ByVal constr As String)
        ' This starts True, and only the Catch below clears it. Any failure of the first Fill
        ' therefore leads to the CREATE TABLE attempt, not just a missing table: a server that
        ' cannot be reached or a column that does not match has the same effect. If the table
        ' exists but could not be read, CREATE TABLE then fails on the existing object and the
        ' error box is shown.
        Dim Yra_savybes As Boolean = True


        ' Nothing in this Try shows the caught error, so a failed load that the create path then
        ' recovers from gives the caller no sign of the first failure. The choice of constr
        ' happens before Fill. So when the caller passes an empty string and Fill then throws,
        ' constr already holds the adapter's string for the CREATE TABLE below.
        Try
            ' A Nothing constr throws here, inside the Try, and is handled like a failed load. The
            ' SqlConnection below then gets no connection string, so Open fails, the error box
            ' appears and no rows are written.
            If constr.Length > 0 Then
                ' This is set before Fill, so the load and any later refill both use the caller's
                ' database.
                ZPDRIS_EO_savybesTableAdapter.Connection.ConnectionString = constr
            Else
                ' This copies the adapter's string back into constr, so the CREATE TABLE below
                ' runs against the same database the adapter reads from. Without it, an empty
                ' string would reach the SqlConnection below.
                constr = ZPDRIS_EO_savybesTableAdapter.Connection.ConnectionString
            End If
            ' The rows loaded here are the ones marked Deleted further down. Whether this call
            ' succeeds is the only thing that decides between reusing the table and creating it.
            Me.ZPDRIS_EO_savybesTableAdapter.Fill(Me.ZKada_DbDataSet.ZPDRIS_EO_savybes)
        Catch ex As Exception
            ' The exception text is not shown here; the failure only switches to the create path.
            Yra_savybes = False

        End Try

        ' pridejo turns True only when the create-or-refill step failed. While it stays False the
        ' default rows are written. That happens both when the table already existed and when it
        ' was just created.
        Dim pridejo As Boolean = False

        ' When the first Fill succeeded, this block is skipped and the method makes no further
        ' database call. Everything after it works only on rows already in the dataset. A call
        ' makes at most one create attempt and one refill, with no retry.
        If Yra_savybes = False Then
            ' ID is NOT NULL and has no IDENTITY, so the database never assigns it. Every row must
            ' bring its own ID, and the row list below sets 1 to 171 by hand. A duplicate ID is
            ' rejected by the clustered PRIMARY KEY. Stricho_kampas and Stricho_mastelis are REAL,
            ' which is why fractional scales below are written as Single literals such as 0.5F.
            ' The column names match the typed row properties set below.
            Dim sqlZPDRIS_EO_savybesTable As String = "CREATE TABLE [dbo].[ZPDRIS_EO_savybes] (" & vbNewLine & _
                   "    [ID]                     INT            NOT NULL," & vbNewLine & _
                   "    [Sluoksnio_ID]           INT            NULL," & vbNewLine & _
                   "    [Spalva]                 INT            NULL," & vbNewLine & _
                   "    [Linijos_tipas]          NVARCHAR (255) NULL," & vbNewLine & _
                   "    [Storis]                 INT            NULL," & vbNewLine & _
                   "    [Permatomumas]           INT            NULL," & vbNewLine & _
                   "    [Strichas]               NVARCHAR (255) NULL," & vbNewLine & _
                   "    [Stricho_uzpildo_spalva] INT            NULL," & vbNewLine & _
                   "    [Stricho_kampas]         REAL           NULL," & vbNewLine & _
                   "    [Stricho_mastelis]       REAL           NULL," & vbNewLine & _
                   "    [Salyga]                 NVARCHAR (255) NULL," & vbNewLine & _
                   "    PRIMARY KEY CLUSTERED ([ID] ASC)" & vbNewLine & _
                   ")"

            ' Sukuriama lentelė, jei jos nėra.

            Try
                'connect to db
                Using oConnecton1 As New SqlConnection(constr)
                ' The CREATE TABLE uses its own connection built from constr, not the adapter's
                ' connection. constr must therefore hold the full string, and the branch above
                ' ensures that when it was passed empty.
                oConnecton1.Open()
                ' CommandType.Text is already the default for a SqlCommand, so the initializer
                ' only states it. The nested Using blocks dispose the command and then close this
                ' connection before the refill, which goes through the adapter's own connection.
                ' If CREATE TABLE succeeds but that refill throws, the new table stays empty:
                ' pridejo is set in the Catch, and no default rows are added.
                Using cmd As New SqlCommand(sqlZPDRIS_EO_savybesTable, oConnecton1) With {.CommandType = CommandType.Text}
                ' The whole CREATE TABLE statement runs as one batch. It fails if dbo already has
                ' a table of this name, and that error goes to the same message box as a failed
                ' refill.
                cmd.ExecuteNonQuery()
                End Using
                End Using


                ' This keeps the adapter on the database the table was just created in, so the
                ' refill reads the new, empty table.
                ZPDRIS_EO_savybesTableAdapter.Connection.ConnectionString = constr
                ' A freshly created table returns no rows. The delete loop below then finds
                ' nothing, and all 171 defaults end up in Added state.
                Me.ZPDRIS_EO_savybesTableAdapter.Fill(Me.ZKada_DbDataSet.ZPDRIS_EO_savybes)
            Catch ex As Exception
                ' vbLf puts the server's message on its own line, and vbCritical shows the error
                ' icon. The text names both creating and filling because either step can end here.
                MsgBox("Įvyko klaida sukuriant arba užpildant 'ZPDRIS_EO_savybes' lentelę: " & vbLf & ex.Message, vbCritical, "Klaida")
                ' Setting pridejo here is what keeps the default rows out of a table that could
                ' not be created or read.
                pridejo = True
            End Try
        End If


        ' Įrašai į lentelę atnaujinimui ZPDRIS EO duomenų savybių 
        If pridejo = False Then

            ' One variable serves both the delete loop and every new row. Each
            ' NewZPDRIS_EO_savybesRow call below replaces it before any field is set, so no value
            ' carries over from the previous row.
            Dim row As ZKada_DbDataSet.ZPDRIS_EO_savybesRow

            ' Iš eilės trinami duomenys
            For Each row In Me.ZKada_DbDataSet.ZPDRIS_EO_savybes
                ' Delete on a row that Fill loaded only marks it Deleted. The row stays in the
                ' collection until AcceptChanges, which is why this For Each can call Delete on
                ' every row it visits. A row in Added state is removed outright instead, and that
                ' changes the collection under the loop. So this step relies on the table holding
                ' only loaded rows when it is reached.
                row.Delete()
            Next

            ' The new rows reuse IDs 1 to 171, and the rows just marked Deleted may still carry
            ' the same IDs. The dataset checks its key only against current rows, so a Deleted row
            ' with ID 1 does not block a new row with ID 1. The database's PRIMARY KEY on ID does
            ' block it. Whatever saves this table therefore has to send the deletions before the
            ' insertions.
            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' IDs run from 1 to 171 in the order the rows are added, with no gaps and no repeats.
            ' A new row goes at the end as ID 172 unless the list is renumbered. Sluoksnio_ID runs
            ' from 1 to 87 and never goes back. A layer with several styles gets consecutive rows
            ' that differ in Salyga and in some style fields.
            row.ID = 1
            ' The CREATE TABLE above declares no foreign key on Sluoksnio_ID, so the database does
            ' not check this number against any other table. A layer number that matches nothing
            ' elsewhere is stored as given.
            row.Sluoksnio_ID = 1
            ' Spalva, Stricho_uzpildo_spalva, Storis and Permatomumas are plain integers stored
            ' exactly as given; nothing in this method checks their range. Stricho_uzpildo_spalva
            ' is 257 in every row that sets a hatch. Storis uses only 13, 20, 30 and 40.
            ' Permatomumas uses only 0, 60, 70 and 80.
            row.Spalva = 243
            ' Line type and hatch names are stored as plain strings, and nothing here checks that
            ' a line type or hatch of that name exists. The longest such value,
            ' "ZPDRIS_nauji_rekonstruojami", has 27 characters of the 255 the column allows.
            row.Linijos_tipas = "DASHED"
            ' The DASHED line type at width 40 and Permatomumas 80 appears only on IDs 1, 40, 66,
            ' 117 and 159, with colours 243, 244, 6, 241 and 243.
            row.Storis = 40
            ' Permatomumas 80 is used by IDs 1, 17, 18 to 40, 65, 66, 79 to 97, 115 to 117, 128 to
            ' 146, 158 and 159. Every other row uses 70, 60 or 0.
            row.Permatomumas = 80
            ' The DASHED rows still set a SOLID hatch. Across the whole list, Strichas and the
            ' other three hatch columns are either all set or all null on a row, never mixed.
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            ' Hatch angles in this list take only the values 0, 45, 90 and 135. Every SOLID row
            ' uses 0, while ZPDRIS_linijos and ZPDRIS_bruksnines_linijos each appear at all four
            ' angles.
            row.Stricho_kampas = 0
            ' Scale is 1 on every hatched row except the six SZNS rows at 0.5F and the four rows
            ' at 0.8F. No scale above 1 appears.
            row.Stricho_mastelis = 1
            ' A null Salyga marks a row with no condition. Conditional rows below write the
            ' condition as NAME=VALUE, and two conditions are joined with "&", as in
            ' "NFORMA=P&VISUOM=N". The longest condition, 17 characters, is well inside the 255
            ' limit.
            row.SetSalygaNull()
            ' Add attaches the row in Added state; until this call it is detached and not part of
            ' the table. If the dataset table keeps ID as its key, a second current row with the
            ' same ID throws here. No Try surrounds this section, so that exception would leave
            ' the method with only part of the defaults added.
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            ' Each default gets its own detached row from NewZPDRIS_EO_savybesRow. Passing the
            ' previous row object to Add a second time would be rejected by the DataTable, because
            ' that row already belongs to the table.
            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layer 2 has four rows, one for each NFORMA value P, V, S and M, with colours 1, 5, 4
            ' and 6. It has no row with a null Salyga. Layers 15 and 63 repeat the same four
            ' values and colours, combined with VISUOM.
            row.ID = 2
            ' Of the 87 layers, 72 have one row and nine have two: 8, 11, 23, 29, 34, 39, 71, 74
            ' and 82. The rest are layer 2 with 4, layer 15 with 8, layer 63 with 9, layers 42 and
            ' 65 with 19 each, and layer 13 with 22. The sum 72 + 18 + 4 + 8 + 9 + 38 + 22 gives
            ' the 171 rows.
            row.Sluoksnio_ID = 2
            row.Spalva = 1
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            ' Permatomumas 60 occurs only on layers 2, 15, 59, 63 and 64, 23 rows in all. Every
            ' one of those rows also uses colour 1, 5, 4 or 6.
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            ' Conditions are stored as literal text. Nothing in this method parses or validates
            ' them, so a misspelt name or value would be saved exactly as written.
            row.Salyga = "NFORMA=P"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            ' New rows are appended in the order they are added, so the defaults follow one
            ' another by ID. Loaded rows that were marked Deleted stay ahead of them in the
            ' collection until AcceptChanges removes them.
            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 3
            row.Sluoksnio_ID = 2
            row.Spalva = 5
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=V"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 4
            row.Sluoksnio_ID = 2
            ' Colour 4 is shared with the LVZ_POZ=T rows (IDs 16, 64 and 157) and with the single
            ' row of layer 86 (ID 170). Each is a separate literal, so changing one leaves the
            ' others as they are.
            row.Spalva = 4
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=S"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 5
            row.Sluoksnio_ID = 2
            ' Besides the NFORMA=M rows, colour 6 marks the SOLID rows of layers 9, 24, 35, 72 and
            ' 83 and the DASHED row of layer 31. Those are 11 rows in all, second only to the 14
            ' colour 7 rows.
            row.Spalva = 6
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=M"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layer 3 uses colour 252 with a SOLID hatch and no condition. Colour 252 appears
            ' again only on the NAUD_TIP=TI rows.
            row.ID = 6
            row.Sluoksnio_ID = 3
            row.Spalva = 252
            row.Linijos_tipas = "Continuous"
            ' 134 of the 171 rows use width 13. Of the rest, 30 rows use 30, five use 40 and two
            ' use 20, which gives 134 + 30 + 5 + 2 = 171.
            row.Storis = 13
            ' Across the list, 70 rows use Permatomumas 80, 57 use 70, 23 use 60 and 21 use 0,
            ' which again adds up to 171. Layer 3 uses 70 with colour 252, while the NAUD_TIP=TI
            ' rows in that colour use 80.
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            ' 82 of the 171 rows leave Salyga null and 89 set a condition. Every layer has exactly
            ' one unconditional row, with these exceptions: layer 13 has two (IDs 18 and 20), and
            ' layers 2, 15, 39, 42, 63 and 65 have none.
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 7
            ' Rows built like this set Permatomumas to 0 and clear all four hatch columns and
            ' Salyga, leaving only colour, line type and width. Assigning Nothing to the numeric
            ' properties would store 0 rather than a null, which is why the generated Set...Null
            ' methods are called instead.
            row.Sluoksnio_ID = 4
            row.Spalva = 7
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            ' The With block only shortens the five calls. Once a column is set to DBNull, reading
            ' its typed property throws instead of returning a value, so the generated Is...Null
            ' methods are the way to test these columns on a row like this.
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 8
            row.Sluoksnio_ID = 5
            row.Spalva = 7
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 9
            row.Sluoksnio_ID = 6
            row.Spalva = 7
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layers 7, 22, 33 and 70 share this style: colour 31 with ZPDRIS_juostos at angle 45
            ' and scale 1. Layer 12 uses the same hatch with colour 41 and Permatomumas 80.
            row.ID = 10
            row.Sluoksnio_ID = 7
            row.Spalva = 31
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_juostos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layers 8, 23, 34, 71 and 82 each have this pair. The first is an unconditional
            ' colour 143 row with ZPDRIS_linijos at 135 and scale 1. The second is the same except
            ' for scale 0.5F and the condition "SZNS=164".
            row.ID = 11
            row.Sluoksnio_ID = 8
            row.Spalva = 143
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            ' ZPDRIS_linijos is set on 29 rows, more than any other hatch except SOLID. The next
            ' most common are ZPDRIS_juostos and ZPDRIS_tinklas, with five rows each.
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            ' Angle 135 is used only with ZPDRIS_linijos in colours 143 and 161, and once with
            ' ZPDRIS_bruksnines_linijos in colour 126 on layer 44.
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 12
            row.Sluoksnio_ID = 8
            row.Spalva = 143
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            ' 0.5F is a Single literal matching the REAL column. A plain 0.5 is a Double, which
            ' would be a narrowing assignment. Whole numbers such as 1, 45 and 135 widen to Single
            ' without a suffix.
            row.Stricho_mastelis = 0.5F
            row.Salyga = "SZNS=164"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 13
            row.Sluoksnio_ID = 9
            row.Spalva = 6
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 14
            ' Layers 10, 39 and 52 use colour 83 with a hatch at angle 90. Layer 10 uses
            ' ZPDRIS_linijos, as does the ZU_ZEME=T row on layer 39, while layer 52 uses
            ' ZPDRIS_bruksnines_linijos.
            row.Sluoksnio_ID = 10
            row.Spalva = 83
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 90
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layers 11, 29 and 74 share this pair. The first is colour 2 at width 30 with no
            ' condition. The second is colour 4 with ZPDRIS_linijos at scale 0.8F under
            ' "LVZ_POZ=T".
            row.ID = 15
            row.Sluoksnio_ID = 11
            row.Spalva = 2
            row.Linijos_tipas = "Continuous"
            ' In each colour 2 pair the unconditional SOLID row has width 30, and its LVZ_POZ=T
            ' partner has width 13. Both rows keep Permatomumas 70.
            row.Storis = 30
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 16
            row.Sluoksnio_ID = 11
            row.Spalva = 4
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            ' The LVZ_POZ=T rows use ZPDRIS_linijos at angle 0. The unconditional rows of layers
            ' 28 and 49 use the same hatch and angle, but at scale 1 and with colour 222.
            row.Stricho_kampas = 0
            ' 0.8F appears only on IDs 16, 64, 157 and 112. The first three carry "LVZ_POZ=T"; ID
            ' 112 has no condition.
            row.Stricho_mastelis = 0.8F
            row.Salyga = "LVZ_POZ=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 17
            row.Sluoksnio_ID = 12
            ' Colour 41 is also used by layer 50 (ID 105). There it goes with ZPDRIS_tinklas at
            ' angle 45 and Permatomumas 70 instead of 80.
            row.Spalva = 41
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "ZPDRIS_juostos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layer 13 has 22 rows, IDs 18 to 39. Two of them are unconditional: ID 18 with colour
            ' 161 and a hatch, and ID 20 with colour 253 and SOLID. ID 19 has "SZNS=XXIXb", and
            ' the remaining 19 rows are the NAUD_TIP list.
            row.ID = 18
            row.Sluoksnio_ID = 13
            row.Spalva = 161
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 19
            row.Sluoksnio_ID = 13
            row.Spalva = 161
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 0.5F
            ' This is the only SZNS condition whose value is not 164, and the only one on colour
            ' 161 rather than 143.
            row.Salyga = "SZNS=XXIXb"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 20
            row.Sluoksnio_ID = 13
            ' Colour 253 with a SOLID hatch also forms the single rows of layers 30, 51, 60 and
            ' 75. All of them use Permatomumas 80 except layer 51, which uses 70.
            row.Spalva = 253
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' The 19 NAUD_TIP rows, IDs 21 to 39, are repeated with the same values and colours
            ' for layer 42 (IDs 79 to 97) and layer 65 (IDs 128 to 146). The pairs run MI 113, ZU
            ' 124, ZR 100, ZS 62, GV 61, GG 51, GM 40, GC 24, SI 20, SK 30, PA 240, PER 201, TI
            ' 252, TK 9, BZ 114, VA 130, AI 21, VV 147, NI 110. Nothing here keeps the three lists
            ' in step, so a colour change must be made in each of them.
            row.ID = 21
            row.Sluoksnio_ID = 13
            ' The 19 NAUD_TIP colours all differ from one another, and from the other colours on
            ' layers 13, 42 and 65. On each of those layers the colour alone tells these rows
            ' apart.
            row.Spalva = 113
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            ' All NAUD_TIP rows use width 13, Permatomumas 80 and a SOLID hatch at angle 0 and
            ' scale 1. Only Spalva and Salyga change from one NAUD_TIP row to the next.
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            ' Within each of layers 13, 42 and 65, every NAUD_TIP value appears exactly once. The
            ' layer together with Salyga therefore picks out a single row, just as the ID does.
            row.Salyga = "NAUD_TIP=MI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 22
            row.Sluoksnio_ID = 13
            row.Spalva = 124
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=ZU"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 23
            row.Sluoksnio_ID = 13
            row.Spalva = 100
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=ZR"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 24
            row.Sluoksnio_ID = 13
            row.Spalva = 62
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=ZS"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 25
            row.Sluoksnio_ID = 13
            row.Spalva = 61
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GV"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 26
            row.Sluoksnio_ID = 13
            row.Spalva = 51
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GG"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 27
            row.Sluoksnio_ID = 13
            row.Spalva = 40
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GM"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 28
            row.Sluoksnio_ID = 13
            row.Spalva = 24
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GC"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 29
            row.Sluoksnio_ID = 13
            row.Spalva = 20
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=SI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 30
            row.Sluoksnio_ID = 13
            row.Spalva = 30
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=SK"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 31
            row.Sluoksnio_ID = 13
            ' Colour 240 is reused by the single row of layer 79 (ID 162), which has Permatomumas
            ' 70 rather than 80.
            row.Spalva = 240
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=PA"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 32
            row.Sluoksnio_ID = 13
            row.Spalva = 201
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            ' PER is the only NAUD_TIP value with three letters; the other 18 have two. This is
            ' the longest NAUD_TIP condition, at 12 characters.
            row.Salyga = "NAUD_TIP=PER"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 33
            row.Sluoksnio_ID = 13
            row.Spalva = 252
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=TI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 34
            row.Sluoksnio_ID = 13
            row.Spalva = 9
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=TK"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 35
            row.Sluoksnio_ID = 13
            row.Spalva = 114
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=BZ"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 36
            row.Sluoksnio_ID = 13
            row.Spalva = 130
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=VA"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 37
            row.Sluoksnio_ID = 13
            row.Spalva = 21
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=AI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 38
            row.Sluoksnio_ID = 13
            row.Spalva = 147
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=VV"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 39
            row.Sluoksnio_ID = 13
            row.Spalva = 110
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=NI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 40
            row.Sluoksnio_ID = 14
            ' Colour 244 occurs on no other row. Layer 14 has only this unconditional DASHED row.
            row.Spalva = 244
            row.Linijos_tipas = "DASHED"
            row.Storis = 40
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layer 15 holds eight rows. The first four are the NFORMA values with "VISUOM=N" and
            ' a SOLID hatch at angle 0. The next four are the same values with "VISUOM=T" and
            ' ZPDRIS_linijos at 45. Layer 63 repeats these eight rows and adds a ninth.
            row.ID = 41
            row.Sluoksnio_ID = 15
            row.Spalva = 1
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            ' The "&" is part of the stored text, and this method never splits the condition.
            ' Every two-part condition puts NFORMA first and VISUOM second only because each one
            ' is written that way.
            row.Salyga = "NFORMA=P&VISUOM=N"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 42
            row.Sluoksnio_ID = 15
            row.Spalva = 5
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=V&VISUOM=N"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 43
            row.Sluoksnio_ID = 15
            row.Spalva = 4
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=S&VISUOM=N"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 44
            row.Sluoksnio_ID = 15
            row.Spalva = 6
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=M&VISUOM=N"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' The VISUOM=T rows keep the colour, width and Permatomumas of the matching VISUOM=N
            ' rows and change only the hatch name and angle.
            row.ID = 45
            row.Sluoksnio_ID = 15
            row.Spalva = 1
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=P&VISUOM=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 46
            row.Sluoksnio_ID = 15
            row.Spalva = 5
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=V&VISUOM=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 47
            row.Sluoksnio_ID = 15
            row.Spalva = 4
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=S&VISUOM=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 48
            row.Sluoksnio_ID = 15
            row.Spalva = 6
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=M&VISUOM=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layers 16 and 17 repeat the hatchless colour 7 style of layers 4, 5 and 6. Layers
            ' 21, 38, 67, 68 and 69 use it as well.
            row.ID = 49
            row.Sluoksnio_ID = 16
            row.Spalva = 7
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 50
            row.Sluoksnio_ID = 17
            row.Spalva = 7
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 51
            row.Sluoksnio_ID = 18
            ' Colour 34 with a SOLID hatch at Permatomumas 70 also makes up layer 58 (ID 113). The
            ' two rows match in every field except ID and Sluoksnio_ID.
            row.Spalva = 34
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layers 19, 20, 36 and 37 use colour 122 with no hatch. Line type
            ' ZPDRIS_nauji_rekonstruojami is used on 19 and 36, and ZPDRIS_naikinami on 20 and 37.
            row.ID = 52
            row.Sluoksnio_ID = 19
            row.Spalva = 122
            row.Linijos_tipas = "ZPDRIS_nauji_rekonstruojami"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 53
            row.Sluoksnio_ID = 20
            row.Spalva = 122
            row.Linijos_tipas = "ZPDRIS_naikinami"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 54
            row.Sluoksnio_ID = 21
            row.Spalva = 7
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 55
            row.Sluoksnio_ID = 22
            row.Spalva = 31
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_juostos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 56
            row.Sluoksnio_ID = 23
            row.Spalva = 143
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 57
            row.Sluoksnio_ID = 23
            row.Spalva = 143
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 0.5F
            row.Salyga = "SZNS=164"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 58
            row.Sluoksnio_ID = 24
            row.Spalva = 6
            row.Linijos_tipas = "Continuous"
            ' Storis 20 appears only here and on ID 78; every other row uses 13, 30 or 40.
            row.Storis = 20
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layers 25, 40 and 66 share colour 7, line type ZPDRIS_10502505, and hatch
            ' ZPDRIS_tinklas at angle 0.
            row.ID = 59
            row.Sluoksnio_ID = 25
            row.Spalva = 7
            row.Linijos_tipas = "ZPDRIS_10502505"
            row.Storis = 13
            ' The three ZPDRIS_10502505 rows, IDs 59, 77 and 147, match in every field except ID
            ' and layer, including this Permatomumas of 70 and a null Salyga.
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_tinklas"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 60
            ' Layers 26, 27 and 28 and layers 47, 48 and 49 form the same colour 222 triple. The
            ' first is Continuous with no hatch. The second uses ZPDRIS_11 at width 30 with no
            ' hatch. The third uses ZPDRIS_11 at width 30 with ZPDRIS_linijos at 0 and
            ' Permatomumas 70.
            row.Sluoksnio_ID = 26
            row.Spalva = 222
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 61
            row.Sluoksnio_ID = 27
            row.Spalva = 222
            ' ZPDRIS_11 is used on six rows: IDs 61, 62, 78, 103, 104 and 161. Their widths are
            ' 30, 30, 20, 30, 30 and 13.
            row.Linijos_tipas = "ZPDRIS_11"
            row.Storis = 30
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 62
            row.Sluoksnio_ID = 28
            row.Spalva = 222
            row.Linijos_tipas = "ZPDRIS_11"
            row.Storis = 30
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 63
            row.Sluoksnio_ID = 29
            row.Spalva = 2
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 64
            row.Sluoksnio_ID = 29
            row.Spalva = 4
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 0.8F
            row.Salyga = "LVZ_POZ=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 65
            row.Sluoksnio_ID = 30
            row.Spalva = 253
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 66
            row.Sluoksnio_ID = 31
            row.Spalva = 6
            row.Linijos_tipas = "DASHED"
            row.Storis = 40
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 67
            ' Layer 32 has the same unconditional colour 2, width 30 row as layers 11, 29 and 74.
            ' Unlike them, it is not followed by an LVZ_POZ=T row.
            row.Sluoksnio_ID = 32
            row.Spalva = 2
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 68
            row.Sluoksnio_ID = 33
            row.Spalva = 31
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_juostos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 69
            row.Sluoksnio_ID = 34
            row.Spalva = 143
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 70
            row.Sluoksnio_ID = 34
            row.Spalva = 143
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 0.5F
            row.Salyga = "SZNS=164"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 71
            row.Sluoksnio_ID = 35
            row.Spalva = 6
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 72
            row.Sluoksnio_ID = 36
            row.Spalva = 122
            row.Linijos_tipas = "ZPDRIS_nauji_rekonstruojami"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 73
            row.Sluoksnio_ID = 37
            row.Spalva = 122
            row.Linijos_tipas = "ZPDRIS_naikinami"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 74
            row.Sluoksnio_ID = 38
            row.Spalva = 7
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layer 39 has only these two conditional rows and no unconditional one. They differ
            ' only in Stricho_kampas, 90 for "ZU_ZEME=T" and 45 for "ZU_ZEME=N".
            row.ID = 75
            row.Sluoksnio_ID = 39
            row.Spalva = 83
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            ' Angle 90 appears on four rows only: IDs 14, 75, 107 and 126.
            row.Stricho_kampas = 90
            row.Stricho_mastelis = 1
            row.Salyga = "ZU_ZEME=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 76
            row.Sluoksnio_ID = 39
            row.Spalva = 83
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.Salyga = "ZU_ZEME=N"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 77
            row.Sluoksnio_ID = 40
            row.Spalva = 7
            row.Linijos_tipas = "ZPDRIS_10502505"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_tinklas"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' This is the only row with Permatomumas 0 that still sets hatch values: SOLID, 257,
            ' angle 0 and scale 1. Every other Permatomumas 0 row clears the hatch columns.
            row.ID = 78
            row.Sluoksnio_ID = 41
            row.Spalva = 7
            row.Linijos_tipas = "ZPDRIS_11"
            row.Storis = 20
            row.Permatomumas = 0
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' IDs 79 to 97 are IDs 21 to 39 plus 58, in the same NAUD_TIP order. For example,
            ' NAUD_TIP=MI is ID 21 on layer 13 and ID 79 here.
            row.ID = 79
            ' Unlike layer 13, layer 42 holds only the 19 NAUD_TIP rows and no unconditional or
            ' SZNS row, so every row on this layer carries a NAUD_TIP condition.
            row.Sluoksnio_ID = 42
            row.Spalva = 113
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=MI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 80
            row.Sluoksnio_ID = 42
            row.Spalva = 124
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=ZU"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 81
            row.Sluoksnio_ID = 42
            row.Spalva = 100
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=ZR"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 82
            row.Sluoksnio_ID = 42
            row.Spalva = 62
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=ZS"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 83
            row.Sluoksnio_ID = 42
            row.Spalva = 61
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GV"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 84
            row.Sluoksnio_ID = 42
            row.Spalva = 51
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GG"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 85
            row.Sluoksnio_ID = 42
            row.Spalva = 40
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GM"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 86
            row.Sluoksnio_ID = 42
            row.Spalva = 24
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GC"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 87
            row.Sluoksnio_ID = 42
            row.Spalva = 20
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=SI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 88
            row.Sluoksnio_ID = 42
            row.Spalva = 30
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=SK"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 89
            row.Sluoksnio_ID = 42
            row.Spalva = 240
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=PA"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 90
            row.Sluoksnio_ID = 42
            row.Spalva = 201
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=PER"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 91
            row.Sluoksnio_ID = 42
            row.Spalva = 252
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=TI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 92
            row.Sluoksnio_ID = 42
            row.Spalva = 9
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=TK"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 93
            row.Sluoksnio_ID = 42
            row.Spalva = 114
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=BZ"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 94
            row.Sluoksnio_ID = 42
            row.Spalva = 130
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=VA"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 95
            row.Sluoksnio_ID = 42
            row.Spalva = 21
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=AI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 96
            row.Sluoksnio_ID = 42
            row.Spalva = 147
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=VV"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 97
            row.Sluoksnio_ID = 42
            row.Spalva = 110
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=NI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' ZPDRIS_bruksnines_linijos is used on layers 43, 44, 52 and 57, at angles 45, 135, 90
            ' and 0. Layer 57 also uses scale 0.8F.
            row.ID = 98
            row.Sluoksnio_ID = 43
            ' Colours 52 and 126, on layers 43 and 44, occur nowhere else in the list.
            row.Spalva = 52
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_bruksnines_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 99
            row.Sluoksnio_ID = 44
            row.Spalva = 126
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_bruksnines_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layers 45 and 46 share colour 152 at angle 0. They differ only in hatch,
            ' ZPDRIS_kvadratukai on 45 and ZPDRIS_bangeles on 46.
            row.ID = 100
            row.Sluoksnio_ID = 45
            row.Spalva = 152
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            ' ZPDRIS_kvadratukai and ZPDRIS_bangeles each occur on one row only, IDs 100 and 101.
            row.Strichas = "ZPDRIS_kvadratukai"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 101
            row.Sluoksnio_ID = 46
            row.Spalva = 152
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_bangeles"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 102
            row.Sluoksnio_ID = 47
            row.Spalva = 222
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 103
            row.Sluoksnio_ID = 48
            row.Spalva = 222
            row.Linijos_tipas = "ZPDRIS_11"
            row.Storis = 30
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 104
            row.Sluoksnio_ID = 49
            row.Spalva = 222
            row.Linijos_tipas = "ZPDRIS_11"
            row.Storis = 30
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Here ZPDRIS_tinklas is used at angle 45 with a Continuous line. Layers 25, 40 and 66
            ' use it at 0 with ZPDRIS_10502505, and layer 73 uses it at 0 with colour 63.
            row.ID = 105
            row.Sluoksnio_ID = 50
            row.Spalva = 41
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_tinklas"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 106
            row.Sluoksnio_ID = 51
            row.Spalva = 253
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 107
            row.Sluoksnio_ID = 52
            row.Spalva = 83
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_bruksnines_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 90
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layers 53 and 54 are hatchless, like the colour 7 rows, but with colours 83 and 142.
            row.ID = 108
            row.Sluoksnio_ID = 53
            row.Spalva = 83
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 109
            row.Sluoksnio_ID = 54
            ' Colour 142 occurs only on this row.
            row.Spalva = 142
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' ZPDRIS_kryziukai appears only on layers 55 and 56, with colour 53 at angle 0 and
            ' colour 246 at angle 45.
            row.ID = 110
            row.Sluoksnio_ID = 55
            ' Colour 53 is shared with layer 57 (ID 112). That row pairs it with
            ' ZPDRIS_bruksnines_linijos at scale 0.8F instead of ZPDRIS_kryziukai.
            row.Spalva = 53
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_kryziukai"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 111
            row.Sluoksnio_ID = 56
            row.Spalva = 246
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_kryziukai"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 112
            row.Sluoksnio_ID = 57
            row.Spalva = 53
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_bruksnines_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 0.8F
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 113
            row.Sluoksnio_ID = 58
            row.Spalva = 34
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layers 59 and 64 each have a single unconditional row. They use the width 30 and
            ' Permatomumas 60 of the NFORMA rows, with colours 1 and 5.
            row.ID = 114
            row.Sluoksnio_ID = 59
            row.Spalva = 1
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 115
            row.Sluoksnio_ID = 60
            row.Spalva = 253
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 116
            row.Sluoksnio_ID = 61
            ' Colour 239 returns on layer 85 (ID 169), where it uses Permatomumas 70 instead of
            ' 80.
            row.Spalva = 239
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 117
            row.Sluoksnio_ID = 62
            row.Spalva = 241
            row.Linijos_tipas = "DASHED"
            row.Storis = 40
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 118
            ' IDs 118 to 125 match IDs 41 to 48 one for one in every field except ID and
            ' Sluoksnio_ID. So the row 77 IDs below each layer 63 row is its layer 15 counterpart:
            ' ID 118 matches ID 41.
            row.Sluoksnio_ID = 63
            row.Spalva = 1
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=P&VISUOM=N"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 119
            row.Sluoksnio_ID = 63
            row.Spalva = 5
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=V&VISUOM=N"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 120
            row.Sluoksnio_ID = 63
            row.Spalva = 4
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=S&VISUOM=N"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 121
            row.Sluoksnio_ID = 63
            row.Spalva = 6
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=M&VISUOM=N"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 122
            row.Sluoksnio_ID = 63
            row.Spalva = 1
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=P&VISUOM=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 123
            row.Sluoksnio_ID = 63
            row.Spalva = 5
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=V&VISUOM=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 124
            row.Sluoksnio_ID = 63
            row.Spalva = 4
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=S&VISUOM=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 125
            row.Sluoksnio_ID = 63
            row.Spalva = 6
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.Salyga = "NFORMA=M&VISUOM=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' This is the only row whose condition is VISUOM alone. It also uses width 13 instead
            ' of the 30 of the other layer 63 rows, and its hatch angle is 90.
            row.ID = 126
            row.Sluoksnio_ID = 63
            row.Spalva = 1
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 60
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 90
            row.Stricho_mastelis = 1
            row.Salyga = "VISUOM=L"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 127
            row.Sluoksnio_ID = 64
            row.Spalva = 5
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 60
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' IDs 128 to 146 are IDs 21 to 39 plus 107, in the same order. For example,
            ' NAUD_TIP=PA is ID 31 on layer 13, ID 89 on layer 42 and ID 138 here on layer 65.
            row.ID = 128
            row.Sluoksnio_ID = 65
            row.Spalva = 113
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=MI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 129
            row.Sluoksnio_ID = 65
            row.Spalva = 124
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=ZU"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 130
            row.Sluoksnio_ID = 65
            row.Spalva = 100
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=ZR"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 131
            row.Sluoksnio_ID = 65
            row.Spalva = 62
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=ZS"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 132
            row.Sluoksnio_ID = 65
            row.Spalva = 61
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GV"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 133
            row.Sluoksnio_ID = 65
            row.Spalva = 51
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GG"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 134
            row.Sluoksnio_ID = 65
            row.Spalva = 40
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GM"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 135
            row.Sluoksnio_ID = 65
            row.Spalva = 24
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=GC"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 136
            row.Sluoksnio_ID = 65
            row.Spalva = 20
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=SI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 137
            row.Sluoksnio_ID = 65
            row.Spalva = 30
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=SK"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 138
            row.Sluoksnio_ID = 65
            row.Spalva = 240
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=PA"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 139
            row.Sluoksnio_ID = 65
            row.Spalva = 201
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=PER"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 140
            row.Sluoksnio_ID = 65
            row.Spalva = 252
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=TI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 141
            row.Sluoksnio_ID = 65
            row.Spalva = 9
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=TK"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 142
            row.Sluoksnio_ID = 65
            row.Spalva = 114
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=BZ"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 143
            row.Sluoksnio_ID = 65
            row.Spalva = 130
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=VA"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 144
            row.Sluoksnio_ID = 65
            row.Spalva = 21
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=AI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 145
            row.Sluoksnio_ID = 65
            row.Spalva = 147
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=VV"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 146
            row.Sluoksnio_ID = 65
            row.Spalva = 110
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.Salyga = "NAUD_TIP=NI"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 147
            row.Sluoksnio_ID = 66
            row.Spalva = 7
            row.Linijos_tipas = "ZPDRIS_10502505"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_tinklas"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 148
            row.Sluoksnio_ID = 67
            row.Spalva = 7
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 149
            row.Sluoksnio_ID = 68
            row.Spalva = 7
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 150
            row.Sluoksnio_ID = 69
            row.Spalva = 7
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 0
            With row
                .SetStrichasNull()
                .SetStricho_uzpildo_spalvaNull()
                .SetStricho_kampasNull()
                .SetStricho_mastelisNull()
                .SetSalygaNull()
            End With
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 151
            row.Sluoksnio_ID = 70
            row.Spalva = 31
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_juostos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 45
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 152
            row.Sluoksnio_ID = 71
            row.Spalva = 143
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 153
            row.Sluoksnio_ID = 71
            row.Spalva = 143
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 0.5F
            row.Salyga = "SZNS=164"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 154
            row.Sluoksnio_ID = 72
            row.Spalva = 6
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 155
            row.Sluoksnio_ID = 73
            ' Colour 63 occurs only here. This is the one ZPDRIS_tinklas row that uses neither
            ' colour 7 nor colour 41.
            row.Spalva = 63
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_tinklas"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 156
            row.Sluoksnio_ID = 74
            row.Spalva = 2
            row.Linijos_tipas = "Continuous"
            row.Storis = 30
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 157
            row.Sluoksnio_ID = 74
            row.Spalva = 4
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 0.8F
            row.Salyga = "LVZ_POZ=T"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 158
            row.Sluoksnio_ID = 75
            row.Spalva = 253
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 159
            row.Sluoksnio_ID = 76
            row.Spalva = 243
            row.Linijos_tipas = "DASHED"
            row.Storis = 40
            row.Permatomumas = 80
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' From layer 77 onward, each layer has one unconditional SOLID row at Permatomumas 70
            ' and angle 0. They differ only in colour and, on layer 78, in line type.
            row.ID = 160
            row.Sluoksnio_ID = 77
            row.Spalva = 245
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' Layer 78 is the only single-row layer that combines line type ZPDRIS_11 with width
            ' 13 and a SOLID hatch.
            row.ID = 161
            row.Sluoksnio_ID = 78
            row.Spalva = 2
            row.Linijos_tipas = "ZPDRIS_11"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 162
            row.Sluoksnio_ID = 79
            row.Spalva = 240
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 163
            row.Sluoksnio_ID = 80
            row.Spalva = 96
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 164
            row.Sluoksnio_ID = 81
            ' Colour 100 is also the NAUD_TIP=ZR colour. Here it is used at Permatomumas 70
            ' instead of 80.
            row.Spalva = 100
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 165
            row.Sluoksnio_ID = 82
            row.Spalva = 143
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 166
            row.Sluoksnio_ID = 82
            row.Spalva = 143
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "ZPDRIS_linijos"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 135
            row.Stricho_mastelis = 0.5F
            row.Salyga = "SZNS=164"
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 167
            row.Sluoksnio_ID = 83
            row.Spalva = 6
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 168
            row.Sluoksnio_ID = 84
            row.Spalva = 162
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 169
            row.Sluoksnio_ID = 85
            row.Spalva = 239
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            row.ID = 170
            row.Sluoksnio_ID = 86
            row.Spalva = 4
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

            row = ZKada_DbDataSet.ZPDRIS_EO_savybes.NewZPDRIS_EO_savybesRow()
            ' This is the last default: ID 171 on layer 87. Every pass through this section adds
            ' exactly 171 rows, whatever the table held before.
            row.ID = 171
            row.Sluoksnio_ID = 87
            row.Spalva = 220
            row.Linijos_tipas = "Continuous"
            row.Storis = 13
            row.Permatomumas = 70
            row.Strichas = "SOLID"
            row.Stricho_uzpildo_spalva = 257
            row.Stricho_kampas = 0
            row.Stricho_mastelis = 1
            row.SetSalygaNull()
            ' After this last Add, the table's current rows are exactly the 171 defaults, because
            ' every row present before the loop was marked Deleted. A default DataView, which
            ' shows only current rows, lists just these.
            ZKada_DbDataSet.ZPDRIS_EO_savybes.AddZPDRIS_EO_savybesRow(row)

        End If


    End Sub

End Class
End Namespace
