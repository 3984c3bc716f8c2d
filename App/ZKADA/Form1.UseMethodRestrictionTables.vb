' Rebuilds two lookup tables of the typed ZKada_DbDataSet, budas and apribojimas, from lists fixed
' in code. Both methods follow the same order: optionally point their table adapter at a given
' connection string, Fill the table from the database, mark every loaded row Deleted, then add the
' full fixed list as new rows. The result is a table whose row states describe a complete
' replacement of the stored contents. That replacement stays in memory until an adapter Update
' writes it. The two methods share the dataset but touch separate tables and adapters, so they can
' run in either order.
Namespace ZKADA
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so one value is seen by every Form1 instance. Both methods below take a parameter of
    ''' the same name, which hides this field inside them, so they use only what the caller passes.
    ''' </summary>
    Public Shared constr As String

    ''' <summary>
    ''' Typed dataset holding the budas and apribojimas tables in memory. Both methods fill and
    ''' rewrite its tables, so it must exist before either runs.
    ''' </summary>
    Friend WithEvents ZKada_DbDataSet As ZKADA.ZKada_DbDataSet
    ''' <summary>
    ''' Adapter that loads the budas table. Budas_TableUpdate may repoint its Connection before
    ''' calling Fill.
    ''' </summary>
    Friend WithEvents BudasTableAdapter As ZKADA.ZKada_DbDataSetTableAdapters.budasTableAdapter
    ''' <summary>
    ''' Same role for the apribojimas table, used only by Apribojimas_TableUpdate.
    ''' </summary>
    Friend WithEvents ApribojimasTableAdapter As ZKADA.ZKada_DbDataSetTableAdapters.apribojimasTableAdapter

    'Update Table Budas and insert to database
    Private Sub Budas_TableUpdate(constr As String)
        ' Length is read directly, so constr must not be Nothing. An empty string skips the
        ' assignment and leaves the adapter with the connection string it already has.
        If constr.Length > 0 Then
            With Me.BudasTableAdapter
                ' Setting the string on the adapter's own connection makes the Fill below read
                ' from that database instead of the one it was configured with.
                .Connection.ConnectionString = constr
            End With
        End If
        ' Loading the stored rows first is what gives the loop below something to mark for
        ' deletion. Fill accepts changes on what it loads, so these rows start out Unchanged.
        Me.BudasTableAdapter.Fill(Me.ZKada_DbDataSet.budas)

        'First delete all rows in the budas data table 
        For Each tmpbudasRow As ZKADA.ZKada_DbDataSet.budasRow In Me.ZKada_DbDataSet.budas
            ' For a loaded row, Delete only sets its state to Deleted and leaves it in the table,
            ' so the For Each keeps walking an unchanged collection. The rows stay so that an
            ' Update can issue a DELETE for each one.
            tmpbudasRow.Delete()
        Next

        With ZKada_DbDataSet
            ' Each call adds one row in Added state with four values: an id, a text starting with
            ' its own three-digit code, a group text starting with a code, and a whole number from
            ' 1 to 5. For example, id 1 gets the text for code 328, group 610 and the value 3. Ids
            ' run 1 to 29 in call order while the codes inside the texts do not, so id 14 carries
            ' 326 and id 15 carries 313.
            .budas.AddbudasRow(1, "328 - Mėgėjų sodo žemės sklypai", "610 - Žemės ūkio", 3)
            .budas.AddbudasRow(2, "329 - Sodininkų bendrijų bendrojo naudojimo žemės sklypai", "610 - Žemės ūkio", 3)
            .budas.AddbudasRow(3, "301 - Specializuotų sodininkystės, gėlininkystės, šiltnamių, medelynų ir kitų specializuotų ūkių žemės sklypai", "610 - Žemės ūkio", 5)
            .budas.AddbudasRow(4, "302 - Rekreacinio naudojimo žemės sklypai", "610 - Žemės ūkio", 5)
            .budas.AddbudasRow(5, "303 - Kiti žemės ūkio paskirties žemės sklypai", "610 - Žemės ūkio", 5)
            ' Group strings are written out again in every row rather than shared, so renaming a
            ' group means editing each row that uses it. All four 710 rows must keep the same
            ' spelling to stay in one group.
            .budas.AddbudasRow(6, "304 - Ekosistemų apsaugos miškų sklypai", "710 - Miškų  ūkio", 5)
            .budas.AddbudasRow(7, "305 - Rekreacinių miškų sklypai", "710 - Miškų  ūkio", 5)
            .budas.AddbudasRow(8, "306 - Apsauginių miškų sklypai", "710 - Miškų  ūkio", 5)
            .budas.AddbudasRow(9, "307 - Ūkinių miškų sklypai", "710 - Miškų  ūkio", 5)
            .budas.AddbudasRow(10, "308 - Ūkinei veiklai naudojami vandens telkiniai", "820 - Vandens ūkio", 5)
            .budas.AddbudasRow(11, "309 - Rekreaciniai vandens telkiniai", "820 - Vandens ūkio", 5)
            .budas.AddbudasRow(12, "310 - Ekosistemas saugantys vandens telkiniai", "820 - Vandens ūkio", 5)
            .budas.AddbudasRow(13, "311 - Bendrojo naudojimo vandens telkiniai", "820 - Vandens ūkio", 5)
            .budas.AddbudasRow(14, "326 - Gamtinių rezervatų žemės sklypai", "810 - Konservacinė", 5)
            .budas.AddbudasRow(15, "313 - Kultūros paveldo objektų žemės sklypai", "810 - Konservacinė", 5)
            ' Rows 16 to 29 all fall in group 995, while the last value varies row by row among 1,
            ' 2, 4 and 5.
            .budas.AddbudasRow(16, "330 - Vienbučių ir dvibučių gyvenamųjų pastatų teritorijos", "995 - Kitos (žemės)", 1)
            .budas.AddbudasRow(17, "331 - Daugiabučių gyvenamųjų pastatų ir bendrabučių teritorijos", "995 - Kitos (žemės)", 1)
            .budas.AddbudasRow(18, "315 - Visuomeninės paskirties teritorijos", "995 - Kitos (žemės)", 1)
            .budas.AddbudasRow(19, "316 - Pramonės ir sandėliavimo objektų teritorijos", "995 - Kitos (žemės)", 4)
            .budas.AddbudasRow(20, "317 - Komercinės paskirties objektų teritorijos", "995 - Kitos (žemės)", 2)
            .budas.AddbudasRow(21, "332 - Susisiekimo ir inžinerinių komunikacijų aptarnavimo objektų teritorijos", "995 - Kitos (žemės)", 4)
            .budas.AddbudasRow(22, "333 - Susisiekimo ir inžinerinių tinklų koridorių teritorijos", "995 - Kitos (žemės)", 4)
            .budas.AddbudasRow(23, "319 - Rekreacinės teritorijos", "995 - Kitos (žemės)", 2)
            .budas.AddbudasRow(24, "320 - Bendrojo naudojimo (miestų, miestelių ir kaimų ar savivaldybių bendrojo naudojimo) teritorijos", "995 - Kitos (žemės)", 1)
            .budas.AddbudasRow(25, "321 - Naudingųjų iškasenų teritorijos", "995 - Kitos (žemės)", 5)
            .budas.AddbudasRow(26, "322 - Teritorijos krašto apsaugos tikslams", "995 - Kitos (žemės)", 5)
            .budas.AddbudasRow(27, "323 - Atliekų saugojimo, rūšiavimo ir utilizavimo (sąvartynai) teritorijos", "995 - Kitos (žemės)", 4)
            .budas.AddbudasRow(28, "325 - Teritorijos valstybės sienos apsaugos tikslams", "995 - Kitos (žemės)", 5)
            ' After this last call the table holds 29 Added rows besides all the Deleted ones. A
            ' later Update would therefore remove the stored rows and insert these.
            .budas.AddbudasRow(29, "324 - Atskirųjų želdynų teritorijos", "995 - Kitos (žemės)", 1)
        End With

    End Sub

    'Update Table Apribojimas and insert to database
    Private Sub Apribojimas_TableUpdate(constr As String)
        ' Same rule as for budas: constr must not be Nothing, and an empty string keeps the
        ' apribojimas adapter's current connection.
        If constr.Length > 0 Then
            With Me.ApribojimasTableAdapter
                .Connection.ConnectionString = constr
            End With
        End If
        ' Fill brings the stored apribojimas rows in as Unchanged. The deletion loop depends on
        ' this, because Delete then marks rows instead of removing them during the enumeration.
        Me.ApribojimasTableAdapter.Fill(Me.ZKada_DbDataSet.apribojimas)

        'First delete all rows in the apribojimas data table 
        For Each tmpapribojimasRow As ZKADA.ZKada_DbDataSet.apribojimasRow In Me.ZKada_DbDataSet.apribojimas
            ' Each marked row remains until changes are accepted, which gives an Update the key of
            ' every stored row to delete.
            tmpapribojimasRow.Delete()
        Next
        With ZKada_DbDataSet
            ' Each row holds an id, a code string and a description. The code is 100 plus the id
            ' written as text, so id 1 gets "101" and id 70 gets "170". Each description ends with
            ' a chapter and section reference in parentheses.
            .apribojimas.AddapribojimasRow(1, "101", "Elektroninių ryšių tinklų elektroninių ryšių infrastruktūros apsaugos zonos (III skyrius, vienuoliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(2, "102", "Kelių apsaugos zonos (III skyrius, antrasis skirsnis)")
            .apribojimas.AddapribojimasRow(3, "103", "Geležinkelio kelių ir jų įrenginių, geležinkelio želdinių apsaugos zonos (III skyrius, trečiasis skirsnis)")
            .apribojimas.AddapribojimasRow(4, "104", "Klaipėdos valstybinio jūrų uosto rezervinės teritorijos (VIII skyrius)")
            .apribojimas.AddapribojimasRow(5, "105", "Branduolinės energetikos objektų sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)")
            .apribojimas.AddapribojimasRow(6, "106", "Elektros tinklų apsaugos zonos (III skyrius, ketvirtasis skirsnis)")
            .apribojimas.AddapribojimasRow(7, "107", "Magistralinių dujotiekių ir naftotiekių (produktotiekių) apsaugos zonos (III skyrius, penktasis skirsnis)")
            .apribojimas.AddapribojimasRow(8, "108", "Naftos ir naftos produktų įrenginių apsaugos zonos (III skyrius, aštuntasis skirsnis)")
            .apribojimas.AddapribojimasRow(9, "109", "Skirstomųjų dujotiekių apsaugos zonos (III skyrius, šeštasis skirsnis)")
            .apribojimas.AddapribojimasRow(10, "110", "Suskystintų naftos dujų įrenginių apsaugos zonos (III skyrius, devintasis skirsnis)")
            .apribojimas.AddapribojimasRow(11, "111", "Kultūriniai draustiniai (V skyrius, septintasis skirsnis)")
            .apribojimas.AddapribojimasRow(12, "112", "Biosferos rezervatai (V skyrius, dvidešimt penktasis skirsnis)")
            .apribojimas.AddapribojimasRow(13, "113", "Biosferos poligonai (V skyrius, dvidešimt septintasis skirsnis)")
            .apribojimas.AddapribojimasRow(14, "114", "Gamybinių objektų sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)")
            .apribojimas.AddapribojimasRow(15, "115", "Pastatų, kuriuose laikomi ūkiniai gyvūnai, su esančiais prie jų mėšlo ir srutų kaupimo įrenginiais arba be jų, sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)")
            .apribojimas.AddapribojimasRow(16, "116", "Pajūrio juosta (VI skyrius, penktasis skirsnis)")
            .apribojimas.AddapribojimasRow(17, "117", "Gruntinių geodezinių ženklų apsaugos zonos (VII skyrius, šeštasis skirsnis)")
            .apribojimas.AddapribojimasRow(18, "118", "Meteorologinių stebėjimų aikštelių apsaugos zonos (VII skyrius, antrasis skirsnis)")
            .apribojimas.AddapribojimasRow(19, "119", "Kultūros paveldo objektų ir vietovių teritorijos, jų apsaugos zonos (V skyrius, pirmasis skirsnis)")
            .apribojimas.AddapribojimasRow(20, "120", "Požeminio vandens vandenviečių apsaugos zonos (VI skyrius, vienuoliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(21, "121", "Melioruotos žemės ir melioracijos statinių apsaugos zonos (VI skyrius, antrasis skirsnis)")
            .apribojimas.AddapribojimasRow(22, "122", "Vandens matavimo stočių apsaugos zonos (VII skyrius, penktasis skirsnis)")
            .apribojimas.AddapribojimasRow(23, "123", "Žemės gelmių išteklių telkiniai (VI skyrius, tryliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(24, "124", "Šiaurės Lietuvos karstinis regionas (VI skyrius, dvyliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(25, "125", "Molėtų astronomijos observatorijos apsaugos zona (VII skyrius, pirmasis skirsnis)")
            .apribojimas.AddapribojimasRow(26, "126", "Miško žemė (VI skyrius, trečiasis skirsnis)")
            .apribojimas.AddapribojimasRow(27, "127", "Gamtos paveldo objektų teritorijos (V skyrius, antrasis skirsnis)")
            .apribojimas.AddapribojimasRow(28, "128", "Paviršiniai vandens telkiniai (VI skyrius, šeštasis skirsnis)")
            .apribojimas.AddapribojimasRow(29, "129", "Meteorologinių radiolokatorių apsaugos zonos (VII skyrius, trečiasis skirsnis)")
            .apribojimas.AddapribojimasRow(30, "130", "Pelkės ir šaltinynai (VI skyrius, devintasis skirsnis)")
            .apribojimas.AddapribojimasRow(31, "131", "Natūralios pievos bei ganyklos (VI skyrius, ketvirtasis skirsnis)")
            .apribojimas.AddapribojimasRow(32, "132", "Gamtiniai ir kompleksiniai draustiniai (V skyrius, aštuntasis skirsnis)")
            .apribojimas.AddapribojimasRow(33, "133", "Teriologiniai, herpetologiniai, entomologiniai draustiniai (V skyrius, septynioliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(34, "134", "Valstybiniai parkai (V skyrius, dvidešimt trečiasis skirsnis)")
            .apribojimas.AddapribojimasRow(35, "135", "Kraštovaizdžio draustiniai (V skyrius, dvidešimt antrasis skirsnis)")
            .apribojimas.AddapribojimasRow(36, "136", "Geologiniai draustiniai (V skyrius, devintasis skirsnis)")
            .apribojimas.AddapribojimasRow(37, "137", "Geomorfologiniai draustiniai (V skyrius, dešimtasis skirsnis)")
            .apribojimas.AddapribojimasRow(38, "138", "Telmologiniai draustiniai (V skyrius, dvidešimtasis skirsnis)")
            .apribojimas.AddapribojimasRow(39, "139", "Hidrografiniai draustiniai (V skyrius, vienuoliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(40, "140", "Pedologiniai draustiniai (V skyrius, dvyliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(41, "141", "Botaniniai draustiniai (V skyrius, tryliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(42, "142", "Zoologiniai draustiniai (V skyrius, keturioliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(43, "143", "Ornitologiniai draustiniai (V skyrius, šešioliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(44, "144", "Ichtiologiniai draustiniai (V skyrius, penkioliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(45, "145", "Botaniniai-zoologiniai draustiniai (V skyrius, aštuonioliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(46, "146", "Valstybinių gamtinių rezervatų buferinės apsaugos zonos (V skyrius, šeštasis skirsnis)")
            .apribojimas.AddapribojimasRow(47, "147", "Gamtos paveldo objektų buferinės apsaugos zonos (V skyrius, trečiasis skirsnis)")
            .apribojimas.AddapribojimasRow(48, "148", "Šilumos perdavimo tinklų apsaugos zonos (III skyrius, dvyliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(49, "149", "Vandens tiekimo ir nuotekų, paviršinių nuotekų tvarkymo infrastruktūros apsaugos zonos (III skyrius, dešimtasis skirsnis)")
            .apribojimas.AddapribojimasRow(50, "150", "Komunalinių objektų sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)")
            .apribojimas.AddapribojimasRow(51, "151", "Biosferos rezervatų buferinės apsaugos zonos (V skyrius, dvidešimt šeštasis skirsnis)")
            .apribojimas.AddapribojimasRow(52, "152", "Dirvožemio apsauga žemės ūkio paskirties žemės sklypuose (VI skyrius, keturioliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(53, "153", "Valstybinių parkų ar valstybinių draustinių buferinės apsaugos zonos (V skyrius, dvidešimt ketvirtasis skirsnis)")
            .apribojimas.AddapribojimasRow(54, "154", "Valstybės sienos apsaugos objektų ir įrenginių apsaugos zonos (X skyrius, trečiasis skirsnis)")
            .apribojimas.AddapribojimasRow(55, "155", "Radiolokatorių apsaugos zonos (VII skyrius, ketvirtasis skirsnis)")
            .apribojimas.AddapribojimasRow(56, "156", "Krašto apsaugos objektų apsaugos zonos (X skyrius, pirmasis skirsnis)")
            .apribojimas.AddapribojimasRow(57, "157", "Kultūriniai rezervatai (rezervatai-muziejai) (V skyrius, ketvirtasis skirsnis)")
            .apribojimas.AddapribojimasRow(58, "158", "Gamtiniai rezervatai (V skyrius, penktasis skirsnis)")
            .apribojimas.AddapribojimasRow(59, "159", "Akvakultūros tvenkinių apsaugos zonos (VI skyrius, pirmasis skirsnis)")
            .apribojimas.AddapribojimasRow(60, "160", "Genetiniai draustiniai (V skyrius, devynioliktasis skirsnis)")
            .apribojimas.AddapribojimasRow(61, "161", "Talasologiniai draustiniai (V skyrius, dvidešimt pirmasis skirsnis)")
            .apribojimas.AddapribojimasRow(62, "162", "Valstybės saugumo departamento saugomų objektų apsaugos zonos (IX skyrius, antrasis skirsnis)")
            .apribojimas.AddapribojimasRow(63, "163", "Paviršinių vandens telkinių apsaugos zonos (VI skyrius, septintasis skirsnis)")
            .apribojimas.AddapribojimasRow(64, "164", "Paviršinių vandens telkinių pakrantės apsaugos juostos (VI skyrius, aštuntasis skirsnis)")
            .apribojimas.AddapribojimasRow(65, "165", "Aerodromo apsaugos zonos (III skyrius, pirmasis skirsnis)")
            .apribojimas.AddapribojimasRow(66, "166", "Aerodromo triukšmo apsauginės zonos (IV skyrius, antrasis skirsnis)")
            .apribojimas.AddapribojimasRow(67, "167", "Nuolatinių juodligės židinių apsauginės zonos (IV skyrius, trečiasis skirsnis)")
            .apribojimas.AddapribojimasRow(68, "168", "Potvynių grėsmės teritorijos (VI skyrius, dešimtasis skirsnis)")
            .apribojimas.AddapribojimasRow(69, "169", "Vadovybės apsaugos departamento saugomų objektų apsaugos zonos (IX skyrius, pirmasis skirsnis)")
            ' This is the 70th and last row. A new entry keeps the id-to-code pattern by taking id
            ' 71 with code "171".
            .apribojimas.AddapribojimasRow(70, "170", "Teritorijos, kuriose, atsižvelgiant į nacionalinio saugumo reikalavimus, taikomi statybos apribojimai (X skyrius, antrasis skirsnis)")
        End With
    End Sub

End Class
End Namespace
