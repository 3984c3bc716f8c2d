' Registers a BricsCAD extension that, on load, checks a per-user registry licence record and
' counts down its remaining days. When the licence is valid, it loads settings tables from a
' LocalDB database into a shared dataset and applies the drawing scale. Initialize runs the steps
' in order: it builds the connection string, runs the registry loop (writing a starting record on
' first run), fills eight table adapters, reads the scale and project type from the active
' drawing, rescales three dimension styles, attaches docact to document switching and shows the
' notice dialog. Other commands read the shared fields zkada_galioja, mast, ZPDRISprojID and
' ZKadaDB, and zkada_galioja is False whenever the licence check or data loading fails.
Imports Bricscad.ApplicationServices
Imports Bricscad.EditorInput
Imports Bricscad.Runtime
Imports CADF = ZKADA.funkcijos
Imports System.Data.SqlClient

Imports Teigha.Colors
Imports Teigha.Runtime
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Ci = System.Globalization.CultureInfo
Imports Teigha



Partial Public Class MyCommands
    Implements IExtensionApplication


    ''' <summary>
    ''' Connection string to ZKada_DB2.mdf in the assembly folder. It is built in Initialize before
    ''' any adapter is filled, so table adapters used elsewhere depend on Initialize having run
    ''' first.
    ''' </summary>
    Public Shared constr As String

    ''' <summary>
    ''' Starts True and is set False when the licence has run out, when reading or decrypting the
    ''' registry values throws, or when database loading or initialization throws. When it is False,
    ''' data loading is skipped.
    ''' </summary>
    Public Shared zkada_galioja As Boolean = True
    ''' <summary>
    ''' Path relative to HKCU\Software. The subkey named sAppName that holds the licence values P1
    ''' to P6 lives beneath it.
    ''' </summary>
    Public Shared programKey As String = "KadastroProgramos\ZKada"
    Public Shared sAppName As String = "ZKada"
    ''' <summary>
    ''' Machine identifier from Licencijavimas.machineID. It is compared with the decrypted P3 and
    ''' with the first field of P4.
    ''' </summary>
    Public Shared kompoID As String = ""

    Public Shared ribosID As ObjectId                    'ZKADA contours layer ID
    Public Shared RibuIsiterpusiuID As ObjectIdCollection 'kitu ZKADA sluoksniu ID, isitreptu i contours sluoksni, kad uzmasykluotu.

    ''' <summary>
    ''' Read from the drawing in Initialize and again in docact. The message prints mast * 1000, so
    ''' a value of 0.5 is shown as M 1:500.
    ''' </summary>
    Public Shared mast As Double 'brezinio mastelis, reikalingas plotui apskaiciuoti (standartiniuose m2)
    Public Shared ZKadaDB As ZKada_DbDataSet

    ''' <summary>
    ''' Like mast, it is refreshed from the active drawing in Initialize and each time docact runs.
    ''' </summary>
    Public Shared ZPDRISprojID As Integer = 0 'ZPDRIS_projektotipas = 0 arba 1 (susiaurintas / platus formatas)

    Public Shared NaujoFailoKelias As String = ""
    Public Shared IssaugotiKaip As Boolean = False

    ''' <summary>
    ''' The adapters are created in Initialize, and each one is given constr before Fill, so that
    ''' Fill connects to the LocalDB file.
    ''' </summary>
    Friend WithEvents NustatymaiTableAdapter As ZKada_DbDataSetTableAdapters.nustatymaiTableAdapter
    Friend WithEvents ZPDRIS_sluoksniaiTableAdapter As ZKada_DbDataSetTableAdapters.ZPDRIS_sluoksniaiTableAdapter
    Friend WithEvents ZPDRIS_klasifikatoriaiTableAdapter As ZKada_DbDataSetTableAdapters.ZPDRIS_klasifikatoriaiTableAdapter
    Friend WithEvents ZPDRIS_atributiniailaukaiTableAdapter As ZKada_DbDataSetTableAdapters.ZPDRIS_atributiniai_laukaiTableAdapter
    Friend WithEvents ZPDRIS_EO_savybesTableAdapter As ZKada_DbDataSetTableAdapters.ZPDRIS_EO_savybesTableAdapter
    Friend WithEvents SZNS_sluoksniaiTableAdapter As ZKada_DbDataSetTableAdapters.SZNS_sluoksniaiTableAdapter
    Friend WithEvents SZNS_klasifikatoriaiTableAdapter As ZKada_DbDataSetTableAdapters.SZNS_klasifikatoriaiTableAdapter
    Friend WithEvents SZNS_atributiniailaukaiTableAdapter As ZKada_DbDataSetTableAdapters.SZNS_atributiniai_laukaiTableAdapter

    'apsauga nuo programos nesankcionuoto naudojimo
    Public Sub Initialize() Implements IExtensionApplication.Initialize

        ' The result is joined directly to the file name, so it must already end with a path
        ' separator.
        Dim prgPath As String = CADF.GetAssemblyPath()
        MyCommands.constr = "Data Source=(LocalDB)\MSSQLLocalDB;AttachDbFilename=" + prgPath + "ZKada_DB2.mdf;Integrated Security=True;Connect Timeout=30"


        Dim keyExists As Boolean = False

        Dim pranesimas As New Pranesimas
        pranesimas.AppName.Text = sAppName

        ' The notice shows for 5 seconds by default; the cases where the licence has run out or
        ' has five or fewer days left raise this to 10 seconds.
        Dim timerinterval_ms = 5000 ' 5 sec
        pranesimas.Timer1.Interval = timerinterval_ms


        ' Set before any drawing work so that new layouts don't get a viewport created
        ' automatically.
        Bricscad.ApplicationServices.Application.SetSystemVariable("CREATEVIEWPORTS", 0) 'kad nesikurtu iskart pagrindinis viewportas
        Try
            ' Software is opened writable because the first-run branch creates the sAppName subkey
            ' under programKey.
            Dim bricscad_software_key_current_user As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)
            kompoID = Licencijavimas.machineID()
            ' Each pass looks under programKey for a subkey named sAppName. If none exists, the
            ' Else branch creates it and the loop repeats, so the next pass reads what was just
            ' written. If programKey itself is missing, OpenSubKey returns Nothing and
            ' GetSubKeyNames throws, and the outer Catch reports it.
            Do
                Dim MyProgramsubKey As Microsoft.Win32.RegistryKey = bricscad_software_key_current_user.OpenSubKey(programKey)
                Dim MyProgramsubKeys As String() = MyProgramsubKey.GetSubKeyNames()

                For Each varName As String In MyProgramsubKeys 'pagal app pavadinima ieskom programos rakto
                    If varName.Equals(sAppName) Then
                        keyExists = True
                        Dim sAppNamesubKey As Microsoft.Win32.RegistryKey = MyProgramsubKey.OpenSubKey(sAppName, True) 'jei toks yra, tai randam, kas joje irasyta
                        Try
                            'atkoduojam P3 ir ji lyginam su dabartiniu kompo ID
                            Dim sOldMachID As String = Licencijavimas.decrypt(sAppNamesubKey.GetValue("P3"), Licencijavimas.MKey(), Licencijavimas.MIV()) 'dekoduojam P3 - tai irasytas kompiuterio ID
                            'apie 3 salim
                            Dim message_ArcShapeFile As String = "Naudojamos 3 šalių programos:" & vbLf & "   ArcShapeFile - © Ross Pickard;" & vbLf _
                               & "   shapelib - © Frank Warmerdam;" & vbLf _
                               & "   clipperlib - © Angus Johnson;" & vbLf _
                               & "   pdfsharp - © empira Software GmbH, Troisdorf (Germany)."

                            ' When the decrypted P3 equals kompoID, the whole day count is skipped
                            ' and P1, P2 and P4 are left unchanged. On first run P3 holds the
                            ' placeholder text written below, so the count applies unless kompoID
                            ' happens to equal that text.
                            If sOldMachID <> kompoID Then 'P3 atkoduotas nelygu kompoID -> kreipiamasi i P4
                                Dim sOldMachID_encr As String = Licencijavimas.decrypt(sAppNamesubKey.GetValue("P4"), Licencijavimas.MKey(), Licencijavimas.MIV())
                                ' P4 decrypts to "machineID/valid_days/extra_days". A missing
                                ' field or non-numeric text throws here and ends up in the
                                ' protection-failure Catch below.
                                Dim strArray As String() = sOldMachID_encr.Split("/"c)
                                Dim OldMachID As String = strArray(0)
                                Dim valid_days As Integer = CInt(strArray(1))

                                Dim extra_valid_days As Integer = CInt(strArray(2))

                                Dim valid_days_left As Integer = CInt(Licencijavimas.decrypt(sAppNamesubKey.GetValue("P2"), Licencijavimas.TrialKey(), Licencijavimas.TrialIV()))
                                Dim total_days_left As Integer

                                ' Extra days only count when the machine ID stored in P4 is this
                                ' computer's.
                                If OldMachID = kompoID Then
                                    total_days_left = valid_days_left + extra_valid_days
                                Else
                                    total_days_left = valid_days_left
                                End If

                                ' On the expired path no registry value is rewritten, so every
                                ' later start reaches the same result.
                                If total_days_left <= 0 Then
                                    pranesimas.ValidDays.Text = "0 d."
                                    pranesimas.ValidDays.ForeColor = Drawing.Color.Red
                                    pranesimas.Timer1.Interval = 10000
                                    pranesimas.Message.Text = "Programos galiojimas pasibaigė." & vbLf &
                                        "Jei norite užsisakyti / pratęsti programos prenumeratą," & vbLf &
                                        "el. p. adresu prenumerata@zkada.example atsiųskite:" & vbLf &
                                        "1. užklausos kodą" & vbLf &
                                        "(-> ZKADA -> Nustatymai, mastelis -> Aktyvavimas);" & vbLf &
                                        "2. prenumeratos trukmę mėnesiais;" & vbLf &
                                        "3. savo rekvizitus, jei prenumeratą užsisakote pirmą kartą."
                                    zkada_galioja = False
                                Else

                                    ' P1 holds the date of the last counted start, and the
                                    ' decrypted text is converted implicitly to DateTime.
                                    Dim iEncrTrialDate As DateTime = Licencijavimas.decrypt(sAppNamesubKey.GetValue("P1"), Licencijavimas.TrialKey(), Licencijavimas.TrialIV())
                                    Dim Today As Date = Date.Today
                                    Dim dt = Today.Subtract(iEncrTrialDate)
                                    ' Math.Abs means a clock set backwards also uses up days; for
                                    ' example, today three days before P1 counts as 3 days passed.
                                    Dim passedTrialdays As Integer = Math.Abs(dt.Days) 'kiek dienu praejo nuo P1 irasymo

                                    ' Example: 10 days left with 3 days passed leaves 7 days and
                                    ' keeps the extra days as they are. Otherwise the regular days
                                    ' become 0, and extra_valid_days is reduced and kept from
                                    ' going below zero.
                                    If valid_days_left >= passedTrialdays Then
                                        valid_days_left = valid_days_left - passedTrialdays
                                    Else
                                        extra_valid_days = extra_valid_days - valid_days_left - passedTrialdays
                                        valid_days_left = 0
                                        If extra_valid_days < 0 Then extra_valid_days = 0
                                    End If

                                    total_days_left = valid_days_left + extra_valid_days

                                    pranesimas.ValidDays.Text = total_days_left.ToString & " d."

                                    ' More than 5 days shows in green with only the third-party
                                    ' notice. From 1 to 5 days shows in orange, for longer, with
                                    ' the renewal instructions added.
                                    If total_days_left > 5 Then
                                        pranesimas.ValidDays.ForeColor = Drawing.Color.Green
                                        pranesimas.Message.Text = message_ArcShapeFile
                                    ElseIf total_days_left > 0 Then
                                        pranesimas.Timer1.Interval = 10000
                                        pranesimas.ValidDays.ForeColor = Drawing.Color.Orange
                                        pranesimas.Message.Text = message_ArcShapeFile & vbLf &
                                            "Jei norite užsisakyti / pratęsti programos prenumeratą," & vbLf &
                                            "el. p. adresu prenumerata@zkada.example atsiųskite:" & vbLf &
                                            "1. užklausos kodą" & vbLf &
                                            "(-> ZKADA -> Nustatymai, mastelis -> Aktyvavimas);" & vbLf &
                                            "2. prenumeratos trukmę mėnesiais;" & vbLf &
                                            "3. savo rekvizitus, jei prenumeratą užsisakote pirmą kartą."
                                    End If

                                    ' P2, P4 and P1 are rewritten with today's date, so the next
                                    ' start subtracts only the days passed since this start.
                                    sAppNamesubKey.SetValue("P2", Licencijavimas.encrypt(valid_days_left, Licencijavimas.TrialKey(), Licencijavimas.TrialIV()))
                                    sAppNamesubKey.SetValue("P4", Licencijavimas.encrypt(OldMachID & "/" & valid_days & "/" & extra_valid_days, Licencijavimas.MKey(), Licencijavimas.MIV()))
                                    Dim sNewTrialDate As String = Licencijavimas.encrypt(Date.Today, Licencijavimas.TrialKey(), Licencijavimas.TrialIV())
                                    sAppNamesubKey.SetValue("P1", sNewTrialDate, Microsoft.Win32.RegistryValueKind.String)
                                End If

                            End If
                            ' Closes the Software key and leaves the For; keyExists is already
                            ' True, so the Do loop exits next.
                            bricscad_software_key_current_user.Close()
                            Exit For
                        Catch  'jei nesutampa su kompoID, tai registru pakeisti buvo pabandyta -> programa pasidaro nelegali
                            zkada_galioja = False
                            MsgBox("Problemos su " & sAppName & " apsauga. " & sAppName & " sustabdyta.", MsgBoxStyle.Critical, "Klaida")
                            bricscad_software_key_current_user.Close()
                        End Try
                    End If
                Next
                ' Reached after the For also when the Catch ran; keyExists is True then as well,
                ' so the loop still ends.
                If keyExists = True Then
                    Exit Do


                Else 'jei raktas neegzistuoja pirmo paleidimo metu, kai neaktyvuota programa
                    ' First-run branch, reached only when no sAppName subkey exists under
                    ' programKey.
                    Dim sAppNamesubKey As Microsoft.Win32.RegistryKey = (bricscad_software_key_current_user.OpenSubKey(programKey, True)).CreateSubKey(sAppName)

                    'tikrinam, ar yra C6 saugojimo vieta
                    Dim sPowerRegistrykey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("System\RxC", True)

                    ' HKCU\System\RxC holds the C6 subkey, which marks that the starting record
                    ' has already been written once.
                    If IsNothing(sPowerRegistrykey) Then 'jei nesuradom, sukuriam
                        sPowerRegistrykey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("System\RxC")
                    End If

                    Dim BinaryDir As Boolean = False
                    Dim BinaryPath As String
                    Try 'jei pavyksta nuskaityti C6, tai ji jau buvo sukurta
                        ' If C6 is missing, OpenSubKey returns Nothing and GetValue throws, and
                        ' that throw is how absence is detected. The value read is not used
                        ' afterwards.
                        BinaryPath = sPowerRegistrykey.OpenSubKey("C6").GetValue("Default")
                    Catch
                        BinaryDir = True
                    End Try

                    ' The starting values are written only when C6 was absent: P1 is today, P2 is
                    ' 30 days, P3 is a placeholder, P4 is kompoID/0/0, and P5 and P6 are encrypted
                    ' with the machine key. If C6 already exists, the new subkey is left empty.
                    If BinaryDir Then 'jei nepavyko nuskaityti C6
                        sPowerRegistrykey.CreateSubKey("C6")

                        'nustatom kad prasidedam su 30 dienu
                        Dim iTrialDate As String = Licencijavimas.encrypt(Date.Today.ToString, Licencijavimas.TrialKey(), Licencijavimas.TrialIV())
                        Dim iTrialdays As String = Licencijavimas.encrypt("30", Licencijavimas.TrialKey(), Licencijavimas.TrialIV())

                        Dim iMachIDencr As String
                        iMachIDencr = Licencijavimas.encrypt("Bandomasis", Licencijavimas.MKey(), Licencijavimas.MIV())

                        Dim iExtendDays As String = Licencijavimas.encrypt(kompoID & "/0/0", Licencijavimas.MKey(), Licencijavimas.MIV())

                        Dim sTrialDate As String = Licencijavimas.encrypt(Date.Today.ToString, Licencijavimas.MKey(), Licencijavimas.MIV())
                        ' P5 and P6 are written here but not read anywhere in this class.
                        Dim s3Month2022srciptas As String = Licencijavimas.encrypt("0", Licencijavimas.MKey(), Licencijavimas.MIV())

                        sAppNamesubKey.SetValue("P1", iTrialDate, Microsoft.Win32.RegistryValueKind.String)
                        sAppNamesubKey.SetValue("P2", iTrialdays, Microsoft.Win32.RegistryValueKind.String)
                        sAppNamesubKey.SetValue("P3", iMachIDencr, Microsoft.Win32.RegistryValueKind.String)
                        sAppNamesubKey.SetValue("P4", iExtendDays, Microsoft.Win32.RegistryValueKind.String)
                        sAppNamesubKey.SetValue("P5", sTrialDate, Microsoft.Win32.RegistryValueKind.String)
                        sAppNamesubKey.SetValue("P6", s3Month2022srciptas, Microsoft.Win32.RegistryValueKind.String)
                    End If
                    sPowerRegistrykey.Close()
                    Microsoft.Win32.Registry.CurrentUser.Close()

                End If
            Loop
            ' Skips data loading and scale setup but still shows the notice, so the user sees why
            ' the program stopped.
            If zkada_galioja = False Then GoTo end_if  'jei programa negalioja, tai sekminos nevykdomos

            ' Creates a fresh dataset each time Initialize runs; the Fill calls below populate its
            ' tables.
            ZKadaDB = New ZKada_DbDataSet

            ' If any Fill fails, zkada_galioja becomes False and Exit Sub returns before the
            ' dialog is shown and before docact is attached.
            Try 'bandome importuoti duomenis is DB i datasetus

                NustatymaiTableAdapter = New ZKada_DbDataSetTableAdapters.nustatymaiTableAdapter
                NustatymaiTableAdapter.Connection.ConnectionString = constr
                NustatymaiTableAdapter.Fill(ZKadaDB.nustatymai)

                ZPDRIS_sluoksniaiTableAdapter = New ZKada_DbDataSetTableAdapters.ZPDRIS_sluoksniaiTableAdapter
                ZPDRIS_sluoksniaiTableAdapter.Connection.ConnectionString = constr
                ZPDRIS_sluoksniaiTableAdapter.Fill(ZKadaDB.ZPDRIS_sluoksniai)

                ZPDRIS_klasifikatoriaiTableAdapter = New ZKada_DbDataSetTableAdapters.ZPDRIS_klasifikatoriaiTableAdapter
                ZPDRIS_klasifikatoriaiTableAdapter.Connection.ConnectionString = constr
                ZPDRIS_klasifikatoriaiTableAdapter.Fill(ZKadaDB.ZPDRIS_klasifikatoriai)

                ZPDRIS_atributiniailaukaiTableAdapter = New ZKada_DbDataSetTableAdapters.ZPDRIS_atributiniai_laukaiTableAdapter
                ZPDRIS_atributiniailaukaiTableAdapter.Connection.ConnectionString = constr
                ZPDRIS_atributiniailaukaiTableAdapter.Fill(ZKadaDB.ZPDRIS_atributiniai_laukai)

                ZPDRIS_EO_savybesTableAdapter = New ZKada_DbDataSetTableAdapters.ZPDRIS_EO_savybesTableAdapter
                ZPDRIS_EO_savybesTableAdapter.Connection.ConnectionString = constr
                ZPDRIS_EO_savybesTableAdapter.Fill(ZKadaDB.ZPDRIS_EO_savybes)

                SZNS_sluoksniaiTableAdapter = New ZKada_DbDataSetTableAdapters.SZNS_sluoksniaiTableAdapter
                SZNS_sluoksniaiTableAdapter.Connection.ConnectionString = constr
                SZNS_sluoksniaiTableAdapter.Fill(ZKadaDB.SZNS_sluoksniai)

                SZNS_klasifikatoriaiTableAdapter = New ZKada_DbDataSetTableAdapters.SZNS_klasifikatoriaiTableAdapter
                SZNS_klasifikatoriaiTableAdapter.Connection.ConnectionString = constr
                SZNS_klasifikatoriaiTableAdapter.Fill(ZKadaDB.SZNS_klasifikatoriai)

                SZNS_atributiniailaukaiTableAdapter = New ZKada_DbDataSetTableAdapters.SZNS_atributiniai_laukaiTableAdapter
                SZNS_atributiniailaukaiTableAdapter.Connection.ConnectionString = constr
                SZNS_atributiniailaukaiTableAdapter.Fill(ZKadaDB.SZNS_atributiniai_laukai)

            Catch ex As Exception
                MsgBox("Neveikia duomenų mainai su ZKada_DB2.mdf: " & ex.Message, MsgBoxStyle.Critical, "Klaida!")
                zkada_galioja = False
                Exit Sub
            End Try

            ' Errors here are swallowed, so a missing active document only skips scale setup;
            ' docact is still attached afterwards.
            Try
                'kartu su inicializacija nuskaitome ir mastelio faktoriu

                Using oDocLock As DocumentLock = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.LockDocument
                ' The active document is locked because the dimension styles below are opened for
                ' write.
                Dim oDoc As Document = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument
                Dim oEditor As Editor = oDoc.Editor
                Dim oDB As Database = oDoc.Database
                'masteli daugiklis
                mast = XrecordValdymas.ReadMastelis()


                XrecordValdymas.ReadLTscaleKoef()

                'ZPDRIS_projektotipas = 0 arba 1 (susiaurintas / platus formatas)
                ZPDRISprojID = XrecordValdymas.ReadZPDRIS_projektotipas()



                Using tr As Transaction = oDB.TransactionManager.StartTransaction()
                    'pakorekutojam visu esamu zkada matu dim stilius


                    Dim dimTable As DimStyleTable = tr.GetObject(oDB.DimStyleTableId, OpenMode.ForRead)

                    ' Only the three styles that already exist are updated, and none are created.
                    ' Setting their Dimscale to mast keeps their overall scale in step with the
                    ' drawing scale.
                    If dimTable.Has("zkada_riba") Then
                        Dim dimtabler As DimStyleTableRecord = tr.GetObject(dimTable("zkada_riba"), OpenMode.ForWrite)
                        dimtabler.Dimscale = mast
                    End If

                    If dimTable.Has("zkada_kiti") Then
                        Dim dimtabler As DimStyleTableRecord = tr.GetObject(dimTable("zkada_kiti"), OpenMode.ForWrite)
                        dimtabler.Dimscale = mast
                    End If

                    If dimTable.Has("zkada_kitos_linijos") Then
                        Dim dimtabler As DimStyleTableRecord = tr.GetObject(dimTable("zkada_kitos_linijos"), OpenMode.ForWrite)
                        dimtabler.Dimscale = mast
                    End If

                    tr.Commit()
                End Using

                oDocLock.Dispose()

                ' For example, with mast = 2 the message reads M 1:2000.
                oEditor.WriteMessage(vbLf & "(ZKada) Brėžinio mastelis M 1:" & mast * 1000 & vbLf)
                End Using

            Catch
            End Try

            ' DOC becomes current
            AddHandler Bricscad.ApplicationServices.Application.DocumentManager.DocumentBecameCurrent, AddressOf docact


        Catch ex As Exception
            ' The stack trace is included so the error location reaches the user; the program is
            ' then disabled.
            MsgBox("Programos '" & sAppName & "' Inicializavimo klaida: " & vbLf & ex.Message & vbLf & "Klaidos vieta:" & vbLf & ex.StackTrace, MsgBoxStyle.Critical, "Klaida")
            zkada_galioja = False
            Exit Sub
        End Try

end_if:
        ' Modeless, so the notice stays open while work continues. Timer1's interval (5 or 10
        ' seconds) controls how long it stays.
        Bricscad.ApplicationServices.Application.ShowModelessDialog(pranesimas)

    End Sub

    ''' <summary>
    ''' Nothing is released here, and the DocumentBecameCurrent handler stays attached.
    ''' </summary>
    Public Sub Terminate() Implements IExtensionApplication.Terminate

    End Sub

    ''' <summary>
    ''' Re-reads the scale and project type whenever a document becomes current, so the shared
    ''' fields follow the drawing in front of the user. It reads from MdiActiveDocument rather than
    ''' from e.
    ''' </summary>
    Public Sub docact(ByVal sender As Object, ByVal e As Bricscad.ApplicationServices.DocumentCollectionEventArgs)


        Using oDocLock As DocumentLock = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.LockDocument
        'masteli daugiklis
        mast = XrecordValdymas.ReadMastelis()
        ZPDRISprojID = XrecordValdymas.ReadZPDRIS_projektotipas()

        Dim oEditor As Editor = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Editor
        oDocLock.Dispose()

        ' The lock was released just above, and the message goes to the editor of the now-active
        ' document.
        oEditor.WriteMessage(vbLf & "(ZKada) Brėžinio mastelis M 1:" & mast * 1000 & vbLf)
        End Using

    End Sub

End Class
