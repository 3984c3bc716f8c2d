' Loads as an AutoCAD extension and runs a start-up sequence: a registry-based licence check,
' loading of lookup tables from a local database, and applying the drawing scale. Initialize first
' builds the connection string, then finds or creates the per-user registry entry and counts down
' the remaining trial and subscription days. Next it fills the shared dataset ZKadaDB through the
' table adapters and writes the scale read from the drawing into three dimension styles. Finally
' it registers docact and shows the status form. The flag zkada_galioja records whether the
' licence and data steps succeeded, and it is cleared on any licence, expiry or database failure.
Imports Autodesk.AutoCAD.Runtime  'naudojamas [CommandMethod()]
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports acadApp = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.Geometry

Imports System.Math
Imports Microsoft.VisualBasic


Imports System.ComponentModel  'BindingList
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports Autodesk.AutoCAD.Internal  'SendCommand
Imports System.Security.Cryptography
Imports Microsoft.Win32

Partial Public Class MyCommands
    Implements IExtensionApplication

    ''' <summary>
    ''' Shared flag, True by default. Initialize sets it to False when the licence has expired, when
    ''' the protected registry values cannot be read, or when any table fails to load.
    ''' </summary>
    Public Shared zkada_galioja As Boolean = True
    Public Shared programKey As String = "FentatorTelvoria\ZKada"
    Public Shared sAppName As String = "ZKada"
    ''' <summary>
    ''' Machine code computed once in Initialize. It is compared with the decrypted P3 and with the
    ''' first field of P4.
    ''' </summary>
    Public Shared kompoID As String = ""
    Public Shared ZPDRISprojID As Integer = 0
    Public Shared NaujoFailoKelias As String = ""
    Public Shared IssaugotiKaip As Boolean = False
    ''' <summary>
    ''' Built at the start of Initialize, and assigned to every table adapter before that adapter's
    ''' Fill.
    ''' </summary>
    Public Shared constr As String
    Public Shared ribosID As ObjectId
    Public Shared RibuIsiterpusiuID As ObjectIdCollection
    ''' <summary>
    ''' Drawing scale from the active drawing. Both Initialize and docact refresh it, and it is
    ''' printed multiplied by 1000 as the scale denominator.
    ''' </summary>
    Public Shared mast As Double
    ''' <summary>
    ''' Shared dataset, created only after the licence check passes. Each adapter below fills one of
    ''' its tables.
    ''' </summary>
    Public Shared ZKadaDB As ZKada_DbDataSet

    ''' <summary>
    ''' Adapter instances are created in Initialize and used only to fill ZKadaDB at start-up.
    ''' </summary>
    Friend WithEvents NustatymaiTableAdapter As ZKada_DbDataSetTableAdapters.nustatymaiTableAdapter
    Friend WithEvents ZPDRIS_sluoksniaiTableAdapter As ZKada_DbDataSetTableAdapters.ZPDRIS_sluoksniaiTableAdapter
    Friend WithEvents ZPDRIS_klasifikatoriaiTableAdapter As ZKada_DbDataSetTableAdapters.ZPDRIS_klasifikatoriaiTableAdapter
    Friend WithEvents ZPDRIS_atributiniailaukaiTableAdapter As ZKada_DbDataSetTableAdapters.ZPDRIS_atributiniai_laukaiTableAdapter
    Friend WithEvents ZPDRIS_EO_savybesTableAdapter As ZKada_DbDataSetTableAdapters.ZPDRIS_EO_savybesTableAdapter

    Friend WithEvents SZNS_sluoksniaiTableAdapter As ZKada_DbDataSetTableAdapters.SZNS_sluoksniaiTableAdapter
    Friend WithEvents SZNS_klasifikatoriaiTableAdapter As ZKada_DbDataSetTableAdapters.SZNS_klasifikatoriaiTableAdapter
    Friend WithEvents SZNS_atributiniailaukaiTableAdapter As ZKada_DbDataSetTableAdapters.SZNS_atributiniai_laukaiTableAdapter

    Public Sub Initialize() Implements IExtensionApplication.Initialize

        Dim Kelias As String = funkcijos.GetAssemblyPath()
        ' The settings connection string is kept, and only its attached file is changed to
        ' ZKada_DB2.mdf next to the assembly. The file name is appended to Kelias with no
        ' separator, so Kelias must already end with one.
        constr = New SqlConnectionStringBuilder(My.Settings.ZKada_DbConnectionString) With {.AttachDBFilename = Kelias & "ZKada_DB2.mdf"}.ConnectionString

        Dim NR As RegistryKey
        Dim mano_sukurtas As Boolean = False
        Dim P2_liko_dienu As Integer 'liko_dienu
        Dim P4 As String() 'kompoID/action_Code/trukme
        Dim P4_sukomponuotas As String
        Dim Pasibaige As String

        Dim P4_kompoID As String
        Dim P4_action_Code As Integer
        Dim P4_trukme As Integer

        Dim P4_naujas_reg As String 'naujas užrašomas startas
        Dim gauta_data As Date
        Dim dabar As Date
        Dim panaudota As TimeSpan
        Dim panaudota_dienu As Integer
        Dim panaudota_int As Integer

        'Inicializavimas --------------------------------

        Dim fr As New Pranesimas
        fr.AppName.Text = sAppName
        fr.Timer1.Interval = 5000
        Try
            Dim CU As RegistryKey = Microsoft.Win32.Registry.CurrentUser
            Dim app_K As RegistryKey = CU.OpenSubKey("Software", True) 'kreipiamės į kompiuterio registrą
            ' The machine code is computed before the registry is searched, because both the
            ' comparison with P3 and the P4 owner check depend on it.
            kompoID = Licencijavimas.machineID() 'paskaičiuojam kompiuterio kodą

            ' On the first pass the program subkey is searched for. If it is absent, the bottom of
            ' the loop creates it and may seed it, and the next pass reads what was written. The
            ' loop ends only when the subkey is found.
            Do

                ' programKey must already exist under Software. Otherwise NR is Nothing,
                ' GetSubKeyNames throws, and the outer Catch reports an initialization error.
                NR = app_K.OpenSubKey(programKey) 'objektas Programos registras
                Dim rez() As String = NR.GetSubKeyNames 'rez() = visų programos registro poraktių pavadinimai
                For i = 0 To rez.Length - 1
                    ' The match ignores case, so a subkey differing only in letter case is treated
                    ' as the program's own entry.
                    If rez(i).Equals(sAppName, StringComparison.OrdinalIgnoreCase) Then
                        mano_sukurtas = True 'programos registro įrašas rastas
                        Dim NR2 As RegistryKey = NR.OpenSubKey(sAppName, True) 'NR2 registro įrašo objektas, kuriame yra duomenys
                        Try

                            ' P3 and P4 are decrypted with the MKey/MIV pair, while P1 and P2 use
                            ' the TrialKey/TrialIV pair.
                            P4_sukomponuotas = Licencijavimas.decrypt(CStr(NR2.GetValue("P3")), Licencijavimas.MKey(), Licencijavimas.MIV()) 'iššifruojam NR2 registre saugomą komponentą
                            Pasibaige = "Naudojamos 3 šalių programos:" & vbLf _
                                        & "   ArcShapeFile - © Ross Pickard;" & vbLf _
                                        & "   shapelib - © Frank Warmerdam;" & vbLf _
                                        & "   clipperlib - © Angus Johnson;" & vbLf _
                                        & "   pdfsharp - © empira Software GmbH, Troisdorf (Germany)."

                            ' When the decrypted P3 equals this machine's code, no day counting
                            ' happens at all and zkada_galioja stays True. Any other value,
                            ' including the seeded trial text, leads to the countdown below.
                            If P4_sukomponuotas <> kompoID Then 'tikrinam, ar komponentas nelygus kompiuterio kodui

                                ' P4 holds three slash-separated fields: owner machine code,
                                ' action code and duration in days. A missing field or a
                                ' non-numeric value throws here and is handled by the Catch at the
                                ' end of this block.
                                P4 = (Licencijavimas.decrypt(CStr(NR2.GetValue("P4")), Licencijavimas.MKey(), Licencijavimas.MIV())).Split("/"c) 'iššifruojam P4 ir išskaidom pagal '/'

                                'Iš P4 stringų masyvo konvertuojam reikšmes į INTEGER:

                                P4_kompoID = P4(0)
                                P4_action_Code = CInt(P4(1))
                                P4_trukme = CInt(P4(2))

                                P2_liko_dienu = CInt(Licencijavimas.decrypt(CStr(NR2.GetValue("P2")), Licencijavimas.TrialKey(), Licencijavimas.TrialIV())) 'iššifruojam likusių bandomųjų dienų skaičių

                                'Vienam kompiui:
                                If P4_kompoID = kompoID Then
                                    panaudota_int = P2_liko_dienu + P4_trukme
                                Else
                                    panaudota_int = P2_liko_dienu
                                End If

                                ' Expired case. The registry is not rewritten and the date is not
                                ' refreshed, so the program stays blocked on every later start
                                ' until the values are changed.
                                If panaudota_int <= 0 Then
                                    fr.ValidDays.Text = "0 d."
                                    fr.ValidDays.ForeColor = System.Drawing.Color.Red
                                    fr.Timer1.Interval = 10000
                                    fr.Message.Text = "Programos galiojimas pasibaigė." & vbLf & "Jei norite užsisakyti / pratęsti programos prenumeratą," & vbLf &
                                                        "el. p. adresu prenumerata@mail.example atsiųskite:" & vbLf & "1. užklausos kodą" & vbLf & "(-> ZKADA -> Nustatymai, mastelis -> Aktyvavimas);" _
                                                    & vbLf & "2. prenumeratos trukmę mėnesiais;" & vbLf & "3. savo rekvizitus, jei prenumeratą užsisakote pirmą kartą."
                                    zkada_galioja = False
                                Else


                                    'Nuskaitymas
                                    gauta_data = CDate(Licencijavimas.decrypt(CStr(NR2.GetValue("P1")), Licencijavimas.TrialKey(), Licencijavimas.TrialIV())) 'paskutinio paleidimo iššifruota data

                                    'Skaičiavimas
                                    dabar = System.DateTime.Today
                                    panaudota = dabar.Subtract(gauta_data)
                                    ' Abs makes a date in the future count as elapsed days too.
                                    ' For example, a stored date 5 days after today still charges
                                    ' 5 days.
                                    panaudota_dienu = Abs(panaudota.Days)
                                    'Pirma panaudotos dienos išskaičiuojamos iš bandomųjų dienų, likusios - iš prenumeratos trukmės
                                    If P2_liko_dienu >= panaudota_dienu Then

                                        P2_liko_dienu = P2_liko_dienu - panaudota_dienu

                                    Else
                                        ' Example: 3 trial days left, 60 subscription days, 10
                                        ' days elapsed. Trial drops to 0 and the duration becomes
                                        ' 60 - (10 - 3) = 53. If that went negative, it would be
                                        ' clamped to 0 on the next line.
                                        P4_trukme = P4_trukme - (panaudota_dienu - P2_liko_dienu) 'Trukmė: atimam panaudotas dienas, kurių neapėmė bandomosios
                                        P2_liko_dienu = 0
                                        If P4_trukme < 0 Then P4_trukme = 0
                                    End If

                                    'Įrašymas ir rodymas ekrane:
                                    panaudota_int = P2_liko_dienu + P4_trukme
                                    fr.ValidDays.Text = panaudota_int.ToString & " d."
                                    ' Colour rules: more than 5 days is green with the short
                                    ' notice; 1 to 5 days is orange with the renewal text and a
                                    ' 10-second display. A total of 0 after counting gets no
                                    ' colour change or message, but zkada_galioja stays True.
                                    If panaudota_int > 5 Then 'jei liko daugiau nei 5 d. - žalia spalva
                                        fr.ValidDays.ForeColor = System.Drawing.Color.Green
                                        fr.Message.Text = Pasibaige
                                    ElseIf panaudota_int > 0 Then 'jei liko 5 d. ar mažiau - oranžinė spalva
                                        fr.Timer1.Interval = 10000
                                        fr.ValidDays.ForeColor = System.Drawing.Color.Orange
                                        fr.Message.Text = Pasibaige & vbLf &
                                                        "Jei norite užsisakyti / pratęsti programos prenumeratą," & vbLf &
                                                                        "el. p. adresu prenumerata@mail.example atsiųskite:" & vbLf & "1. užklausos kodą" & vbLf & "(-> ZKADA -> Nustatymai, mastelis -> Aktyvavimas);" _
                                                                    & vbLf & "2. prenumeratos trukmę mėnesiais;" & vbLf & "3. savo rekvizitus, jei prenumeratą užsisakote pirmą kartą."
                                    End If


                                    'P2 - Bandomosios dienos; P4 - komponentas, aktyvavimo būdas, trukmė
                                    NR2.SetValue("P2", Licencijavimas.encrypt(CStr(P2_liko_dienu), Licencijavimas.TrialKey(), Licencijavimas.TrialIV()))
                                    NR2.SetValue("P4", Licencijavimas.encrypt(P4_kompoID & "/" & P4_action_Code.ToString & "/" & P4_trukme.ToString, Licencijavimas.MKey, Licencijavimas.MIV)) 'P4: komponentas, aktyvavimo būdas, trukmė (dienomis)

                                    P4_naujas_reg = Licencijavimas.encrypt(CStr(System.DateTime.Today), Licencijavimas.TrialKey(), Licencijavimas.TrialIV()) 'šifruojam šiandienos datą
                                    NR2.SetValue("P1", P4_naujas_reg, RegistryValueKind.String) 'įrašom paskutinio paleidimo datą


                                End If
                            End If
                            ' The key is closed and the search stops once the entry has been
                            ' handled. mano_sukurtas then ends the Do loop.
                            app_K.Close()
                            Exit For
                        Catch
                            ' Any failure while reading, decrypting or parsing the stored values
                            ' blocks the program. The Catch swallows the exception, so Initialize
                            ' continues to the check before the database step.
                            zkada_galioja = False
                            MsgBox("Problemos su " & sAppName & " apsauga. " & sAppName & " sustabdyta.", MsgBoxStyle.Critical, "Klaida")
                            app_K.Close()
                        End Try

                    End If
                Next
                If mano_sukurtas Then Exit Do

                'programos registro įrašas nesukurtas
                Dim NR1 As RegistryKey
                ' The program entry is created empty here. Trial values are written into it only
                ' when the C6 marker is missing from the separate key below.
                NR1 = app_K.OpenSubKey(programKey, True).CreateSubKey(sAppName) 'sukuriamas programos registro raktas
                Dim NR3 As RegistryKey
                ' A separate key under HKCU\System keeps the C6 marker. The marker decides whether
                ' the trial values are seeded, so they are seeded only once per user profile.
                NR3 = Registry.CurrentUser.OpenSubKey("System\BradeDex", True) ' Atidarom System\BradeDex registrą ir su juo dirbsim
                If IsNothing(NR3) Then
                    NR3 = Registry.CurrentUser.CreateSubKey("System\BradeDex")
                End If


                'Tikrinam, ar jau yra C6 raktas
                Dim rsK As RegistryKey
                Dim rsV As String
                Dim pual_nu_5 As Boolean = False
                ' If C6 is missing, rsK is Nothing and GetValue throws, which sets pual_nu_5. An
                ' existing C6 with no "Default" value does not throw, so it counts as present.
                Try
                    rsK = NR3.OpenSubKey("C6")
                    rsV = CStr(rsK.GetValue("Default"))
                Catch
                    pual_nu_5 = True
                End Try

                'jei tokio rakto nėra
                If pual_nu_5 Then
                    ' Creating the marker first means that later starts skip this seeding block.
                    NR3.CreateSubKey("C6")

                    Dim P1_Cod As String 'startasDate
                    Dim P2_Cod As String 'liko_dienu
                    Dim P3_Cod As String 'komponentas
                    Dim P4_Cod As String 'kompoID/action_Code/trukme
                    Dim P5_Cod As String 'startasDate
                    Dim P6_Cod As String

                    '---------------------------------------------------------------------------------------------------------------------------------------------------------
                    P1_Cod = Licencijavimas.encrypt(System.DateTime.Today.ToString, Licencijavimas.TrialKey(), Licencijavimas.TrialIV()) 'dabartinė data
                    ' The initial trial length is 30 days, stored as text and encrypted with the
                    ' trial key pair, as the countdown expects.
                    P2_Cod = Licencijavimas.encrypt("30", Licencijavimas.TrialKey(), Licencijavimas.TrialIV()) 'bandomųjų dienų skaičius

                    ' The seeded P3 differs from any machine code, so the next loop pass goes
                    ' through the day-counting branch.
                    P3_Cod = Licencijavimas.encrypt("Bandomasis", Licencijavimas.MKey(), Licencijavimas.MIV()) 'komponento pavadinimas

                    ' P4 starts as this machine's code with action code 0 and 0 days, which keeps
                    ' the three-field format that the parser expects.
                    P4_Cod = Licencijavimas.encrypt(kompoID & "/0/0", Licencijavimas.MKey(), Licencijavimas.MIV())
                    P5_Cod = Licencijavimas.encrypt(CStr(System.DateTime.Today.ToString), Licencijavimas.MKey(), Licencijavimas.MIV()) 'pradžios data

                    P6_Cod = Licencijavimas.encrypt("0", Licencijavimas.MKey(), Licencijavimas.MIV())


                    ' P1 to P6 are all stored as string values. The next pass of the loop reads P1
                    ' to P4 back.
                    NR1.SetValue("P1", P1_Cod, RegistryValueKind.String) 'įrašom pradžios datą
                    NR1.SetValue("P2", P2_Cod, RegistryValueKind.String) 'įrašom bandomųjų dienų skaičių
                    NR1.SetValue("P3", P3_Cod, RegistryValueKind.String) 'įrašom šifruotą komponento pavadinimą
                    NR1.SetValue("P4", P4_Cod, RegistryValueKind.String)

                    NR1.SetValue("P5", P5_Cod, RegistryValueKind.String) 'įrašom pačią pirmąją datą
                    NR1.SetValue("P6", P6_Cod, RegistryValueKind.String)

                End If

                NR3.Close()
                Microsoft.Win32.Registry.CurrentUser.Close()

            Loop

            ' When the licence check fails, database loading and scale setup are skipped and the
            ' status form is still shown.
            If Not zkada_galioja Then GoTo pab

            '----------------------------NUSTATYMAI-------------------------
            ZKadaDB = New ZKada_DbDataSet() 'sukuriamas bendras DB kintamasis

            Try
                ' Each adapter is created with its default connection, then pointed at constr
                ' before Fill. Without that step, Fill would use the settings file path instead of
                ' the file next to the assembly.
                Me.NustatymaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.nustatymaiTableAdapter 'VYKDYTINA PRIEŠ UŽPILDANT
                NustatymaiTableAdapter.Connection.ConnectionString = constr
                NustatymaiTableAdapter.Fill(ZKadaDB.nustatymai) 'įrašoma DB lentelės informacija į DB objektą



                '----------------------------ZPDRIS---------------------------
                Me.ZPDRIS_sluoksniaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_sluoksniaiTableAdapter
                ZPDRIS_sluoksniaiTableAdapter.Connection.ConnectionString = constr
                ZPDRIS_sluoksniaiTableAdapter.Fill(ZKadaDB.ZPDRIS_sluoksniai)


                Me.ZPDRIS_klasifikatoriaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_klasifikatoriaiTableAdapter
                ZPDRIS_klasifikatoriaiTableAdapter.Connection.ConnectionString = constr
                ZPDRIS_klasifikatoriaiTableAdapter.Fill(ZKadaDB.ZPDRIS_klasifikatoriai)

                Me.ZPDRIS_atributiniailaukaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_atributiniai_laukaiTableAdapter
                ZPDRIS_atributiniailaukaiTableAdapter.Connection.ConnectionString = constr
                ZPDRIS_atributiniailaukaiTableAdapter.Fill(ZKadaDB.ZPDRIS_atributiniai_laukai)

                Me.ZPDRIS_EO_savybesTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.ZPDRIS_EO_savybesTableAdapter
                ZPDRIS_EO_savybesTableAdapter.Connection.ConnectionString = constr
                ZPDRIS_EO_savybesTableAdapter.Fill(ZKadaDB.ZPDRIS_EO_savybes)

                '----------------------------SZNS---------------------------
                Me.SZNS_sluoksniaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.SZNS_sluoksniaiTableAdapter
                SZNS_sluoksniaiTableAdapter.Connection.ConnectionString = constr
                SZNS_sluoksniaiTableAdapter.Fill(ZKadaDB.SZNS_sluoksniai)


                Me.SZNS_klasifikatoriaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.SZNS_klasifikatoriaiTableAdapter
                SZNS_klasifikatoriaiTableAdapter.Connection.ConnectionString = constr
                SZNS_klasifikatoriaiTableAdapter.Fill(ZKadaDB.SZNS_klasifikatoriai)

                Me.SZNS_atributiniailaukaiTableAdapter = New ZKADA.ZKada_DbDataSetTableAdapters.SZNS_atributiniai_laukaiTableAdapter
                SZNS_atributiniailaukaiTableAdapter.Connection.ConnectionString = constr
                SZNS_atributiniailaukaiTableAdapter.Fill(ZKadaDB.SZNS_atributiniai_laukai)


            Catch ex As System.Exception
                ' A failure in any of the Fill calls stops initialization. Exit Sub skips both the
                ' DocumentActivated handler and the status form.
                MsgBox("Neveikia duomenų mainai su ZKada_DB2.mdf: " & ex.Message, MsgBoxStyle.Critical, "Klaida!")
                zkada_galioja = False
                Exit Sub
            End Try

            'Mastelio nuskaitymas iš DWG failo ir pritaikymas matmenų stiliams
            Try
                ' Any exception from the scale step, for example when no document is active, is
                ' swallowed by the empty Catch. Initialization then continues to register the
                ' handler.
                Using ADcDocL As DocumentLock = acadApp.DocumentManager.MdiActiveDocument.LockDocument
                Dim ADcDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
                Dim ADcEd As Editor = ADcDoc.Editor
                Dim ADcDb As Database = ADcDoc.Database

                ' The values are read while the document lock is held. mast is needed below for
                ' the dimension styles and for the message.
                mast = XrecordValdymas.ReadMastelis()
                XrecordValdymas.ReadLTscaleKoef()
                ZPDRISprojID = XrecordValdymas.ReadZPDRIS_projektotipas()

                Using tr1 As Transaction = ADcDb.TransactionManager.StartTransaction()
                    Dim zymeNuor As DimStyleTable 'matmenų stilių lentelė
                    Dim zymeNuoratrasa As DimStyleTableRecord 'matmenų stiliaus įrašas

                    zymeNuor = CType(tr1.GetObject(ADcDb.DimStyleTableId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead), DimStyleTable)

                    ' Only these three named dimension styles get the drawing scale. A style that
                    ' is missing from the drawing is skipped without error.
                    If zymeNuor.Has("zkada_riba") = True Then
                        zymeNuoratrasa = CType(tr1.GetObject(zymeNuor.Item("zkada_riba"), Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite), DimStyleTableRecord)
                        zymeNuoratrasa.Dimscale = mast
                    End If

                    If zymeNuor.Has("zkada_kiti") = True Then
                        zymeNuoratrasa = CType(tr1.GetObject(zymeNuor.Item("zkada_kiti"), Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite), DimStyleTableRecord)
                        zymeNuoratrasa.Dimscale = mast
                    End If

                    If zymeNuor.Has("zkada_kitos_linijos") = True Then
                        zymeNuoratrasa = CType(tr1.GetObject(zymeNuor.Item("zkada_kitos_linijos"), Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite), DimStyleTableRecord)
                        zymeNuoratrasa.Dimscale = mast
                    End If

                    ' Commit the changes and dispose of the transaction

                    tr1.Commit()
                End Using
                ADcDocL.Dispose()
                ' The printed denominator is mast times 1000. For example, mast 0.5 is shown as M
                ' 1:500.
                ADcEd.WriteMessage(vbLf & "(ZKada) Brėžinio mastelis M 1:" & mast * 1000 & vbLf)
                End Using
            Catch

            End Try


            ' The handler is added only after every earlier step succeeded, so on a licence or
            ' database failure docact never runs.
            AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentActivated, AddressOf docact

        Catch ex As System.Exception
            MsgBox("Programos '" & sAppName & "' Inicializavimo klaida: " & vbLf & ex.Message & vbLf & "Klaidos vieta:" & vbLf & ex.StackTrace, MsgBoxStyle.Critical, "Klaida")
            zkada_galioja = False
            Exit Sub

        End Try

pab:
        ' Reached both at the normal end and by GoTo pab when the licence has expired. The Exit
        ' Sub error paths never show the form.
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(fr)

    End Sub

    Public Sub Terminate() Implements IExtensionApplication.Terminate
        'Called just before the AutoCAD session ends.
    End Sub

    ''' <summary>
    ''' Runs each time a document becomes active. It refreshes mast and ZPDRISprojID from that
    ''' drawing but, unlike Initialize, does not change the dimension styles.
    ''' </summary>
    Public Sub docact(sender As Object, e As DocumentCollectionEventArgs)
        Using ADcDocL As DocumentLock = acadApp.DocumentManager.MdiActiveDocument.LockDocument
        mast = XrecordValdymas.ReadMastelis()
        ZPDRISprojID = XrecordValdymas.ReadZPDRIS_projektotipas()
        Dim ADcEd As Editor = acadApp.DocumentManager.MdiActiveDocument.Editor
        ' The lock is released before the message is written. End Using then calls Dispose a
        ' second time on the same lock.
        ADcDocL.Dispose()
        ADcEd.WriteMessage(vbLf & "(ZKada) Brėžinio mastelis M 1:" & mast * 1000 & vbLf)
        End Using
    End Sub


End Class
