' Rebuilds the in-memory classifier lookup table of the form's typed dataset as a fixed list of
' code groups. The single method can first point the table adapter at another database, then loads
' the stored rows, marks every loaded row for deletion and appends 202 hard-coded rows in 13
' groups. Each row carries a running number, a group key, a Lithuanian label and a short code. The
' method never writes back to the database, so the dataset is left holding the pending deletions
' and additions. They reach the database only when the adapter's Update is called elsewhere.
Namespace ZKADA
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the table's contents in three steps that must stay in this order: fill, delete,
    ''' add. Adding before the delete loop would mark the new rows for deletion as well. Filling
    ''' after the adds would mix stored rows back in. constr must not be Nothing, because its Length
    ''' is read before anything else. Reading Length on Nothing throws a NullReferenceException. Any
    ''' error raised by Fill leaves the table as the adapter left it, and no rows are added.
    ''' </summary>
    Private Sub ZPDRIS_klasifikatoriai_TableUpdate(ByVal constr As String)
        ' An empty string keeps whatever connection string the adapter already has. Any other
        ' value replaces it before Fill, so the rows that are loaded and later replaced come from
        ' that database.
        If constr.Length > 0 Then ZPDRIS_klasifikatoriaiTableAdapter.Connection.ConnectionString = constr

        ' Loading the stored rows first gives the loop below something to mark. A later Update can
        ' then remove those rows from the database before the fresh set is inserted.
        ZPDRIS_klasifikatoriaiTableAdapter.Fill(Me.ZKada_DbDataSet.ZPDRIS_klasifikatoriai)
        ' The loop variable's type is inferred from the typed table, so each item is a strongly
        ' typed classifier row.
        For Each zpdris_klasifikatoriai_row In ZKada_DbDataSet.ZPDRIS_klasifikatoriai
            ' Delete on a row that came from the database marks it Deleted instead of dropping it.
            ' The row stays in the table with its original values until the changes are accepted
            ' or saved. That way the adapter can still issue a delete for it.
            zpdris_klasifikatoriai_row.Delete()
        Next

        'Sudarymo pagrindas
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(1, "PL_PORUSIS", "Žemės konsolidacijos projektas", "zk")
        ' Each Add call builds a new row from the four arguments in column order and appends it in
        ' the Added state: a running number, a group key, a display label and a code. Across all
        ' groups the running number goes from 1 to 202 with no gaps or repeats. In this first
        ' group of five the codes are short lowercase words rather than letters or digits.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(2, "PL_PORUSIS", "Žemės sklypų formavimo ir pertvarkymo projektas", "zsf")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(3, "PL_PORUSIS", "Kaimo plėtros žemėtvarkos projektas", "zemetv")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(4, "PL_PORUSIS", "Žemės paėmimo visuomenės poreikiams projektas", "zpvp")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(5, "PL_PORUSIS", "Žemėtvarkos schema", "spec")

        'Objekto statusas
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(6, "OBJ_STATUS", "Esamas", "E")
        ' Object status uses one-letter codes: E for existing, P for projected and N for being
        ' removed. The same letters are reused as codes in other groups below. A lookup must
        ' therefore match on the group key together with the code, never on the code alone.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(7, "OBJ_STATUS", "Projektuojamas", "P")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(8, "OBJ_STATUS", "Naikinamas", "N")

        'Valdymo forma
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(9, "VFORMA", "Turto patikėjimo teisė", "1")
        ' Management-form codes are the digits "1" to "5" stored as strings. Compare them as text:
        ' the measurement-type group below also uses "1" and "2", and only the group key tells
        ' them apart.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(10, "VFORMA", "Įkeitimas", "2")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(11, "VFORMA", "Hipoteka", "3")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(12, "VFORMA", "Panauda", "4")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(13, "VFORMA", "Nuoma", "5")

        'Nuosavybės forma
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(14, "NFORMA", "Valstybė", "V")
        ' Ownership-form codes show why the group key matters. Code P gives "Privati nuosavybė"
        ' here but "Projektuojamas" under OBJ_STATUS. It gives yet another label under VISUOM and
        ' NAUD_BUD.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(15, "NFORMA", "Savivaldybė", "S")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(16, "NFORMA", "Privati nuosavybė", "P")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(17, "NFORMA", "Mišri – kelios nuosavybės formos", "M")

        'Naudojimo tipas
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(18, "NAUD_TIP", "Miškai ir miškinga teritorija", "MI")
        ' The land-use type group holds 19 rows, numbered 18 to 36. Its codes are uppercase letter
        ' pairs, with one exception further down.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(19, "NAUD_TIP", "Žemės ūkio ir specializuotų ūkių teritorija", "ZU")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(20, "NAUD_TIP", "Rekreacinio naudojimo žemės ūkio teritorija", "ZR")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(21, "NAUD_TIP", "Sodininkų bendrijų teritorija", "ZS")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(22, "NAUD_TIP", "Vienbučių ir dvibučių gyvenamųjų pastatų teritorija", "GV")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(23, "NAUD_TIP", "Gyvenamoji teritorija", "GG")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(24, "NAUD_TIP", "Mišri gyvenamoji teritorija", "GM")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(25, "NAUD_TIP", "Mišri centro teritorija", "GC")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(26, "NAUD_TIP", "Socialinės infrastruktūros teritorija", "SI")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(27, "NAUD_TIP", "Specializuotų kompleksų teritorija", "SK")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(28, "NAUD_TIP", "Paslaugų teritorija", "PA")
        ' PER is the only three-letter code in this group, so code length is not fixed even within
        ' one group. Any field or parser that assumes two characters would cut it short.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(29, "NAUD_TIP", "Pramonės ir sandėliavimo teritorija", "PER")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(30, "NAUD_TIP", "Inžinerinės infrastruktūros teritorija", "TI")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(31, "NAUD_TIP", "Inžinerinės infrastruktūros koridorius", "TK")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(32, "NAUD_TIP", "Bendro naudojimo erdvių, želdynų teritorija", "BZ")
        ' The label "Vandenys" appears again in the ZNAUDM group with the code hd0. A label alone
        ' therefore does not identify a row.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(33, "NAUD_TIP", "Vandenys", "VA")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(34, "NAUD_TIP", "Aikštė", "AI")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(35, "NAUD_TIP", "Vandenvietė", "VV")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(36, "NAUD_TIP", "Naudingųjų iškasenų teritorija", "NI")

        'Žemės naudmenų rūšis ZNaudm
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(37, "ZNAUDM", "Ariama žemė", "sd11")
        ' Land-cover codes are opaque mixes of lowercase letters and digits kept exactly as
        ' written. This group has 12 rows, numbered 37 to 48.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(38, "ZNAUDM", "Sodas", "ms41")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(39, "ZNAUDM", "Pievos ir natūralios ganyklos", "sd14")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(40, "ZNAUDM", "Miškas", "ms0")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(41, "ZNAUDM", "Medžių ir krūmų želdiniai", "mk1")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(42, "ZNAUDM", "Keliai", "gt0")
        ' gt0s differs from gt0 on the row above only by its final letter. A prefix or starts-with
        ' match on gt0 would catch both rows.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(43, "ZNAUDM", "Servitutiniai keliai", "gt0s")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(44, "ZNAUDM", "Užstatyta teritorija", "pu0")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(45, "ZNAUDM", "Vandenys", "hd0")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(46, "ZNAUDM", "Pelkės", "pl")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(47, "ZNAUDM", "Pažeista žemė", "pa")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(48, "ZNAUDM", "Nenaudojama žemė", "kt")

        'Visuomenės poreikiams
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(49, "VISUOM", "Paimamas", "T")
        ' Public-needs codes are T, N, L and P. T and N are also the yes/no codes in the next
        ' group, which again requires the group key in any lookup.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(50, "VISUOM", "Nepaimamas", "N")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(51, "VISUOM", "Projektuojamas lygiavertis", "L")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(52, "VISUOM", "Padalinamas", "P")

        'Taip/NE
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(53, "TAIP_NE", "Taip", "T")
        ' Only two answers exist. A code other than T or N finds no row in this group, and the
        ' shown code adds no third entry for an unknown answer.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(54, "TAIP_NE", "Ne", "N")

        '1 - geodeziškai išmatuotas; 2 - preliminariai išmatuotas
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(55, "MATA_TIP", "Geodeziškai išmatuotas", "1")
        ' The measurement type is only a code here. As with management form, "1" and "2" are
        ' strings that clash with VFORMA unless the group is checked.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(56, "MATA_TIP", "Preliminariai išmatuotas", "2")

        'Pagrindinė sklypo naudojimo paskirtis
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(57, "PAGR_PASK", "Žemės ūkio paskirties žemė", "Z")
        ' The main-purpose group has five rows. Four codes are single letters and the last is KT,
        ' two letters. This row's label contains a double space between its first two words,
        ' stored exactly as written.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(58, "PAGR_PASK", "Miškų  ūkio paskirties žemė", "M")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(59, "PAGR_PASK", "Konservacinės paskirties žemė", "C")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(60, "PAGR_PASK", "Vandens ūkio paskirties žemė", "H")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(61, "PAGR_PASK", "Kitos paskirties žemė", "KT")

        'Naudojimo būdas NaudBud
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(62, "NAUD_BUD", "Mėgėjų sodo žemės sklypai", "Z1")
        ' Row order and code order differ in the use-method group. Running numbers 62, 63 and 64
        ' carry codes Z1, Z5 and Z2. Sorting by the running number keeps this listed order.
        ' Sorting by code would move Z5 after Z4.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(63, "NAUD_BUD", "Sodininkų bendrijų bendrojo naudojimo žemės sklypai", "Z5")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(64, "NAUD_BUD", "Specializuotų sodininkystės, gėlininkystės, šiltnamių, medelynų ir kitų specializuotų ūkių žemės sklypai", "Z2")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(65, "NAUD_BUD", "Rekreacinio naudojimo žemės sklypai ", "Z3")
        ' This label and the one above end with a trailing space that is stored as part of the
        ' text. An exact comparison against the label without that space will not match.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(66, "NAUD_BUD", "Kiti žemės ūkio paskirties žemės sklypai ", "Z4")
        ' The forest use methods take codes M1 to M4, and the water bodies after them take H1 to
        ' H4. Letter and digit pairs like these sit beside single-letter codes such as V, P and K
        ' in the same group.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(67, "NAUD_BUD", "Ekosistemų apsaugos miškų sklypai", "M1")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(68, "NAUD_BUD", "Rekreacinių miškų sklypai", "M2")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(69, "NAUD_BUD", "Apsauginių miškų sklypai", "M3")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(70, "NAUD_BUD", "Ūkinių miškų sklypai", "M4")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(71, "NAUD_BUD", "Ūkinei veiklai naudojami vandens telkiniai", "H1")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(72, "NAUD_BUD", "Rekreaciniai vandens telkiniai", "H2")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(73, "NAUD_BUD", "Ekosistemas saugantys vandens telkiniai", "H3")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(74, "NAUD_BUD", "Bendrojo naudojimo vandens telkiniai", "H4")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(75, "NAUD_BUD", "Gamtinių rezervatų žemės sklypai", "C1")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(76, "NAUD_BUD", "Kultūros paveldo objektų žemės sklypai", "C2")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(77, "NAUD_BUD", "Vienbučių ir dvibučių gyvenamųjų pastatų teritorijos", "G1")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(78, "NAUD_BUD", "Daugiabučių gyvenamųjų pastatų ir bendrabučių teritorijos", "G2")
        ' V here clashes with the state-ownership code in NFORMA. Single-letter codes in this
        ' group overlap several earlier groups.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(79, "NAUD_BUD", "Visuomeninės paskirties teritorijos", "V")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(80, "NAUD_BUD", "Pramonės ir sandėliavimo objektų teritorijos", "P")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(81, "NAUD_BUD", "Komercinės paskirties objektų teritorijos", "K")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(82, "NAUD_BUD", "Susisiekimo ir inžinerinių komunikacijų aptarnavimo objektų teritorijos", "I1")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(83, "NAUD_BUD", "Susisiekimo ir inžinerinių tinklų koridorių teritorijos", "I2")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(84, "NAUD_BUD", "Rekreacinės teritorijos", "R")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(85, "NAUD_BUD", "Bendrojo naudojimo (miestų, miestelių ir kaimų ar savivaldybių bendrojo naudojimo) teritorijos", "B")
        ' N is also a code in OBJ_STATUS, VISUOM and TAIP_NE, so this row needs its NAUD_BUD group
        ' key to be found.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(86, "NAUD_BUD", "Naudingųjų iškasenų teritorijos", "N")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(87, "NAUD_BUD", "Teritorijos krašto apsaugos tikslams", "A1")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(88, "NAUD_BUD", "Atliekų saugojimo, rūšiavimo ir utilizavimo (sąvartynai) teritorijos", "S")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(89, "NAUD_BUD", "Teritorijos valstybės sienos apsaugos tikslams", "A2")
        ' This row closes the use-method group at running number 90, which makes 29 rows. Its code
        ' E also appears under OBJ_STATUS.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(90, "NAUD_BUD", "Atskirųjų želdynų teritorijos", "E")


        'SZNS
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(91, "SZNS", "Elektroninių ryšių tinklų elektroninių ryšių infrastruktūros apsaugos zonos (III skyrius, vienuoliktasis skirsnis)", "101")
        ' The special land-use-conditions group has 71 rows. Every code is the running number plus
        ' 10, written as a string: row 91 has "101", row 92 has "102" and row 161 has "171". Each
        ' label ends with a chapter and section reference in parentheses. Code order does not
        ' follow that chapter order.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(92, "SZNS", "Kelių apsaugos zonos (III skyrius, antrasis skirsnis)", "102")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(93, "SZNS", "Geležinkelio kelių ir jų įrenginių, geležinkelio želdinių apsaugos zonos (III skyrius, trečiasis skirsnis)", "103")
        ' The codes from "102" to "117" in this group also appear as codes in the SERV_TIPAS group
        ' below. For example, "105" is a sanitary protection zone here but a building servitude
        ' there.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(94, "SZNS", "Klaipėdos valstybinio jūrų uosto rezervinės teritorijos (VIII skyrius)", "104")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(95, "SZNS", "Branduolinės energetikos objektų sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)", "105")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(96, "SZNS", "Elektros tinklų apsaugos zonos (III skyrius, ketvirtasis skirsnis)", "106")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(97, "SZNS", "Magistralinių dujotiekių ir naftotiekių (produktotiekių) apsaugos zonos (III skyrius, penktasis skirsnis)", "107")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(98, "SZNS", "Naftos ir naftos produktų įrenginių apsaugos zonos (III skyrius, aštuntasis skirsnis)", "108")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(99, "SZNS", "Skirstomųjų dujotiekių apsaugos zonos (III skyrius, šeštasis skirsnis)", "109")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(100, "SZNS", "Suskystintų naftos dujų įrenginių apsaugos zonos (III skyrius, devintasis skirsnis)", "110")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(101, "SZNS", "Kultūriniai draustiniai (V skyrius, septintasis skirsnis)", "111")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(102, "SZNS", "Biosferos rezervatai (V skyrius, dvidešimt penktasis skirsnis)", "112")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(103, "SZNS", "Biosferos poligonai (V skyrius, dvidešimt septintasis skirsnis)", "113")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(104, "SZNS", "Gamybinių objektų sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)", "114")
        ' Labels in this group run much longer than in the others. Only the code gives a short,
        ' stable key for any lookup.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(105, "SZNS", "Pastatų, kuriuose laikomi ūkiniai gyvūnai, su esančiais prie jų mėšlo ir srutų kaupimo įrenginiais arba be jų, sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)", "115")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(106, "SZNS", "Pajūrio juosta (VI skyrius, penktasis skirsnis)", "116")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(107, "SZNS", "Gruntinių geodezinių ženklų apsaugos zonos (VII skyrius, šeštasis skirsnis)", "117")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(108, "SZNS", "Meteorologinių stebėjimų aikštelių apsaugos zonos (VII skyrius, antrasis skirsnis)", "118")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(109, "SZNS", "Kultūros paveldo objektų ir vietovių teritorijos, jų apsaugos zonos (V skyrius, pirmasis skirsnis)", "119")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(110, "SZNS", "Požeminio vandens vandenviečių apsaugos zonos (VI skyrius, vienuoliktasis skirsnis)", "120")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(111, "SZNS", "Melioruotos žemės ir melioracijos statinių apsaugos zonos (VI skyrius, antrasis skirsnis)", "121")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(112, "SZNS", "Vandens matavimo stočių apsaugos zonos (VII skyrius, penktasis skirsnis)", "122")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(113, "SZNS", "Žemės gelmių išteklių telkiniai (VI skyrius, tryliktasis skirsnis)", "123")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(114, "SZNS", "Šiaurės Lietuvos karstinis regionas (VI skyrius, dvyliktasis skirsnis)", "124")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(115, "SZNS", "Molėtų astronomijos observatorijos apsaugos zona (VII skyrius, pirmasis skirsnis)", "125")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(116, "SZNS", "Miško žemė (VI skyrius, trečiasis skirsnis)", "126")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(117, "SZNS", "Gamtos paveldo objektų teritorijos (V skyrius, antrasis skirsnis)", "127")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(118, "SZNS", "Paviršiniai vandens telkiniai (VI skyrius, šeštasis skirsnis)", "128")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(119, "SZNS", "Meteorologinių radiolokatorių apsaugos zonos (VII skyrius, trečiasis skirsnis)", "129")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(120, "SZNS", "Pelkės ir šaltinynai (VI skyrius, devintasis skirsnis)", "130")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(121, "SZNS", "Natūralios pievos bei ganyklos (VI skyrius, ketvirtasis skirsnis)", "131")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(122, "SZNS", "Gamtiniai ir kompleksiniai draustiniai (V skyrius, aštuntasis skirsnis)", "132")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(123, "SZNS", "Teriologiniai, herpetologiniai, entomologiniai draustiniai (V skyrius, septynioliktasis skirsnis)", "133")
        ' A string code sorts by text, not by number. Here that is harmless because every code in
        ' the group has three digits. A group that mixed lengths would sort differently.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(124, "SZNS", "Valstybiniai parkai (V skyrius, dvidešimt trečiasis skirsnis)", "134")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(125, "SZNS", "Kraštovaizdžio draustiniai (V skyrius, dvidešimt antrasis skirsnis)", "135")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(126, "SZNS", "Geologiniai draustiniai (V skyrius, devintasis skirsnis)", "136")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(127, "SZNS", "Geomorfologiniai draustiniai (V skyrius, dešimtasis skirsnis)", "137")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(128, "SZNS", "Telmologiniai draustiniai (V skyrius, dvidešimtasis skirsnis)", "138")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(129, "SZNS", "Hidrografiniai draustiniai (V skyrius, vienuoliktasis skirsnis)", "139")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(130, "SZNS", "Pedologiniai draustiniai (V skyrius, dvyliktasis skirsnis)", "140")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(131, "SZNS", "Botaniniai draustiniai (V skyrius, tryliktasis skirsnis)", "141")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(132, "SZNS", "Zoologiniai draustiniai (V skyrius, keturioliktasis skirsnis)", "142")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(133, "SZNS", "Ornitologiniai draustiniai (V skyrius, šešioliktasis skirsnis)", "143")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(134, "SZNS", "Ichtiologiniai draustiniai (V skyrius, penkioliktasis skirsnis)", "144")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(135, "SZNS", "Botaniniai-zoologiniai draustiniai (V skyrius, aštuonioliktasis skirsnis)", "145")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(136, "SZNS", "Valstybinių gamtinių rezervatų buferinės apsaugos zonos (V skyrius, šeštasis skirsnis)", "146")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(137, "SZNS", "Gamtos paveldo objektų buferinės apsaugos zonos (V skyrius, trečiasis skirsnis)", "147")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(138, "SZNS", "Šilumos perdavimo tinklų apsaugos zonos (III skyrius, dvyliktasis skirsnis)", "148")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(139, "SZNS", "Vandens tiekimo ir nuotekų, paviršinių nuotekų tvarkymo infrastruktūros apsaugos zonos (III skyrius, dešimtasis skirsnis)", "149")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(140, "SZNS", "Komunalinių objektų sanitarinės apsaugos zonos (IV skyrius, pirmasis skirsnis)", "150")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(141, "SZNS", "Biosferos rezervatų buferinės apsaugos zonos (V skyrius, dvidešimt šeštasis skirsnis)", "151")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(142, "SZNS", "Dirvožemio apsauga žemės ūkio paskirties žemės sklypuose (VI skyrius, keturioliktasis skirsnis)", "152")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(143, "SZNS", "Valstybinių parkų ar valstybinių draustinių buferinės apsaugos zonos (V skyrius, dvidešimt ketvirtasis skirsnis)", "153")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(144, "SZNS", "Valstybės sienos apsaugos objektų ir įrenginių apsaugos zonos (X skyrius, trečiasis skirsnis)", "154")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(145, "SZNS", "Radiolokatorių apsaugos zonos (VII skyrius, ketvirtasis skirsnis)", "155")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(146, "SZNS", "Krašto apsaugos objektų apsaugos zonos (X skyrius, pirmasis skirsnis)", "156")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(147, "SZNS", "Kultūriniai rezervatai (rezervatai-muziejai) (V skyrius, ketvirtasis skirsnis)", "157")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(148, "SZNS", "Gamtiniai rezervatai (V skyrius, penktasis skirsnis)", "158")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(149, "SZNS", "Akvakultūros tvenkinių apsaugos zonos (VI skyrius, pirmasis skirsnis)", "159")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(150, "SZNS", "Genetiniai draustiniai (V skyrius, devynioliktasis skirsnis)", "160")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(151, "SZNS", "Talasologiniai draustiniai (V skyrius, dvidešimt pirmasis skirsnis)", "161")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(152, "SZNS", "Valstybės saugumo departamento saugomų objektų apsaugos zonos (IX skyrius, antrasis skirsnis)", "162")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(153, "SZNS", "Paviršinių vandens telkinių apsaugos zonos (VI skyrius, septintasis skirsnis)", "163")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(154, "SZNS", "Paviršinių vandens telkinių pakrantės apsaugos juostos (VI skyrius, aštuntasis skirsnis)", "164")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(155, "SZNS", "Aerodromo apsaugos zonos (III skyrius, pirmasis skirsnis)", "165")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(156, "SZNS", "Aerodromo triukšmo apsauginės zonos (IV skyrius, antrasis skirsnis)", "166")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(157, "SZNS", "Nuolatinių juodligės židinių apsauginės zonos (IV skyrius, trečiasis skirsnis)", "167")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(158, "SZNS", "Potvynių grėsmės teritorijos (VI skyrius, dešimtasis skirsnis)", "168")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(159, "SZNS", "Vadovybės apsaugos departamento saugomų objektų apsaugos zonos (IX skyrius, pirmasis skirsnis)", "169")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(160, "SZNS", "Teritorijos, kuriose, atsižvelgiant į nacionalinio saugumo reikalavimus, taikomi statybos apribojimai (X skyrius, antrasis skirsnis)", "170")
        ' This is the last special-conditions row, running number 161 with code "171". The
        ' servitude group continues the running numbers at 162.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(161, "SZNS", "Magistralinių dujotiekių vietovės klasių teritorija (III skyrius, septintasis skirsnis)", "171")


        '7.12.	SERV_TIPAS - Servituto tipas
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(162, "SERV_TIPAS", "Servitutas - teisė statinių savininkui naudotis žemės sklypu", "7")

        ' The first servitude row stands alone with code "7". This row and the next form a pair
        ' for other servitudes. Code "91" marks the dominant side and "92" the servient side, as
        ' the labels' closing words say.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(163, "SERV_TIPAS", "Kiti servitutai (viešpataujantis)", "91")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(164, "SERV_TIPAS", "Kiti servitutai (tarnaujantis)", "92")

        ' Dominant-side servitudes take codes from "102" upward. Each has a servient twin whose
        ' code is 100 higher and whose running number is 15 higher. For example, running number
        ' 165 with code "102" pairs with running number 180 with code "202".
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(165, "SERV_TIPAS", "Kelio servitutas - teisė naudotis pėsčiųjų taku (viešpataujantis)", "102")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(166, "SERV_TIPAS", "Kelio servitutas - teisė važiuoti transporto priemonėmis (viešpataujantis)", "103")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(167, "SERV_TIPAS", "Kelio servitutas - teisė varyti galvijus (viešpataujantis)", "104")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(168, "SERV_TIPAS", "Statinių servitutas (viešpataujantis)", "105")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(169, "SERV_TIPAS", "Servitutas - teisė tiesti požemines, antžemines komunikacijas (viešpataujantis)", "106")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(170, "SERV_TIPAS", "Servitutas - teisė aptarnauti požemines, antžemines komunikacijas (viešpataujantis)", "107")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(171, "SERV_TIPAS", "Servitutas - teisė naudoti požemines, antžemines komunikacijas (viešpataujantis)", "108")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(172, "SERV_TIPAS", "Servitutas - teisė lankyti saugomus kraštovaizdžių kompleksus, rekreacines teritorijas bei objektus (viešpataujantis)", "109")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(173, "SERV_TIPAS", "Servitutas - teisė lankyti saugomus kraštovaizdžių kompleksus bei objektus (viešpataujantis)", "110")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(174, "SERV_TIPAS", "Servitutas - teisė lankyti rekreacines teritorijas bei objektus (viešpataujantis)", "111")
        ' After code "112" the next code is "114". No row in this group has code "113", so codes
        ' cannot be computed by counting rows.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(175, "SERV_TIPAS", "Servitutas - teisė ribotai naudotis žemės sklypo dalimi kitais tikslais (visuomenės poreikiams, viešpataujantis)", "112")
        ' Codes "114" to "117" combine the single road rights listed above, such as vehicles,
        ' footpath and cattle, into one code each. These are not stored as several rows.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(176, "SERV_TIPAS", "Kelio servitutas - teisė važiuoti transporto priemonėmis, naudotis pėsčiųjų taku, varyti galvijus (viešpataujantis)", "114")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(177, "SERV_TIPAS", "Kelio servitutas - teisė važiuoti transporto priemonėmis, naudotis pėsčiųjų taku (viešpataujantis)", "115")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(178, "SERV_TIPAS", "Kelio servitutas - teisė naudotis pėsčiųjų taku, varyti galvijus (viešpataujantis)", "116")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(179, "SERV_TIPAS", "Kelio servitutas - teisė važiuoti transporto priemonėmis, varyti galvijus (viešpataujantis)", "117")

        ' The servient block repeats the dominant block in the same order with codes "202" to
        ' "217". In the same way it has no code "213".
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(180, "SERV_TIPAS", "Kelio servitutas - teisė naudotis pėsčiųjų taku (tarnaujantis)", "202")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(181, "SERV_TIPAS", "Kelio servitutas - teisė važiuoti transporto priemonėmis (tarnaujantis)", "203")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(182, "SERV_TIPAS", "Kelio servitutas - teisė varyti galvijus (tarnaujantis)", "204")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(183, "SERV_TIPAS", "Statinių servitutas (tarnaujantis)", "205")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(184, "SERV_TIPAS", "Servitutas - teisė tiesti požemines, antžemines komunikacijas (tarnaujantis)", "206")
        ' This label ends with "(tarnaujantis daiktas)" where its neighbours end with
        ' "(tarnaujantis)". Any code that reads the side from the label text has to allow for both
        ' endings.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(185, "SERV_TIPAS", "Servitutas - teisė aptarnauti požemines, antžemines komunikacijas (tarnaujantis daiktas)", "207")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(186, "SERV_TIPAS", "Servitutas - teisė naudoti požemines, antžemines komunikacijas (tarnaujantis)", "208")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(187, "SERV_TIPAS", "Servitutas - teisė lankyti saugomus kraštovaizdžių kompleksus, rekreacines teritorijas bei objektus (tarnaujantis)", "209")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(188, "SERV_TIPAS", "Servitutas - teisė lankyti saugomus kraštovaizdžių kompleksus bei objektus (tarnaujantis)", "210")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(189, "SERV_TIPAS", "Servitutas - teisė lankyti rekreacines teritorijas bei objektus (tarnaujantis)", "211")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(190, "SERV_TIPAS", "Servitutas - teisė ribotai naudotis sklypo dalimi kitais tikslais (visuomenės poreikiams, tarnaujantis)", "212")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(191, "SERV_TIPAS", "Kelio servitutas - teisė važiuoti transporto priemonėmis, naudotis pėsčiųjų taku, varyti galvijus (tarnaujantis)", "214")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(192, "SERV_TIPAS", "Kelio servitutas - teisė važiuoti transporto priemonėmis, naudotis pėsčiųjų taku (tarnaujantis)", "215")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(193, "SERV_TIPAS", "Kelio servitutas - teisė naudotis pėsčiųjų taku, varyti galvijus (tarnaujantis)", "216")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(194, "SERV_TIPAS", "Kelio servitutas - teisė važiuoti transporto priemonėmis, varyti galvijus (tarnaujantis)", "217")

        ' Codes "218" to "221" are dominant-side rows even though they start with 2. The first
        ' digit therefore does not tell the side: code "219" is dominant while code "207" is
        ' servient.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(195, "SERV_TIPAS", "Servitutas - teisė tiesti, aptarnauti, naudoti požemines, antžemines komunikacijas (viešpataujantis)", "218")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(196, "SERV_TIPAS", "Servitutas - teisė tiesti, aptarnauti požemines, antžemines komunikacijas (viešpataujantis)", "219")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(197, "SERV_TIPAS", "Servitutas - teisė tiesti, naudoti požemines, antžemines komunikacijas (viešpataujantis)", "220")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(198, "SERV_TIPAS", "Servitutas - teisė aptarnauti, naudoti požemines, antžemines komunikacijas (viešpataujantis)", "221")
        ' Codes "222" to "225" are the servient twins of "218" to "221". Here both the code and
        ' the running number are 4 higher, unlike the offsets of 100 and 15 used above.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(199, "SERV_TIPAS", "Servitutas - teisė tiesti, aptarnauti, naudoti požemines, antžemines komunikacijas (tarnaujantis)", "222")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(200, "SERV_TIPAS", "Servitutas - teisė tiesti, aptarnauti požemines, antžemines komunikacijas (tarnaujantis)", "223")
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(201, "SERV_TIPAS", "Servitutas - teisė tiesti, naudoti požemines, antžemines komunikacijas (tarnaujantis)", "224")
        ' After this last row, with running number 202, the table holds the Deleted originals and
        ' 202 Added rows. Nothing in this method accepts or saves those changes.
        ZKada_DbDataSet.ZPDRIS_klasifikatoriai.AddZPDRIS_klasifikatoriaiRow(202, "SERV_TIPAS", "Servitutas - teisė aptarnauti, naudoti požemines, antžemines komunikacijas (tarnaujantis)", "225")

    End Sub


End Class
End Namespace
