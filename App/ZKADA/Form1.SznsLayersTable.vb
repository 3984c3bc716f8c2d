' Makes sure the SZNS_sluoksniai table exists in the database and refills its in-memory copy in
' the typed dataset with a fixed list of rows. The method first points the table adapter at the
' given connection string and tries to fill the dataset table. If that fill throws, it runs a
' CREATE TABLE on the same connection and fills again. If creation or the second fill fails, it
' shows an error and leaves the table untouched; otherwise it marks every loaded row for deletion
' and adds the hard-coded rows. Nothing here writes those changes back to the database.
Imports System.Data.SqlClient
Namespace ZKADA
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed adapter whose Connection supplies both the connection string for the raw CREATE TABLE
    ''' and the source for Fill. Both the first attempt and the retry go through it, so the dataset
    ''' and the created table always point at the same database.
    ''' </summary>
    Friend WithEvents SZNS_sluoksniaiTableAdapter As ZKADA.ZKada_DbDataSetTableAdapters.SZNS_sluoksniaiTableAdapter

    ''' <summary>
    ''' An empty constr keeps whatever connection string the adapter already has. A non-empty one
    ''' replaces it before anything is read.
    ''' </summary>
    Private Sub PridetiUzpildyti_SZNS_sluoksniai_lentele(constr As String)
        ' Starts True and turns False only when the first Fill throws. That flag is the only thing
        ' that sends control to the table-creation branch.
        Dim _successful As Boolean = True
        ' Declared up front and reused as the loop variable when the existing rows are marked for
        ' deletion.
        Dim drw As ZKada_DbDataSet.SZNS_sluoksniaiRow

        ' Bandoma įkelti duomenis iš esamos lentelės
        Try
            ' An empty string is read as "no override". For example, "" skips the assignment and
            ' goes to the Else branch.
            If (constr.Length > 0) Then
                ' Must happen before Fill. Otherwise the adapter would read from its previous
                ' database while the CREATE below used the new one.
                Me.SZNS_sluoksniaiTableAdapter.Connection.ConnectionString = constr ' Susiejama su ConnectionString
            Else
                ' Copies the adapter's current string back into constr. The SqlConnection in the
                ' creation branch then targets the same database the failed Fill used.
                constr = Me.SZNS_sluoksniaiTableAdapter.Connection.ConnectionString
            End If

            ' Any exception here counts as a missing table, not only a missing-object error. An
            ' unreachable server also goes on to the CREATE attempt and ends in the error message
            ' below.
            Me.SZNS_sluoksniaiTableAdapter.Fill(Me.ZKada_DbDataSet.SZNS_sluoksniai)
        Catch
            ' Klaida bus jei lentelės nėra
            _successful = False
        End Try

        ' Tikrai nėra lentelės, sukuriama
        Dim _cretabl As Boolean = False
        ' Reached only after the first Fill threw. If the table actually exists, the CREATE fails
        ' and control lands in the Catch, so existing data is not overwritten.
        If Not _successful Then
            ' Schema the hard-coded rows are sized for: Kodas is the integer primary key, so each
            ' code below must be unique. The text columns are limited to 20, 700 and 200
            ' characters, so new rows must keep SHP_sluoksnis, Gkodai and Teritorijos_pavadinimas
            ' within those widths to be saved.
            Dim strSQL As String = "CREATE TABLE [dbo].[SZNS_sluoksniai]" & vbNewLine &
                                   "(" & vbNewLine &
                                   vbTab & "[Kodas] INT NOT NULL PRIMARY KEY, " & vbNewLine &
                                   "    [SHP_sluoksnis] NVARCHAR(20) NULL, " & vbNewLine &
                                   "    [Gkodai] NVARCHAR(700) NULL, " & vbNewLine &
                                   "    [Teritorijos_pavadinimas] NVARCHAR(200) NULL" & vbNewLine &
                                   ")"

            ' One Try covers the connection, the CREATE and the refill. Any failure among them is
            ' reported the same way and stops the rows below from being added.
            Try
                ' A separate plain connection is used for the DDL. The Using blocks close it
                ' before the adapter opens its own connection for the refill.
                Using cnn As New SqlConnection(constr)
                cnn.Open()
                Using cmd As New SqlCommand(strSQL, cnn)
                cmd.CommandType = CommandType.Text
                ' Runs the CREATE as a non-query. The row count it returns is ignored, since
                ' success is judged only by whether an exception is thrown.
                cmd.ExecuteNonQuery()
                End Using
                End Using

                ' Re-applies constr so the refill reads from the database where the table was just
                ' created. This holds whichever branch supplied the string.
                Me.SZNS_sluoksniaiTableAdapter.Connection.ConnectionString = constr ' Susiejama su ConnectionString
                ' The new table is empty, so this Fill loads no rows. It is still needed to
                ' confirm the table can be read before rows are added.
                Me.SZNS_sluoksniaiTableAdapter.Fill(Me.ZKada_DbDataSet.SZNS_sluoksniai)
            Catch ex As Exception

                ' Chr(10) puts the database error text on its own line under the fixed Lithuanian
                ' message.
                MsgBox("Įvyko klaida sukuriant arba užpildant 'SZNS_sluoksniai' lentelę: " & Chr(10) & ex.Message, MsgBoxStyle.Critical, "Klaida")
                ' Despite its name, this flag means creation or refill failed. Setting it skips
                ' the whole repopulation block, so no rows are added to a table that could not be
                ' loaded.
                _cretabl = True
            End Try

        End If

        ' Runs when the first Fill succeeded, or when the table was created and refilled without
        ' error. In both cases the dataset table mirrors a readable database table.
        If Not _cretabl Then

            ' Remove all rows
            For Each drw In Me.ZKada_DbDataSet.SZNS_sluoksniai
                ' Delete on loaded rows only marks them as Deleted. They disappear from the
                ' database only if some other code later saves the dataset through the adapter.
                drw.Delete()
            Next drw


            ' Add data manually to the table
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(101, "RYSIU_AZ", "az571/požeminių elektroninių ryšių tinklų laidinių linijų;az572/kitų elektroninių ryšių tinklų laidinių linijų;az573/kitų elektroninių ryšių infrastruktūros objektų", "Elektroninių ryšių tinklų elektroninių ryšių infrastruktūros apsaugos zonos (III skyrius, vienuoliktasis skirsnis)")
            ' Each Gkodai value is a semicolon-separated list of entries in the form
            ' code/description. A layer with one code, such as KELIU_AZ with az01, carries a
            ' single entry and no semicolon.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(102, "KELIU_AZ", "az01/kelio apsaugos zona", "Kelių apsaugos zonos (III skyrius, antrasis skirsnis)")
            ' Multi-code example: splitting on ";" yields four entries, az581 to az584, all mapped
            ' to the one layer GELEZ_AZ.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(103, "GELEZ_AZ", "az581/geležinkelio kelių ir jų įrenginių, viešosios geležinkelių infrastruktūros kelių ir jų įrenginių;az582/geležinkelio kelių ir jų įrenginių, privažiuojamųjų geležinkelio kelių ir jų įrenginių;az583/geležinkelio kelių ir jų įrenginių, siaurųjų geležinkelių (600 mm ir 750 mm pločio vėžės) ir jų įrenginių;az584/geležinkelio želdinių", "Geležinkelio kelių ir jų įrenginių, geležinkelio želdinių apsaugos zonos (III skyrius, trečiasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(104, "JURU_UOSTO_TER", "tp8/jūrų uosto rezervinė teritorija", "Klaipėdos valstybinio jūrų uosto rezervinės teritorijos (VIII skyrius)")
            ' The SHP_sluoksnis value is not unique across rows. SANITARINES_AZ appears here and
            ' again under Kodas 114, 115 and 150, each with a different code and description.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(105, "SANITARINES_AZ", "az663/branduolinės energetikos objektų sanitarinės apsaugos zona", "Branduolinės energetikos objektų sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(106, "ELEKTR_AZ", "az591/elektros oro linijų apsaugos zona;az592/elektros kabelių oro linijų apsaugos zona;az593/elektros kabelių požeminių linijų apsaugos zona;az594/elektros kabelių povandeninių linijų apsaugos zona;az595/transformatorių pastočių, skirstyklų, srovės keitimo stočių apsaugos zona;az596/transformatorinių ir skirstomųjų punktų apsaugos zona", "Elektros tinklų apsaugos zonos (III skyrius, ketvirtasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(107, "DUJU_NAFTOS_AZ", "az821/magistralinių dujotiekių ir naftotiekių (produktotiekių) vamzdynų;az822/talpyklų kondensatui laikyti ir dujoms iš jo pašalinti;az823/kitų magistralinių dujotiekių ir naftotiekių (produktotiekių) įrenginių ir statinių (stočių, uždarymo įtaisų, valymo ir diagnozavimo įtaisų paleidimo ir priėmimo kamerų, slėgio ribojimo mazgų)", "Magistralinių dujotiekių ir naftotiekių (produktotiekių) apsaugos zonos (III skyrius, penktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(108, "NAFTOS_AZ", "az621/naftos ir naftos produktų, išskyrus suskystintas naftos dujas, talpyklų (toliau – naftos ir naftos produktų talpyklos);az622/skystųjų degalų kolonėlių", "Naftos ir naftos produktų įrenginių apsaugos zonos (III skyrius, aštuntasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(109, "SKIRSTOM_DUJU_AZ", "az601/dujotiekių vamzdynų;az602/dujų slėgio reguliavimo įrenginių;az603/katodinių saugos įrenginių;az604/suskystintų gamtinių dujų įrenginių", "Skirstomųjų dujotiekių apsaugos zonos (III skyrius, šeštasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(110, "SUSKYST_DUJU_AZ", "az631/antžeminių suskystintų naftos dujų rezervuarų;az632/požeminių suskystintų naftos dujų rezervuarų;az633/suskystintų naftos dujų dujinimo įrenginių;az634/grupinių suskystintų naftos dujų balionų įrenginių;az635/suskystintų naftos dujų kolonėlių;az636/suskystintų naftos dujų balionų pildymo, siurblinės ir (ar) kompresorinės (dujų pildymo posto, dujų pildymo stoties) pastatų;az637/suskystintų naftos dujų balionų sandėlių;az638/suskystintų naftos dujų balionų sandėliavimo aikštelių ir (ar) konteinerių", "Suskystintų naftos dujų įrenginių apsaugos zonos (III skyrius, devintasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(111, "DRAUSTINIAI", "st07/kultūriniai draustiniai", "Kultūriniai draustiniai (V skyrius, septintasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(112, "BIOSFERA", "st25/biosferos rezervatas", "Biosferos rezervatai (V skyrius, dvidešimt penktasis skirsnis)")
            ' Second BIOSFERA row. Lookups by layer name must expect several rows, here st25 under
            ' 112 and st27 under 113.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(113, "BIOSFERA", "st27/biosferos poligonas", "Biosferos poligonai (V skyrius, dvidešimt septintasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(114, "SANITARINES_AZ", "az661/gamybinių objektų sanitarinės apsaugos zona", "Gamybinių objektų sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(115, "SANITARINES_AZ", "az664/pastatų, kuriuose laikomi ūkiniai gyvūnai, su esančiais prie jų mėšlo ir srutų kaupimo įrenginiais arba be jų, sanitarinė apsaugos zona", "Pastatų, kuriuose laikomi ūkiniai gyvūnai, su esančiais prie jų mėšlo ir srutų kaupimo įrenginiais arba be jų, sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(116, "PAJURIO_JUOSTA", "az70/pajūrio juosta", "Pajūrio juosta (VI skyrius, penktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(117, "GEOZENKLU_AZ", "az40/gruntinių geodezinių ženklų apsaugos zona", "Gruntinių geodezinių ženklų apsaugos zonos (VII skyrius, šeštasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(118, "METEOROLOG_AZ", "az751/bendroji meteorologinių stebėjimų aikštelės apsaugos zona;az752/specialioji meteorologinių stebėjimų aikštelės apsaugos zona", "Meteorologinių stebėjimų aikštelių apsaugos zonos (VII skyrius, antrasis skirsnis)")
            ' Codes in one list can use different prefixes. This row mixes the kv1–kv6 entries
            ' with nz12 under the single layer KULTUROS_PO.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(119, "KULTUROS_PO", "kv1/kultūros vertybė;kv2/archeologijos vietovė;kv3/kultūrinė vietovė;kv4/memorialinės vietovės;kv5/statinių – kultūros vertybių teritorijos;kv6/kultūros vertybių kompleksas;nz12/kultūros paveldo objekto apsaugos zona", "Kultūros paveldo objektų ir vietovių teritorijos, jų apsaugos zonos (V skyrius, pirmasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(120, "POZEMVAND_AZ", "az731/požeminio vandens vandenviečių apsaugos zonos juosta;az732/požeminio vandens vandenviečių apsaugos zonos juosta ir požeminio vandens vandenviečių taršos apribojimo juosta", "Požeminio vandens vandenviečių apsaugos zonos (VI skyrius, vienuoliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(121, "MELIORAC_AZ", "az69/melioruotos žemės ir melioracijos statinių apsaugos zona", "Melioruotos žemės ir melioracijos statinių apsaugos zonos (VI skyrius, antrasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(122, "VMS_AZ", "az781/vandens matavimo stoties prie upės ar kanalo apsaugos zona;az782/vandens matavimo stoties prie ežero ar tvenkinio apsaugos zona", "Vandens matavimo stočių apsaugos zonos (VII skyrius, penktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(123, "TELKINIAI", "zg1/naudingųjų iškasenų telkiniai", "Žemės gelmių išteklių telkiniai (VI skyrius, tryliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(124, "KARSTINIS", "az32/karstinis regionas", "Šiaurės Lietuvos karstinis regionas (VI skyrius, dvyliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(125, "OBSERVATORIJOS_AZ", "az34/observatorijos apsaugos zona", "Molėtų astronomijos observatorijos apsaugos zona (VII skyrius, pirmasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(126, "MISKO_ZEME", "az55/miško naudojimo apribojimas", "Miško žemė (VI skyrius, trečiasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(127, "GPO_TERITORIJA", "st02/gamtos paveldo objektų teritorijos", "Gamtos paveldo objektų teritorijos (V skyrius, antrasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(128, "VAND_TELKINIAI", "az71/paviršiniai vandens telkiniai", "Paviršiniai vandens telkiniai (VI skyrius, šeštasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(129, "MET_RADIOLOK_AZ", "az761/specialioji meteorologinio radiolokatoriaus apsaugos zona;az762/bendroji meteorologinio radiolokatoriaus apsaugos zona", "Meteorologinių radiolokatorių apsaugos zonos (VII skyrius, trečiasis skirsnis)")
            ' The hd prefix appears only here, with two entries, hd6 and hd8, both in the PELKES
            ' layer.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(130, "PELKES", "hd6/pelkė;hd8/šaltinynas", "Pelkės ir šaltinynai (VI skyrius, devintasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(131, "PIEVA", "az45/natūralios pievos ir ganyklos", "Natūralios pievos bei ganyklos (VI skyrius, ketvirtasis skirsnis)")
            ' DRAUSTINIAI is the most repeated layer name. It is used by Kodas 111, 132, 133,
            ' 135–145, 160 and 161, each row holding one st code.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(132, "DRAUSTINIAI", "st08/gamtiniai ir kompleksiniai draustiniai", "Gamtiniai ir kompleksiniai draustiniai (V skyrius, aštuntasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(133, "DRAUSTINIAI", "st17/teriologiniai, herpetologiniai, entomologiniai draustiniai", "Teriologiniai, herpetologiniai, entomologiniai draustiniai (V skyrius, septynioliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(134, "PARKAI", "st23/valstybinis parkas", "Valstybiniai parkai (V skyrius, dvidešimt trečiasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(135, "DRAUSTINIAI", "st22/kraštovaizdžio draustiniai", "Kraštovaizdžio draustiniai (V skyrius, dvidešimt antrasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(136, "DRAUSTINIAI", "st09/geologiniai draustiniai", "Geologiniai draustiniai (V skyrius, devintasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(137, "DRAUSTINIAI", "st10/geomorfologiniai draustiniai", "Geomorfologiniai draustiniai (V skyrius, dešimtasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(138, "DRAUSTINIAI", "st20/telmologiniai draustiniai", "Telmologiniai draustiniai (V skyrius, dvidešimtasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(139, "DRAUSTINIAI", "st11/hidrografiniai draustiniai", "Hidrografiniai draustiniai (V skyrius, vienuoliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(140, "DRAUSTINIAI", "st12/pedologiniai draustiniai", "Pedologiniai draustiniai (V skyrius, dvyliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(141, "DRAUSTINIAI", "st13/botaniniai draustiniai", "Botaniniai draustiniai (V skyrius, tryliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(142, "DRAUSTINIAI", "st14/zoologiniai draustiniai", "Zoologiniai draustiniai (V skyrius, keturioliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(143, "DRAUSTINIAI", "st16/ornitologiniai draustiniai", "Ornitologiniai draustiniai (V skyrius, šešioliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(144, "DRAUSTINIAI", "st15/ichtiologiniai draustiniai", "Ichtiologiniai draustiniai (V skyrius, penkioliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(145, "DRAUSTINIAI", "st18/botaniniai-zoologiniai draustiniai", "Botaniniai-zoologiniai draustiniai (V skyrius, aštuonioliktasis skirsnis)")
            ' ST_AZ groups the buffer-zone codes. It is shared by Kodas 146, 147, 151 and 153, so
            ' its codes are spread across non-adjacent rows.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(146, "ST_AZ", "st06/valstybinių gamtinių rezervatų buferinės apsaugos zonos", "Valstybinių gamtinių rezervatų buferinės apsaugos zonos (V skyrius, šeštasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(147, "ST_AZ", "st03/gamtos paveldo objektų buferinės apsaugos zonos", "Gamtos paveldo objektų buferinės apsaugos zonos (V skyrius, trečiasis skirsnis)")
            ' One of the longest Gkodai lists, with four entries. Appending more codes to rows
            ' like this must keep the whole string within the 700-character column.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(148, "SILUMOSTINKLU_AZ", "az651/šilumos perdavimo tinklų dalių, antžeminių šilumos perdavimo tinklų vamzdynų;az652/šilumos perdavimo tinklų dalių, požeminių šilumos bei karšto vandens perdavimo tinklų vamzdynų;az653/šilumos perdavimo tinklų technologinių priklausinių, šiluminių kamerų, sklendžių priežiūros statinių, drenažo šulinių, termofikacinio vandens bei drenažo siurblinių, grupinių šilumos punktų;az654/šilumos perdavimo tinklų technologinių priklausinių, išilgai požeminių šilumos bei karšto vandens perdavimo tinklų vamzdynų paklotų drenažo vamzdžių, telesignalizacijos kabelių bei jiems priklausančių įrenginių", "Šilumos perdavimo tinklų apsaugos zonos (III skyrius, dvyliktasis skirsnis)")
            ' The layer value includes a trailing space, which makes it exactly 20 characters and
            ' fills the SHP_sluoksnis width. Comparisons against this value only match if that
            ' space is kept.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(149, "TIEK_INFRASTRUKT_AZ ", "az64/vandens tiekimo ir nuotekų, paviršinių nuotekų tvarkymo infrastruktūros apsaugos zona", "Vandens tiekimo ir nuotekų, paviršinių nuotekų tvarkymo infrastruktūros apsaugos zonos (III skyrius, dešimtasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(150, "SANITARINES_AZ", "az662/komunalinių objektų sanitarinės apsaugos zona", "Komunalinių objektų sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(151, "ST_AZ", "st26/biosferos rezervatų buferinės apsaugos zonos", "Biosferos rezervatų buferinės apsaugos zonos (V skyrius, dvidešimt šeštasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(152, "DIRVOZEMIO_AZ", "az74/dirvožemio apsauga žemės ūkio paskirties žemės sklypuose", "Dirvožemio apsauga žemės ūkio paskirties žemės sklypuose (VI skyrius, keturioliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(153, "ST_AZ", "st24/valstybinio parko ar valstybinio draustinio buferinės apsaugos zonos", "Valstybinių parkų ar valstybinių draustinių buferinės apsaugos zonos (V skyrius, dvidešimt ketvirtasis skirsnis)")
            ' A sub-code can extend a shorter one: az48 and az481 are separate entries in the same
            ' list. Matching on the part before "/" must therefore compare whole codes, not
            ' prefixes.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(154, "SIENOS_AZ", "az48/valstybės sienos apsaugos objektų, įrenginių veikimo ir apsaugos zona;az481/valstybės sienos ženklo apsaugos zona", "Valstybės sienos apsaugos objektų ir įrenginių apsaugos zonos (X skyrius, trečiasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(155, "RADIOLOKATORIU_AZ", "az771/bendroji radiolokatoriaus apsaugos zona;az772/specialioji radiolokatoriaus apsaugos zona", "Radiolokatorių apsaugos zonos (VII skyrius, ketvirtasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(156, "KRASTO_APS_AZ", "az49/krašto apsaugos objektų įtakos zona", "Krašto apsaugos objektų apsaugos zonos (X skyrius, pirmasis skirsnis)")
            ' REZERVATAI holds two rows, 157 and 158, one for st04 and one for st05.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(157, "REZERVATAI", "st04/kultūriniai rezervatai (rezervatai-muziejai)", "Kultūriniai rezervatai (rezervatai-muziejai) (V skyrius, ketvirtasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(158, "REZERVATAI", "st05/gamtiniai rezervatai", "Gamtiniai rezervatai (V skyrius, penktasis skirsnis)")
            ' The az68 code here also appears under Kodas 167 with a different description.
            ' Anything keyed on the code alone can map it to either row.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(159, "AKVAKULTUROS_AZ", "az68/akvakultūros tvenkinių apsaugos zona", "Akvakultūros tvenkinių apsaugos zonos (VI skyrius, pirmasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(160, "DRAUSTINIAI", "st19/genetiniai draustiniai", "Genetiniai draustiniai (V skyrius, devynioliktasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(161, "DRAUSTINIAI", "st21/talasologiniai draustiniai", "Talasologiniai draustiniai (V skyrius, dvidešimt pirmasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(162, "VSD_SAUG_OBJ_AZ", "az80/valstybės saugumo departamento saugomų objektų apsaugos zona", "Valstybės saugumo departamento saugomų objektų apsaugos zonos (IX skyrius, antrasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(163, "VAND_TELKINIU_AZ", "az29/paviršinio vandens telkinių apsaugos zonos", "Paviršinių vandens telkinių apsaugos zonos (VI skyrius, septintasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(164, "VAND_PAKRANT_AZ", "az30/paviršinio vandens telkinių pakrantės apsaugos juosta", "Paviršinių vandens telkinių pakrantės apsaugos juostos (VI skyrius, aštuntasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(165, "AERODR_AZ", "az19/aerodromų apsaugos zona", "Aerodromo apsaugos zonos (III skyrius, pirmasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(166, "AERODR_TRIUKSMO_AZ", "az67/aerodromų triukšmo apsauginė zona", "Aerodromo triukšmo apsauginės zonos (IV skyrius, antrasis skirsnis)")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(167, "JUODLIGES_AZ", "az68/nuolatinių juodligės židinių apsauginė zona", "Nuolatinių juodligės židinių apsauginės zonos (IV skyrius, trečiasis skirsnis)")
            ' Three flood codes, az721 to az723, are packed into one row. They share the
            ' POTVYNIU_TER layer and the same territory name.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(168, "POTVYNIU_TER", "az721/didelės tikimybės potvynių grėsmės teritorijos;az722/vidutinės tikimybės potvynių grėsmės teritorijos;az723/mažos tikimybės potvynių grėsmės teritorijos", "Potvynių grėsmės teritorijos (VI skyrius, dešimtasis skirsnis)")
            ' Unlike the other rows, this territory name has no chapter and section reference in
            ' parentheses.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(169, "VAD_SAUG_OBJ_AZ", "az79/vadovybės apsaugos departamento saugomų objektų apsaugos zona", "Vadovybės apsaugos tarnybos saugomų objektų apsaugos")
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(170, "NS_APRIBOJIMAI", "az81/teritorijos, kuriose, atsižvelgiant į nacionalinio saugumo reikalavimus, taikomi statybos apribojimai", "Teritorijos, kuriose, atsižvelgiant į nacionalinio saugumo reikalavimus, taikomi statybos apribojimai (X skyrius, antrasis skirsnis)")
            ' Last row of the consecutive range. Kodas values run from 101 to 171 with no gaps, so
            ' the next added row would take 172 to keep that pattern.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(171, "DUJOTIEKIO_T", "az61/magistralinių dujotiekių vietovės klasių teritorija", "Magistralinių dujotiekių vietovės klasių teritorija (III skyrius, septintasis skirsnis)")
            ' Added after the numbered range with "-" in all three text columns. Its Kodas of 1000
            ' cannot collide with codes continuing from 172.
            Me.ZKada_DbDataSet.SZNS_sluoksniai.AddSZNS_sluoksniaiRow(1000, "-", "-", "-")

        End If
    End Sub
End Class
End Namespace
