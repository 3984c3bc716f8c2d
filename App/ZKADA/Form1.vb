' Rebuilds the ZPDRIS_sluoksniai table in ZKada_DbDataSet as a fixed catalogue of 87 map layers,
' grouped by the plan category passed as the second argument of each added row. The one method
' first tries to Fill the table through ZPDRIS_sluoksniaiTableAdapter. If that throws, it runs an
' ALTER TABLE batch over a separate SqlConnection and then fills again. Only after a Fill succeeds
' does it mark every loaded row deleted and append the hard-coded rows. Both paths share the
' adapter's connection string, so it is set or read before any database work starts.
Imports System.Data.SqlClient

Namespace ZKADA
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A non-empty constr points the adapter at that database, and an empty one keeps whatever
    ''' string the adapter already holds. A Nothing constr throws at the Length check inside the
    ''' Try, and the method handles that like a failed Fill. There is no return value. The result is
    ''' the contents of ZKada_DbDataSet.ZPDRIS_sluoksniai and, on the repair path, the altered table
    ''' in the database.
    ''' </summary>
    Private Sub Atnaujinti_ZPDRIS_sluoksniai_Lentele(ByVal constr As String)
        ' Stays True only when the first Fill completes without an exception. The Catch below
        ' turns it False, and that is the only trigger for the ALTER batch.
        Dim nera_lentele As Boolean = True
        Try
            If constr.Length > 0 Then
                ' Set before the Fill so the load reads from the requested database. The refill
                ' further down then targets the same database.
                Me.ZPDRIS_sluoksniaiTableAdapter.Connection.ConnectionString = constr
            Else
                ' Copying the adapter's string back into constr gives the repair path its own
                ' connection string for a new SqlConnection, even when the caller passed an empty
                ' one.
                constr = Me.ZPDRIS_sluoksniaiTableAdapter.Connection.ConnectionString
            End If
            'reikia-patikrinti ar yra lentele ZPDRIS_sluoksniai:
            Me.ZPDRIS_sluoksniaiTableAdapter.Fill(Me.ZKada_DbDataSet.ZPDRIS_sluoksniai)
        Catch
            ' The bare Catch takes every exception type and keeps none of them. A missing column,
            ' a missing table, an unreachable server and a Nothing constr therefore all lead to
            ' the same ALTER attempt.
            nera_lentele = False
        End Try
        ' Becomes True only when the ALTER batch or the second Fill throws. It is the single
        ' condition that stops the catalogue from being cleared and rebuilt below.
        Dim kl As Boolean = False
        If nera_lentele = False Then
            ' Two statements go out as one batch. The first adds Anotacijos_laukas as
            ' NVARCHAR(10), and the second redefines Pavadinimas as NVARCHAR(20). If the table
            ' itself is absent, SQL Server rejects both statements, and if Anotacijos_laukas
            ' already exists the ADD is rejected. In either case ExecuteNonQuery throws and the
            ' Catch below shows the error. So this path only completes on a database where the
            ' table exists but lacks that column.
            Dim qr7 As String = "ALTER TABLE [dbo].[ZPDRIS_sluoksniai] ADD Anotacijos_laukas NVARCHAR (10);ALTER TABLE [dbo].[ZPDRIS_sluoksniai] ALTER COLUMN Pavadinimas NVARCHAR (20)"
            Try
                ' The DDL runs on its own connection rather than the adapter's. The nested Using
                ' blocks close and dispose the command and connection before the adapter is used
                ' again, including when ExecuteNonQuery throws.
                Using con7 As SqlConnection = New SqlConnection(constr)
                    con7.Open()
                    Using cmd7 As SqlCommand = New SqlCommand(qr7, con7)
                        cmd7.CommandType = CommandType.Text
                        ' The affected-row count that ExecuteNonQuery returns is ignored. Only
                        ' whether it throws matters, because an exception skips the refill and
                        ' sets kl.
                        cmd7.ExecuteNonQuery()
                    End Using
                End Using
                ' Re-points the adapter at the database the ALTER batch just changed, then loads
                ' again. If this second Fill throws, the same Catch handles it as a failed ALTER,
                ' and the catalogue is left alone.
                Me.ZPDRIS_sluoksniaiTableAdapter.Connection.ConnectionString = constr
                Me.ZPDRIS_sluoksniaiTableAdapter.Fill(Me.ZKada_DbDataSet.ZPDRIS_sluoksniai)
            Catch ex As Exception
                ' Chr(10) puts the exception message on its own line under the fixed Lithuanian
                ' heading. No exception escapes the method. The user sees the critical message
                ' box, and kl prevents the table from being cleared or reseeded.
                MsgBox("Įvyko klaida tikslinant arba užpildant 'ZPDRIS_sluoksniai' lentelę: " & Chr(10) & ex.Message, MsgBoxStyle.Critical, "Klaida")
                kl = True
            End Try
        End If
        ' Reached with kl False in two cases: the first Fill succeeded and the ALTER batch never
        ' ran, or the ALTER batch and the second Fill both succeeded.
        If kl = False Then
            ' Rows loaded by Fill are Unchanged under the default AcceptChangesDuringFill, so
            ' Delete only marks them Deleted and they stay in the collection. That keeps this For
            ' Each valid while it deletes. Nothing in this method writes the deletions, or the
            ' rows added below, back to the database. They remain pending changes in
            ' ZKada_DbDataSet.
            For Each row As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow In Me.ZKada_DbDataSet.ZPDRIS_sluoksniai
                row.Delete()
            Next
            'Pirma: PLANO_KAT 2 - Žemės ūkio žemės privačiai nuosavybei formuoti ir (ar) pertvarkyti suprojektavimas ir įregistravimas
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(1, 2, "Polygon", "zsf_riba", "Galiojimo ribos plotinis erdvinių objektų sluoksnis. Šios ribos įvedimo metu nepildomi jokie atributai. Jie užpildomi ŽPDRIS planavimo proceso metu pagal Specifikacijos 31 punkte nurodytą struktūrą.", "")
            ' Category 2 layer names share the zsf_ prefix, and the later blocks use zk_, zemetv_,
            ' zpvp_ and spec_. This row and the next are the only two in the whole catalogue whose
            ' last argument is SKL rather than NR or empty.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(2, 2, "Polygon", "zsf_sklyp", "Projekte pertvarkomų ir (ar) naujai formuojamų žemės sklypų plotinis erdvinių objektų sluoksnis, kurio pavadinimas – zsf_sklyp. Taip pat šiame sluoksnyje atvaizduojamas įsiterpęs valstybinės žemės plotas, kuris yra sujungiamas su besiribojančiu žemės sklypu (nurodomas žemės sklypo plotas, kartu su sujungtu įsiterpusiu valstybinės žemės plotu).", "SKL")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(3, 2, "Polygon", "zsf_sklyp0", "Tarpinis žemės sklypų plotinis erdvinių objektų sluoksnis. Sluoksnis skirtas atvaizduoti tarpinius rezultatus, t. y. kai Projekto rengimo metu yra atliekami keli Žemės sklypų formavimo ir pertvarkymo projektų rengimo taisyklių, patvirtintų Lietuvos Respublikos žemės ūkio ministro ir Lietuvos Respublikos aplinkos ministro 2004 m. spalio 4 d. įsakymu 3D-452/D1-513 'Dėl Žemės sklypų formavimo ir pertvarkymo projektų rengimo taisyklių patvirtinimo', 4 punkte nurodyti veiksmai ir kai projektuojamas įsiterpęs valstybinės žemės plotas, kuris teisės aktų nustatyta tvarka bus sujungiamas su besiribojančiu žemės sklypu.", "SKL")
            ' Categories 2, 1 and 4 each have a pair of turning-point layers. The point layer
            ' (…_pskl_t) passes NR, while the matching line layer (…_pskl_l) passes an empty last
            ' argument. Categories 3 and 5 have no such pair.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(4, 2, "Point", "zsf_pskl_t", "Pertvarkomų ir (ar) naujai formuojamų žemės sklypų ribų posūkio taškų koordinačių taškinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(5, 2, "Polyline", "zsf_pskl_l", "Pertvarkomų ir (ar) naujai formuojamų žemės sklypų linijų ilgių linijinis erdvinių objektų sluoksnis, kurio pavadinimas. Šis sluoksnis naudojamas pertvarkomų ir (ar) naujai formuojamų žemės sklypų kraštinių ilgių užrašams pateikti ir lentelei (eksplikacijai) suformuoti. Atributiniame lauke NUO_TSK ir IKI_TSK turi būti nurodyti posūkio taškų numeriai (NR), kurie pateikiami sluoksnyje – zsf_pskl_t.", "")
            ' Every dimension layer (…_matm), in categories 2, 1, 3 and 4, passes an empty last
            ' argument. So do the boundary row (…_riba) that opens each of the five blocks and
            ' every …_terit row. Empty values are not limited to these layers; zsf_znaudm and
            ' zk_szns pass one as well.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(6, 2, "Polyline", "zsf_matm", "Papildomas matmenų linijinis erdvinių objektų sluoksnis. Šis sluoksnis yra pagalbinis sluoksnis, neturintis atributinių duomenų lentelės, naudojamas nurodyti papildomus matmenis metrais, kurie automatiškai apskaičiuojami ir atvaizduojami.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(7, 2, "Polygon", "zsf_servit", "Projekte esamų, projektuojamų ir siūlomų naikinti servitutų plotinis erdvinių objektų sluoksnis. Servitutas pažymimas žemės sklypo teritorijoje ir jam suteikiamas numeris.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(8, 2, "Polygon", "zsf_szns", "Specialiųjų žemės naudojimo sąlygų (apribojimų) plotinis erdvinių objektų sluoksnis.", "NR")
            ' The …_terit description is repeated word for word in all five blocks, each time with
            ' an empty last argument. A change to that text has to be made in each block to keep
            ' the blocks consistent.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(9, 2, "Polygon", "zsf_terit", "Teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos. Šis plotinis erdvinių objektų sluoksnis pildomas, kai naujai nustatomos, tikslinamos ar naikinamos teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos. Šio plotinio erdvinių objektų sluoksnio atributiniai laukai pildomi vadovaujantis Teritorijų, kuriose taikomos specialiosios žemės naudojimo sąlygos, erdvinių duomenų rinkinio specifikacija, patvirtina aplinkos ministro įsakymu.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(10, 2, "Polygon", "zsf_msk_naik", "Plotų, kuriuose numatoma miško žemę paversti kitomis naudmenomis plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(11, 2, "Polygon", "zsf_skl", "Projekto teritorijoje esančių ir besiribojančių žemės sklypų ribos (įregistruotos Nekilnojamojo turto registre) bei besiribojančios laisvos žemės fondo teritorijos plotinis erdvinių objektų sluoksnis. Papildomai DPROJ atributiniame lauke pažymima, ar žemės sklypas įtrauktas į Projekto teritoriją (T), ar yra besiribojantis žemės sklypas (N).", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(12, 2, "Polygon", "zsf_znaudm", "Žemės naudmenų plotinis erdvinių objektų sluoksnis.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(13, 2, "Polygon", "zsf_reglam", "Reglamentinės zonos plotinis erdvinių objektų sluoksnis. Šis plotinis erdvinių objektų sluoksnis pildomas, kai Projektas laikytinas detaliojo plano koregavimu. Naudojamų simbolių spalvos nurodytos NAUD_TIP klasifikatoriuje. Simbolio parinkimui žemėlapyje naudojama pirma nurodyta NAUD_TIP reikšmė.", "NR")
            'Antra: PLANO_KAT 1 - Žemės ūkio žemės privačiai nuosavybei formuoti ir (ar) pertvarkyti suprojektavimas, valstybės nuosavybės įgijimas ir privatizavimo proceso tikslais įregistravimas
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(14, 1, "Polygon", "zk_riba", "Galiojimo ribos plotinis erdvinių objektų sluoksnis. Šios ribos įvedimo metu nepildomi jokie atributai. Jie užpildomi ŽPDRIS planavimo proceso metu pagal Specifikacijos 29 punkte nurodytą struktūrą.", "")
            ' The category 1 block holds 17 rows, numbered 14–30, all with the zk_ prefix. Its
            ' boundary row comes first here, as in every block. Unlike zsf_szns and zemetv_szns,
            ' the zk_szns row below passes an empty last argument instead of NR.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(15, 1, "Polygon", "zk_sklyp", "Projektuojamų žemės sklypų plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(16, 1, "Point", "zk_pskl_t", "Projektuojamų žemės sklypų ribų posūkio taškų koordinačių taškinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(17, 1, "Polyline", "zk_pskl_l", "Projektuojamų žemės sklypų linijų ilgių linijinis erdvinių objektų sluoksnis. Sluoksnis naudojamas projektuojamų žemės sklypų kraštinių ilgių užrašams pateikti ir linijų ilgių lentelei (eksplikacijai) suformuoti. Atributinių laukų NUO_TSK ir IKI_TSK atributai turi nurodyti posūkio taškų numerius NR, kurie pateikiami erdvinių objektų sluoksnyje zk_pskl_t.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(18, 1, "Polygon", "zk_kel", "Projektuojamų kelių plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(19, 1, "Polyline", "zk_mel_l", "Projektuojamų naujų ir rekonstruojamų melioracijos įrenginių linijinių erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(20, 1, "Polyline", "zk_mel_n", "Naikinamų melioracijos įrenginių linijinių erdvinių objektų sluoksnis.", "NR")
            ' The …_matm description here is shared almost verbatim with zemetv_matm and
            ' zpvp_matm, while zsf_matm words it differently. The geometry kind and empty last
            ' argument are the same in all four.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(21, 1, "Polyline", "zk_matm", "Matmenų linijinių erdvinių objektų sluoksnis. Pagalbinis sluoksnis, neturintis atributų, naudojamas siekiant išreikštinai nurodyti matmenis. ŽPDRIS automatiškai apskaičiuoja šių linijų ilgius metrais ir pateikia informaciją žemėlapyje.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(22, 1, "Polygon", "zk_servit", "Projekte esamų, projektuojamų ir siūlomų naikinti servitutų plotinis erdvinių objektų sluoksnis. Servitutas pažymimas žemės sklypo ribose, o unikalus servituto numeris suteikiamas pagal Projekto apimtį.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(23, 1, "Polygon", "zk_szns", "Specialiųjų žemės naudojimo sąlygų (apribojimų) plotinis erdvinių objektų sluoksnis. Nurodoma, į kokias teritorijas, kuriose taikomos specialiosios žemės naudojimo sąlygos, patenka suprojektuoti žemės sklypai.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(24, 1, "Polygon", "zk_terit", "Teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos. Šis plotinis erdvinių objektų sluoksnis pildomas, kai naujai nustatomos, tikslinamos ar naikinamos teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos. Šio plotinio erdvinių objektų sluoksnio atributiniai laukai pildomi vadovaujantis Teritorijų, kuriose taikomos specialiosios žemės naudojimo sąlygos, erdvinių duomenų rinkinio specifikacija, patvirtina aplinkos ministro įsakymu.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(25, 1, "Polygon", "zk_uzstat_z", "Statybos zonos plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(26, 1, "Point", "zk_kt_t", "Projektuojamų kitų priemonių vietų taškinis erdvinių objektų sluoksnis. Sluoksnis naudojamas taškui pažymėti žemėlapyje, kai objektas ar numatoma tvarkymo priemonė nepatenka į kitus sluoksnius.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(27, 1, "Polyline", "zk_kt_l", "Projektuojamų kitų priemonių vietos linijinis erdvinių objektų sluoksnis. Sluoksnis naudojamas linijiniam objektui pažymėti žemėlapyje, kai objektas ar numatoma tvarkymo priemonė nepatenka į kitus sluoksnius.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(28, 1, "Polygon", "zk_kt_p", "Projektuojamas kitų priemonių plotinis erdvinių objektų sluoksnis. Sluoksnis naudojamas plotiniam objektui pažymėti žemėlapyje, kai objektas ar numatoma tvarkymo priemonė nepatenka į kitus sluoksnius.", "NR")
            ' zk_skl, like zsf_skl and zpvp_skl, passes NR. Category 3's plot-registry layer below
            ' is the exception.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(29, 1, "Polygon", "zk_skl", "Projektą įtrauktų žemės sklypų ir laisvos žemės plotų plotinis erdvinių objektų sluoksnis, kurio pavadinimas – zk_skl. Nekilnojamojo turto registre registruotų valstybinės ir privačių žemės sklypų duomenys. Papildomai DPROJ atributiniame lauke pažymima, ar žemės sklypas į Projektą įtrauktas yra planuojamas (T), ar yra besiribojantis žemės sklypas (N). Taip pat VISUOM atributiniame lauke nurodomas požymis, ar visas žemės sklypas bus paimamas visuomenės poreikiams jo nepertvarkant (T), ar žemės sklypas bus pertvarkytas (padalytas, atidalytas, sujungtas ar perdalytas) paėmimo visuomenės poreikiams tikslams (P) įgyvendinti.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(30, 1, "Polygon", "zk_znaudm", "Žemės naudmenų plotinis erdvinių objektų sluoksnis.", "NR")
            'Trečia: PLANO_KAT 3 - Žemės ūkio žemės ūkininkų ūkiams formuoti ir (ar) pertvarkyti suprojektavimas ir įregistravimas
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(31, 3, "Polygon", "zemetv_riba", "Galiojimo ribos plotinis erdvinių objektų sluoksnis. Šios ribos įvedimo metu nepildomi jokie atributai. Jie užpildomi ŽPDRIS planavimo proceso metu pagal Specifikacijos 31 punkte nurodytą struktūrą.", "")
            ' The category 3 block is the largest, with 31 rows numbered 31–61. KADA_ID appears
            ' only on this row, where the …_skl layers of categories 2, 1 and 4 pass NR.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(32, 3, "Polygon", "zemetv_skl", "Į Projektą įtrauktų Nekilnojamojo turto registre įregistruotų žemės sklypų plotinis erdvinių objektų sluoksnis. Papildomai DPROJ atributiniame lauke pažymima, ar žemės sklypas įtrauktas į projektą kaip planuojamas (T), ar kaip besiribojantis žemės sklypas (N).", "KADA_ID")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(33, 3, "Polygon", "zemetv_servit", "Projekte esamų, projektuojamų ir siūlomų naikinti servitutų plotinis erdvinių objektų sluoksnis. Servitutai pažymimi žemės sklypo teritorijoje ir jiems suteikiamas numeris.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(34, 3, "Polygon", "zemetv_szns", "Specialiųjų žemės naudojimo sąlygų (apribojimų) plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(35, 3, "Polygon", "zemetv_terit", "Teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos. Šis plotinis erdvinių objektų sluoksnis pildomas, kai naujai nustatomos, tikslinamos ar naikinamos teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos. Šio plotinio erdvinių objektų sluoksnio atributiniai laukai pildomi vadovaujantis Teritorijų, kuriose taikomos specialiosios žemės naudojimo sąlygos, erdvinių duomenų rinkinio specifikacija, patvirtina aplinkos ministro įsakymu.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(36, 3, "Polyline", "zemetv_mel_l", "Projektuojamų naujų ir rekonstruojamų melioracijos įrenginių linijinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(37, 3, "Polyline", "zemetv_mel_n", "Naikinamų melioracijos įrenginių linijinių erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(38, 3, "Polyline", "zemetv_matm", "Matmenų linijinis erdvinių objektų sluoksnis. Šis sluoksnis yra pagalbinis sluoksnis, neturintis atributų, naudojamas siekiant išreikštinai nurodyti matmenis. ŽPDRIS automatiškai apskaičiuoja šių linijų ilgius metrais ir pateikia informaciją žemėlapyje.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(39, 3, "Polygon", "zemetv_mski", "Projektuojamų plotų, kuriuose numatoma įveisti mišką / želdinius (medžių ir krūmų) plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(40, 3, "Polygon", "zemetv_stat_z", "Statybos zonos plotinis erdvinių objektų sluoksnis. Šiame sluoksnyje žymima ūkininko sodybos statinių ir (ar) žemės ūkio veiklai reikalingų kitos paskirties statinių statybos zona.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(41, 3, "Polygon", "zemetv_usrib", "Ūkininko sodybos ribų plotinis erdvinių objektų sluoksnis. Šis sluoksnis naudojamas ūkininko sodybos teritorijai pažymėti.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(42, 3, "Polygon", "zemetv_reglam", "Reglamentinių zonų plotinis erdvinių objektų sluoksnis. Naudojamų simbolių spalvos nurodytos NAUD_TIP klasifikatoriuje. Simbolio parinkimui žemėlapyje naudojama pirma nurodyta NAUD_TIP reikšmė.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(43, 3, "Polygon", "zemetv_agro", "Suprojektuotų laukų ribų plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(44, 3, "Polygon", "zemetv_bio", "Biologinei įvairovei ir kraštovaizdžiui saugoti svarbių elementų kontūrų plotinis erdvinių objektų sluoksnis. Šiame sluoksnyje žymimi žemės plotai, kuriuose yra saugomų rūšių augaviečių ir radaviečių, Europos Bendrijos svarbos natūralių buveinių, taip pat biologinei įvairovei ir kraštovaizdžiui saugoti svarbių elementų, kuriuos numatoma pagerinti arba išlaikyti nepabloginus jų būklės.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(45, 3, "Polygon", "zemetv_mel_p", "Projektuojamų sausinamos žemės plotų plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(46, 3, "Polygon", "zemetv_dr_p", "Projektuojami drėkinamos žemės plotų plotinis erdvinių objektų sluoksnis.", "NR")
            ' Category 3 has three Point layers, at 47, 53 and 54. The matching line and polygon
            ' layers for other measures (…_kt_l, …_kt_p) follow, as they do for zk_kt_t in
            ' category 1.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(47, 3, "Point", "zemetv_kt_t", "Projektuojamų kitų priemonių taškinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(48, 3, "Polyline", "zemetv_kt_l", "Projektuojamos kitų priemonių linijinis erdvinių objektų sluoksnis. Šis sluoksnis naudojamas linijai pažymėti žemėlapyje, kai objektas ar numatoma tvarkymo priemonė nepatenka į kitus sluoksnius.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(49, 3, "Polygon", "zemetv_kt_p", "Projektuojamų kitų priemonių plotinis erdvinių objektų sluoksnis. Šis sluoksnis naudojamas plotui pažymėti žemėlapyje, kai objektas ar numatoma tvarkymo priemonė nepatenka į kitus sluoksnius.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(50, 3, "Polygon", "zemetv_zcentr", "Ūkių žemės valdų centrų plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(51, 3, "Polygon", "zemetv_zuzon", "Teritorijos zonavimo pagal tinkamumą vykdyti žemės ūkio veiklą ir rekomenduojamas žemės ūkio veiklas plotinis erdvinių objektų sluoksnis. Šiame sluoksnyje yra įrašoma veiklos (žemės ūkiui, miškų ūkiui ir kt.) pavadinimas.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(52, 3, "Polygon", "zemetv_vobj_p", "Tvarkomų viešųjų ir rekreacijos objektų plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(53, 3, "Point", "zemetv_vobj_t", "Tvarkomų viešųjų ir rekreacijos objektų taškinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(54, 3, "Point", "zemetv_ktur", "Projektuojamų kaimo turizmo vietų taškinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(55, 3, "Polygon", "zemetv_agra", "Aplinkos apsaugos priemonių plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(56, 3, "Polygon", "zemetv_azem", "Apleistos žemės tvarkymo priemonių plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(57, 3, "Polygon", "zemetv_dap", "Žemės ūkio naudmenų dirvožemio apsaugos ir gerinimo priemonių erdvinių objektų sluoksnis.", "NR")
            ' REIKSME appears only on this row. The road layers of categories 1 and 5 (zk_kel,
            ' spec_kel) pass NR.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(58, 3, "Polygon", "zemetv_kel", "Esamų ir planuojamų (pertvarkomų) kelių plotinis erdvinių objektų sluoksnis. Šiame sluoksnyje žymima esami ir planuojami (pertvarkomi) keliai (privažiuoti prie žemės sklypo, kuriame rengiamas kaimo plėtros žemėtvarkos projektas, taip pat privažiuoti prie ūkininko sodybos arba žemės ūkio veiklai vykdyti reikalingų kitos paskirties statinių statybos zonos), vidaus kelių tinklo išdėstymas (planuojami ar pertvarkomi keliai).", "REIKSME")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(59, 3, "Polygon", "zemetv_sklyp", "Projektuojamų žemės sklypų plotinis erdvinių objektų sluoksnis. Šis sluoksnis sukuriamas tik tuo atveju, jeigu numatoma keisti žemės sklypo naudojimo pagrindinę žemės naudojimo paskirtį ir (ar) naudojimo būdą.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(60, 3, "Polygon", "zemetv_znaudm", "Žemės naudmenų plotinis erdvinių objektų sluoksnis. Šio sluoksnio erdviniai objektai naudojami atvaizduoti žemės sklypų naudmenų sudėtį.", "NR")
            ' Closes category 3 at number 61. The next block must therefore start at 62 to keep
            ' the numbering continuous.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(61, 3, "Polygon", "zemetv_statin", "Užstatytos teritorijos / žemės sklype esamų statinių plotinis erdvinių objektų sluoksnis.", "NR")
            'Ketvirta: PLANO_KAT 4 - Žemės paėmimo visuomenės poreikiams projektų rengimas ir įgyvendinimas
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(62, 4, "Polygon", "zpvp_riba", "Žemės paėmimo visuomenės poreikiams projekto teritorijos ribos plotinis erdvinių objektų sluoksnis. Šios ribos įvedimo metu nepildomi jokie atributai. Jie užpildomi ŽPDRIS planavimo proceso metu pagal Specifikacijos 31 punkte nurodytą struktūrą.", "")
            ' The category 4 block holds 14 rows, numbered 62–75, all with the zpvp_ prefix. Its
            ' point and line pair for turning points (zpvp_pskl_t, zpvp_pskl_l) follows the same
            ' NR and empty pattern as categories 2 and 1.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(63, 4, "Polygon", "zpvp_sklyp", "Formuojamų žemės sklypų plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(64, 4, "Polygon", "zpvp_vskl", "Suprojektuotų visuomenės poreikiams žemės sklypų plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(65, 4, "Polygon", "zpvp_reglam", "Reglamentinių zonų plotinis erdvinių objektų sluoksnis. Naudojamų simbolių spalvos nurodytos NAUD_TIP klasifikatoriuje. Simbolio parinkimui žemėlapyje naudojama pirma nurodyta NAUD_TIP reikšmė.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(66, 4, "Polygon", "zpvp_uzstat_z", "Statybos zonos plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(67, 4, "Point", "zpvp_pskl_t", "Projektuojamų žemės sklypų ribų posūkio taškų koordinačių taškinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(68, 4, "Polyline", "zpvp_pskl_l", "Projektuojamų žemės sklypų linijų ilgių linijinis erdvinių objektų sluoksnis. Sluoksnis naudojamas projektuojamų sklypų linijų ilgių užrašams pateikti ir žiniaraščiui suformuoti. NUO_TSK ir IKI_TSK atributai turi nurodyti posūkio taškų numerius NR, kurie pateikiami sluoksnyje zpvp_pskl_t.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(69, 4, "Polyline", "zpvp_matm", "Matmenų linijinis erdvinių objektų sluoksnis. Šis sluoksnis yra pagalbinis sluoksnis, neturintis atributų, naudojamas siekiant išreikštinai nurodyti matmenis. ŽPDRIS automatiškai apskaičiuoja šių linijų ilgius metrais ir pateikia informaciją žemėlapyje.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(70, 4, "Polygon", "zpvp_servit", "Projekte esamų, projektuojamų ir siūlomų naikinti servitutų plotinis erdvinių objektų sluoksnis. Servitutas pažymimas žemės sklypo teritorijoje ir jam suteikiamas numeris.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(71, 4, "Polygon", "zpvp_szns", "Specialiųjų žemės naudojimo sąlygų (apribojimų) plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(72, 4, "Polygon", "zpvp_terit", "Teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos. Šis plotinis erdvinių objektų sluoksnis pildomas, kai naujai nustatomos, tikslinamos ar naikinamos teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos. Šio plotinio erdvinių objektų sluoksnio atributiniai laukai pildomi vadovaujantis Teritorijų, kuriose taikomos specialiosios žemės naudojimo sąlygos, erdvinių duomenų rinkinio specifikacija, patvirtina aplinkos ministro įsakymu.", "")
            ' zpvp_vis_obj has no counterpart in any other block. Like most polygon rows in this
            ' block, it passes NR.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(73, 4, "Polygon", "zpvp_vis_obj", "Paimamų visuomenės poreikiams objektų plotinis erdvinių objektų sluoksnis. Sluoksnyje saugoma informacija apie paimamus visuomenės poreikiams objektus, kurie nėra žemės sklypai. Tais atvejais, kai paimamo sklypo nuosavybė yra mišri (valstybės ir privati) ir yra nustatyta žemės sklypo naudojimosi tvarka, sluoksnis naudojamas identifikuoti privačios ir valstybinės žemės dalis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(74, 4, "Polygon", "zpvp_skl", "Į Projektą įtrauktų Nekilnojamojo turto registre įregistruotų valstybinės ir privačios žemės sklypų ir laisvos žemės fondo teritorijos plotinis erdvinių objektų sluoksnis. Papildomai DPROJ atributiniame lauke pažymima, ar į Projektą įtrauktas žemės sklypas yra besiribojantis projektuojamas žemės sklypas (N), kuris bus suteikiamas už paimamą visuomenės poreikiams žemės sklypą. Taip pat VISUOM atributiniame lauke nurodomas požymis, ar visas žemės sklypas bus paimamas visuomenės poreikiams jo nepertvarkant (T), ar žemės sklypas bus pertvarkytas (padalytas, atidalytas, sujungtas ar perdalytas) paėmimo visuomenės poreikiams tikslais (P).", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(75, 4, "Polygon", "zpvp_znaudm", "Žemės naudmenų plotinis erdvinių objektų sluoksnis.", "NR")
            'Penkta: PLANO_KAT 5 - Specialiųjų žemės naudojimo sąlygų zonavimo lėšų panaudojimo efektyvumo didinimo specialusis planas
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(76, 5, "Polygon", "spec_riba", "Planuojamos teritorijos ribos plotinis erdvinių objektų sluoksnis. Šios ribos įvedimo į ŽPDRIS metu nepildomi jokie atributai. Jie užpildomi ŽPDRIS planavimo proceso metu pagal Specifikacijos 31 punkte nurodytą struktūrą.", "")
            ' The category 5 block holds 12 rows, numbered 76–87. Every one of them is a Polygon,
            ' so the block has no point, line, dimension or turning-point layers.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(77, 5, "Polygon", "spec_zonos", "Planuojamos teritorijos zonavimo pagal žemės ūkio veiklos kryptis plotinis erdvinių objektų sluoksnis.", "NR")
            ' This is the only layer name containing dots. At 16 characters it is also the longest
            ' layer name in the catalogue. Names are plain strings here and are not checked
            ' against any pattern before being added.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(78, 5, "Polygon", "spec_z.u.veiklai", "Žemės ūkio veiklai tinkamų naudoti teritorijų plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(79, 5, "Polygon", "spec_ukinink", "Mažiau palankių ūkininkauti teritorijų plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(80, 5, "Polygon", "spec_misku", "Teritorijų, kurias tikslinga apsodinti mišku, plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(81, 5, "Polygon", "spec_gamtinio", "Gamtinio karkaso plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(82, 5, "Polygon", "spec_szns", "Specialiųjų žemės naudojimo sąlygų įstatyme nurodytos teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos (apribojimai), susijusios su žemės ūkio ir (ar) miškų ūkio veikla ir plėtra plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(83, 5, "Polygon", "spec_terit", "Teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos. Šis plotinis erdvinių objektų sluoksnis pildomas, kai naujai nustatomos, tikslinamos ar naikinamos teritorijos, kuriose taikomos specialiosios žemės naudojimo sąlygos. Šio plotinio erdvinių objektų sluoksnio atributiniai laukai pildomi vadovaujantis Teritorijų, kuriose taikomos specialiosios žemės naudojimo sąlygos, erdvinių duomenų rinkinio specifikacija, patvirtina aplinkos ministro įsakymu.", "")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(84, 5, "Polygon", "spec_mel", "Teritorijų, kuriuose reikalinga melioracijos sistemų statyba ir (ar) rekonstrukcija, plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(85, 5, "Polygon", "spec_kel", "Vietinės reikšmės kelių tinklo išdėstymo ir papildymo plotinis erdvinių objektų sluoksnis.", "NR")
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(86, 5, "Polygon", "spec_ukiai", "Ūkių žemės valdų perspektyvinių ribų plotinis erdvinių objektų sluoksnis.", "NR")
            ' Last row, so the added rows now number 87. The rows marked Deleted above still sit
            ' in the table alongside them until the DataSet's changes are accepted or sent to the
            ' database through the adapter.
            Me.ZKada_DbDataSet.ZPDRIS_sluoksniai.AddZPDRIS_sluoksniaiRow(87, 5, "Polygon", "spec_buvein", "Bendrųjų buveinių ar paukščių apsaugai svarbių teritorijų plotinis erdvinių objektų sluoksnis.", "NR")
        End If

    End Sub

End Class
End Namespace
