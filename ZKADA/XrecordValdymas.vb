' Stores and reads custom data in the drawing's dictionaries, Xrecords and xdata. The named
' objects dictionary holds a coordinate-system record, a nested feature dictionary chain and a
' VR_mastelis dictionary of scale values. Each entity's extension dictionary holds a ZANR_UID
' string and string "data tables", with one Xrecord per row. A row's key is the table name plus
' its row number, and its first value repeats that number. addDataRow appends the highest number
' plus one, deleteDataRow removes a row and SortDataRows renumbers the rest to 1..n without gaps,
' which deleteAllDataRows and the single-row save_ helpers rely on. The Open…,
' SetCoordinateSystemLKS94 and ZANR_UID helpers work in the caller's transaction and never commit,
' while the table, scale and xdata-writing methods open and commit their own transactions.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Application = Autodesk.AutoCAD.ApplicationServices.Core.Application


''' <summary>
''' All members are module-level, so callers use them without a qualifier; the three private fields
''' below are the only shared state, and they are read but never reassigned here.
''' </summary>
Module XrecordValdymas

    ''' <summary>
    ''' Key of the dictionary that OpenFeatureDatasetDictionary finds or creates inside the named
    ''' objects dictionary; feature class dictionaries are nested under it by name.
    ''' </summary>
    Private FC_DictName As String = "ESRI_FEATURES"
    ''' <summary>
    ''' The same key is used at two levels, inside each feature class dictionary and inside each
    ''' entity's extension dictionary, so the attribute subdictionary has one name in both places.
    ''' </summary>
    Private FC_Attr As String = "ESRI_ATTRIBUTES"              ' LFH idarame duomenis
    ''' <summary>
    ''' Key of the Xrecord in the named objects dictionary that SetCoordinateSystemLKS94 creates or
    ''' overwrites.
    ''' </summary>
    Private PRJ_RecordName As String = "ESRI_PRJ"

    ' mano apibrėžtys
    Sub SetCoordinateSystemLKS94(ByVal db As Database, ByVal t As Transaction)

        Dim PRJDict As DBDictionary
        Dim myXrec As Xrecord
        Dim PRJ_Record As ObjectId

        ' The named objects dictionary is opened for write up front because a missing record has
        ' to be added to it in the Catch branch.
        PRJDict = t.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite)
        Try
            ' DBDictionary.GetAt throws when the key is absent, so the Try/Catch serves as the
            ' existence test; any other failure while opening also falls into the create branch.
            PRJ_Record = PRJDict.GetAt(PRJ_RecordName)
            ' if the record is there open it
            myXrec = t.GetObject(PRJ_Record, OpenMode.ForWrite)
        Catch
            ' if the record is not there create it
            myXrec = New Xrecord
            PRJDict.SetAt(PRJ_RecordName, myXrec)
            ' The new Xrecord is added to the caller's transaction after SetAt so it is committed
            ' or rolled back together with the caller's other changes; this method itself never
            ' commits.
            t.AddNewlyCreatedDBObject(myXrec, True)
            PRJ_Record = PRJDict.GetAt(PRJ_RecordName)
            ' Whether the record was found or just created, its whole data is then replaced by one
            ' type-1 text value, so repeated calls leave exactly one value rather than appending.
            myXrec = t.GetObject(PRJ_Record, OpenMode.ForWrite)
        End Try
        ' if the record is there 
        myXrec.Data = New ResultBuffer(New TypedValue(1, "PROJCS[""LKS_1994_Lithuania_TM"",GEOGCS[""GCS_LKS_1994"",DATUM[""D_Lithuania_1994"",SPHEROID[""GRS_1980"",6378137.0,298.257222101]],PRIMEM[""Greenwich"",0.0],UNIT[""Degree"",0.0174532925199433]],PROJECTION[""Transverse_Mercator""],PARAMETER[""False_Easting"",500000.0],PARAMETER[""False_Northing"",0.0],PARAMETER[""Central_Meridian"",24.0],PARAMETER[""Scale_Factor"",0.9998],PARAMETER[""Latitude_Of_Origin"",0.0],UNIT[""Meter"",1.0]]"))
    End Sub

    ' Function to open the ESRI_FEATURES dictionary
    Public Function OpenFeatureDatasetDictionary(ByVal db As Database, ByVal t As Transaction, ByVal mode As OpenMode) As DBDictionary
        Dim GEODIC As DBDictionary
        Dim FeatureDict As DBDictionary
        ' The named objects dictionary is opened in the caller's mode; in ForRead mode nothing can
        ' be created, so a missing dataset dictionary yields Nothing.
        GEODIC = t.GetObject(db.NamedObjectsDictionaryId, mode)
        Try
            ' GetAt throws for a missing key, which sends control to the Catch branch.
            FeatureDict = t.GetObject(GEODIC.GetAt(FC_DictName), mode)
            OpenFeatureDatasetDictionary = FeatureDict
        Catch
            If mode <> OpenMode.ForWrite Then
                OpenFeatureDatasetDictionary = Nothing
            Else
                ' Only reached in ForWrite mode, where the named objects dictionary is already
                ' open for write and can take the new entry.
                FeatureDict = New DBDictionary
                GEODIC.SetAt(FC_DictName, FeatureDict)
                t.AddNewlyCreatedDBObject(FeatureDict, True)
                ' Re-fetching through GetAt returns the dictionary now resident in the database,
                ' opened in the requested mode.
                FeatureDict = t.GetObject(GEODIC.GetAt(FC_DictName), mode)
                OpenFeatureDatasetDictionary = FeatureDict
            End If
            Exit Function
        End Try
    End Function

    Public Function OpenFeatureClassDictionary(ByVal db As Database,
                                         ByVal name As String,
                                         ByVal t As Transaction,
                                         ByVal mode As OpenMode) As DBDictionary
        ' In ForRead mode this can be Nothing; the GetAt call below then throws inside the Try, so
        ' a missing parent also ends in the Catch branch and returns Nothing. In ForWrite mode the
        ' parent is created first.
        Dim AcadItemDic As DBDictionary = OpenFeatureDatasetDictionary(db, t, mode) ' get the ESRI_FEATURES

        ' try to open the customer dictionary within the ESRI_FEATURES dictionary
        ' if not create it (if in create mode)

        Try
            ' The chain is named objects dictionary, then FC_DictName, then name; name is used as
            ' the key exactly as given.
            OpenFeatureClassDictionary = t.GetObject(AcadItemDic.GetAt(name), mode)
        Catch
            If mode = OpenMode.ForWrite Then
                Dim ItemDC As DBDictionary
                ItemDC = New DBDictionary
                AcadItemDic.SetAt(name, ItemDC)
                t.AddNewlyCreatedDBObject(ItemDC, True)
                ItemDC = t.GetObject(AcadItemDic.GetAt(name), mode)
                OpenFeatureClassDictionary = ItemDC
            Else
                OpenFeatureClassDictionary = Nothing
            End If
        End Try
    End Function

    Public Function OpenFeatureClassAttributeDictionary(ByVal db As Database,
                                         ByVal name As String,
                                         ByVal t As Transaction,
                                         ByVal mode As OpenMode) As DBDictionary
        ' Same chain one level deeper: in ForWrite mode every missing level is created on the way
        ' down, and in ForRead mode a missing level anywhere ends in Nothing through the Catch.
        Dim AcadItemDic As DBDictionary = OpenFeatureClassDictionary(db, name, t, mode)

        ' try to open the ESRI_ATTRIBUTES dictionary within the feature class dictionary
        ' if not create it (if in create mode)

        Try
            OpenFeatureClassAttributeDictionary = t.GetObject(AcadItemDic.GetAt(FC_Attr), mode)         ' bandymas bus pristabdytas čia kai sugeneruojamas klaida, catch
        Catch
            If mode = OpenMode.ForWrite Then
                Dim ItemDC As DBDictionary
                ItemDC = New DBDictionary
                AcadItemDic.SetAt(FC_Attr, ItemDC)
                t.AddNewlyCreatedDBObject(ItemDC, True)
                ItemDC = t.GetObject(AcadItemDic.GetAt(FC_Attr), mode)
                OpenFeatureClassAttributeDictionary = ItemDC
            Else
                OpenFeatureClassAttributeDictionary = Nothing
            End If
        End Try
    End Function

    ' --------------------------------------------------------------------------------
    Public Function OpenEntityAttributeDictionary(ByVal db As Database, ByVal ent As Entity, ByVal t As Transaction, ByVal mode As OpenMode) As DBDictionary

        ' first make sure there is an extension dictionary
        If ent.ExtensionDictionary.IsNull Then
            ' The extension dictionary is created even when mode is ForRead, so this method writes
            ' to an entity that has none; UpgradeOpen is needed because CreateExtensionDictionary
            ' requires the entity open for write.
            ent.UpgradeOpen()
            ent.CreateExtensionDictionary()
        End If

        ' open it
        ' if we are in create mode make sure the ESRI_ATTRIBUTES dictionary exists
        ' if not create it
        ' open the ESRI_ATTRIBUTES dictionary

        Dim extd As DBDictionary = t.GetObject(ent.ExtensionDictionary, OpenMode.ForWrite)
        ' The extension dictionary is opened ForWrite whatever the mode, so that the attribute
        ' subdictionary can be added to it in the Catch branch.
        Try
            Dim attd As DBDictionary = t.GetObject(extd.GetAt(FC_Attr), mode)
            OpenEntityAttributeDictionary = attd
        Catch
            ' Only ForWrite creates the missing subdictionary; ForRead returns Nothing, although
            ' the extension dictionary itself may just have been created above.
            If mode = OpenMode.ForWrite Then
                Dim attd As DBDictionary = New DBDictionary
                extd.SetAt(FC_Attr, attd)
                t.AddNewlyCreatedDBObject(attd, True)
                attd = t.GetObject(extd.GetAt(FC_Attr), mode)
                OpenEntityAttributeDictionary = attd
            Else
                OpenEntityAttributeDictionary = Nothing
            End If
        End Try
    End Function


    ''' <summary>
    ''' Reads an integer from the Xrecord under key dravirio_zpdrisprojtipas in the named objects
    ''' dictionary; every exception is swallowed, so a missing key, record or data returns 0.
    ''' </summary>
    Public Function ReadZPDRIS_projektotipas() As Integer
        Dim sld As Document = Application.DocumentManager.MdiActiveDocument
        Dim db = sld.Database
        Dim vrixprojekt_tip As Integer = 0                                              ' 1=rajoninis 2=srities 3 = dap
        Using t As Transaction = db.TransactionManager.StartTransaction
            Dim NOD As DBDictionary = t.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite) 'called NamedObjects Dictionary
            Try
                Dim myXrec As Xrecord
                myXrec = t.GetObject(NOD.GetAt("dravirio_zpdrisprojtipas"), OpenMode.ForRead)
                Dim rbValue As ResultBuffer = myXrec.Data
                ' Non-numeric values are skipped, and if several are numeric the last one wins; a
                ' record holding text "2" followed by real 3.0 gives 3.
                For Each tv As TypedValue In rbValue.AsArray
                    If IsNumeric(tv.Value) Then vrixprojekt_tip = tv.Value
                Next
            Catch
            End Try
            ' Nothing was changed, so the commit only ends the transaction; the result is already
            ' held in the local variable.
            t.Commit()
        End Using
        Return vrixprojekt_tip
    End Function

    ''' <summary>
    ''' ZANR_UID print_zonos suskaičiavimo nariai iš jų sudaryta zonos identifikacija. 
    ''' Vrixas įrašo ją į zonos objektus, identifikacijos ir sklypus.
    ''' </summary>
    ''' <param name="t"></param>
    ''' <param name="ent"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Read_ZANR_UID(ByVal t As Transaction, ByVal ent As Entity) As String
        Dim zid As String = ""
        ' An entity with no extension dictionary, no ZANR_UID record or no data returns the empty
        ' string, which Gaut_ZEO treats as having no identifier.
        If ent.ExtensionDictionary.IsNull Then Return zid
        Dim extd As DBDictionary = t.GetObject(ent.ExtensionDictionary, OpenMode.ForRead)
        If extd.Contains("ZANR_UID") Then
            Dim zanrXrec As Xrecord = t.GetObject(extd.GetAt("ZANR_UID"), OpenMode.ForRead)
            If Not zanrXrec.Data Is Nothing Then
                Dim iterator As IEnumerator = zanrXrec.Data.GetEnumerator
                ' Only the first value is read; Save_ZANR_UID writes a single type-1 text value in
                ' both of its branches.
                iterator.MoveNext()
                Dim tv As TypedValue = iterator.Current
                ' In Visual Basic a string compared with Nothing counts as equal when it is empty,
                ' so an empty stored value also leaves zid empty.
                If tv.Value <> Nothing Then zid = tv.Value.ToString()
            End If
        End If
        Return zid
    End Function
    ''' <summary>
    ''' Works in the caller's transaction and does not commit; ent must already be open through that
    ''' transaction, since only its open mode is upgraded here.
    ''' </summary>
    Public Sub Save_ZANR_UID(ByVal t As Transaction, ByVal ent As Entity, ByVal UID As String)
        Dim extd As DBDictionary, myXrec As Xrecord
        Dim xtd As ObjectId = ent.ExtensionDictionary
        If xtd.IsNull Then
            ent.UpgradeOpen()
            ent.CreateExtensionDictionary()
        End If
        extd = t.GetObject(ent.ExtensionDictionary, OpenMode.ForWrite) ' cia jei klaidingas id,tai užstringa!
        ' An existing record's data is replaced rather than appended to, so the entity keeps a
        ' single identifier.
        If extd.Contains("ZANR_UID") Then
            myXrec = t.GetObject(extd.GetAt("ZANR_UID"), OpenMode.ForWrite)
            myXrec.Data = New ResultBuffer(New TypedValue(1, UID))
        Else
            myXrec = New Xrecord
            myXrec.Data = New ResultBuffer(New TypedValue(1, UID))
            extd.SetAt("ZANR_UID", myXrec)
            ' The record is added to the transaction after SetAt so that it is committed with the
            ' caller's transaction.
            t.AddNewlyCreatedDBObject(myXrec, True)
        End If
    End Sub

    Public Function Gaut_ZEO(ByVal t As Transaction, ByVal ed As Editor, ByVal txt As DBText) As Entity ' nueina per visus atrinktus objektus iki tol kol randa pirma sutapima.
        Dim rt As Entity = Nothing                                                              ' jei neranda nieko graziana default nothing.
        ' An empty identifier skips the drawing-wide search entirely.
        Dim UID As String = Read_ZANR_UID(t, txt)
        If UID.Length > 0 Then
            ' The filter reads as AND(layer = txt.Layer, NOT(type Text)): indexes 0 and 5 bracket
            ' the AND and 2 and 4 bracket the NOT, so txt itself and other single-line texts are
            ' never candidates.
            Dim filterlist(5) As TypedValue
            filterlist.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
            filterlist.SetValue(New TypedValue(DxfCode.LayerName, txt.Layer), 1)
            filterlist.SetValue(New TypedValue(DxfCode.Operator, "<NOT"), 2)
            filterlist.SetValue(New TypedValue(DxfCode.Start, "Text"), 3)
            filterlist.SetValue(New TypedValue(DxfCode.Operator, "NOT>"), 4)
            filterlist.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 5)
            Dim fil As SelectionFilter = New SelectionFilter(filterlist)
            ' The status is not OK when nothing matches the filter, which leaves rt as Nothing.
            Dim sr As PromptSelectionResult = ed.SelectAll(fil)
            If sr.Status = PromptStatus.OK Then
                For Each sos As SelectedObject In sr.Value
                    Dim DBOb As Entity = t.GetObject(sos.ObjectId, OpenMode.ForRead)
                    ' Each candidate is opened in the caller's transaction, and the loop stops at
                    ' the first match, so when several entities share the identifier the one
                    ' returned depends on selection order.
                    If Read_ZANR_UID(t, DBOb) = UID Then rt = DBOb : Exit For
                Next
            End If
        End If

        Return rt
    End Function
    ' ---------------------------------------------------------------------------------------------------------
    ' mastelis zemelapyje
    Public Function ReadMastelis() As Single
        ' Reads record mast from the VR_mastelis dictionary, creating both on first use; a new
        ' record is seeded from the drawing's LTSCALE, so a drawing with LTSCALE 50 first returns
        ' 50.
        Dim sld As Document = Application.DocumentManager.MdiActiveDocument
        Dim db = sld.Database
        Dim mastelis As Single
        Using t As Transaction = db.TransactionManager.StartTransaction
            Try
                Dim NOD As DBDictionary = t.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite) 'called NamedObjects Dictionary
                Dim vrmastelis As DBDictionary
                Try
                    ' GetAt throws when VR_mastelis is missing, and the Catch builds it in the
                    ' named objects dictionary, which is already open for write.
                    vrmastelis = t.GetObject(NOD.GetAt("VR_mastelis"), OpenMode.ForRead)
                Catch
                    vrmastelis = New DBDictionary
                    NOD.SetAt("VR_mastelis", vrmastelis)
                    t.AddNewlyCreatedDBObject(vrmastelis, True)
                End Try
                Dim myXrec As Xrecord
                Try
                    myXrec = t.GetObject(vrmastelis.GetAt("mast"), OpenMode.ForRead)
                Catch
                    myXrec = New Xrecord
                    ' Type code 40 marks a real value; ReadXrecordData later turns it into a
                    ' string.
                    myXrec.Data = New ResultBuffer(New TypedValue(40, db.Ltscale))
                    ' Needed when the dictionary already existed and was opened ForRead above,
                    ' because SetAt requires write access.
                    vrmastelis.UpgradeOpen()
                    vrmastelis.SetAt("mast", myXrec)
                    t.AddNewlyCreatedDBObject(myXrec, True)
                End Try
                ' ReadXrecordData returns strings, and element 0 is converted to Single here, e.g.
                ' a stored 50.0 becomes "50" and then 50.
                mastelis = CType(ReadXrecordData(myXrec), String())(0)
                t.Commit()
                ' Returning inside Using still disposes the transaction, after the commit on the
                ' line above.
                Return mastelis
            Catch ex As Exception
                ' On any error the user sees an alert and mastelis keeps its default of 0 unless
                ' it was assigned before the failure.
                Application.ShowAlertDialog("Klaida, nes " & ex.Message & "!")
            End Try
            ' This commit runs only on the error path and keeps whatever dictionary or record was
            ' created before the failure.
            t.Commit()
        End Using
        Return mastelis
    End Function

    ''' <summary>
    ''' Writes the scale as the single type-40 value of record mast, creating VR_mastelis and the
    ''' record when they are missing; this is the value ReadMastelis returns later.
    ''' </summary>
    Public Sub SaveMastelis(ByVal mastelis As Single)
        Dim sld As Document = Application.DocumentManager.MdiActiveDocument
        Dim db = sld.Database
        Using t As Transaction = db.TransactionManager.StartTransaction
            Try
                Dim NOD As DBDictionary = t.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite) 'called NamedObjects Dictionary
                Dim vrmastelis As DBDictionary
                Try
                    vrmastelis = t.GetObject(NOD.GetAt("VR_mastelis"), OpenMode.ForRead)
                Catch
                    vrmastelis = New DBDictionary
                    NOD.SetAt("VR_mastelis", vrmastelis)
                    t.AddNewlyCreatedDBObject(vrmastelis, True)
                End Try
                Dim myXrec As Xrecord
                Try
                    ' An existing record is opened ForWrite and its data replaced, so it keeps one
                    ' value; if GetAt throws because the record is missing, a new one is built in
                    ' the Catch.
                    myXrec = t.GetObject(vrmastelis.GetAt("mast"), OpenMode.ForWrite)
                    myXrec.Data = New ResultBuffer(New TypedValue(40, mastelis))
                Catch
                    myXrec = New Xrecord
                    myXrec.Data = New ResultBuffer(New TypedValue(40, mastelis))
                    vrmastelis.UpgradeOpen()
                    vrmastelis.SetAt("mast", myXrec)
                    t.AddNewlyCreatedDBObject(myXrec, True)
                End Try
            Catch ex As Exception
                Application.ShowAlertDialog("Klaida, nes " & ex.Message & "!")
            End Try
            ' Commits even after an error alert, keeping any dictionary created before the
            ' failure.
            t.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Same pattern as ReadMastelis for record ltscf in the same VR_mastelis dictionary, but a
    ''' missing record is seeded with 1.0, so a drawing without it returns 1.
    ''' </summary>
    Public Function ReadLTscaleKoef() As Single
        Dim sld As Document = Application.DocumentManager.MdiActiveDocument
        Dim db = sld.Database
        Dim ltscf As Single
        Using t As Transaction = db.TransactionManager.StartTransaction
            Try
                Dim NOD As DBDictionary = t.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite) 'called NamedObjects Dictionary
                Dim vrmastelis As DBDictionary
                Try
                    vrmastelis = t.GetObject(NOD.GetAt("VR_mastelis"), OpenMode.ForRead)
                Catch
                    vrmastelis = New DBDictionary
                    NOD.SetAt("VR_mastelis", vrmastelis)
                    t.AddNewlyCreatedDBObject(vrmastelis, True)
                End Try
                Dim myXrec As Xrecord
                Try
                    myXrec = t.GetObject(vrmastelis.GetAt("ltscf"), OpenMode.ForRead)
                Catch
                    myXrec = New Xrecord
                    myXrec.Data = New ResultBuffer(New TypedValue(40, 1.0))
                    vrmastelis.UpgradeOpen()
                    vrmastelis.SetAt("ltscf", myXrec)
                    t.AddNewlyCreatedDBObject(myXrec, True)
                End Try
                ' The stored real comes back as a string and is converted to Single, e.g. 1.0
                ' becomes "1" and then 1.
                ltscf = CType(ReadXrecordData(myXrec), String())(0)
                t.Commit()
                Return ltscf
            Catch ex As Exception
                Application.ShowAlertDialog("Klaida, nes " & ex.Message & "!")
            End Try
            t.Commit()
        End Using
        Return ltscf
    End Function

    ''' <summary>
    ''' Counterpart of ReadLTscaleKoef: replaces or creates the single type-40 value of record
    ''' ltscf.
    ''' </summary>
    Public Sub SaveLTscaleKoef(ByVal ltscf As Single)
        Dim sld As Document = Application.DocumentManager.MdiActiveDocument
        Dim db = sld.Database
        Using t As Transaction = db.TransactionManager.StartTransaction
            Try
                Dim NOD As DBDictionary = t.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite) 'called NamedObjects Dictionary
                Dim vrmastelis As DBDictionary
                Try
                    vrmastelis = t.GetObject(NOD.GetAt("VR_mastelis"), OpenMode.ForRead)
                Catch
                    vrmastelis = New DBDictionary
                    NOD.SetAt("VR_mastelis", vrmastelis)
                    t.AddNewlyCreatedDBObject(vrmastelis, True)
                End Try
                Dim myXrec As Xrecord
                Try
                    myXrec = t.GetObject(vrmastelis.GetAt("ltscf"), OpenMode.ForWrite)
                    myXrec.Data = New ResultBuffer(New TypedValue(40, ltscf))
                Catch
                    myXrec = New Xrecord
                    myXrec.Data = New ResultBuffer(New TypedValue(40, ltscf))
                    vrmastelis.UpgradeOpen()
                    vrmastelis.SetAt("ltscf", myXrec)
                    t.AddNewlyCreatedDBObject(myXrec, True)
                End Try
            Catch ex As Exception
                Application.ShowAlertDialog("Klaida, nes " & ex.Message & "!")
            End Try
            t.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' įrašo į objektą duomenų eilutę
    ''' </summary>
    ''' <param name="entid"></param>
    ''' <param name="DataTableName"></param>
    ''' <param name="entdata"></param>
    ''' <remarks></remarks>
    Public Sub addDataRow(ByVal entid As ObjectId, ByVal DataTableName As String, ByVal entdata() As String)  ' Duomenų lentelės eilutės pridėjimo struktūra 
        Using t As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction() ' duomenys saugomi dictionaryje,kurio vardas atitinka duomenų lentelę1,2,3,... 
            Try                                                                                               ' eilutės saugomos Xrecorduose,vadinasi galima pasiekti kiekvieną lentelės langelį per 
                Dim entobjekt As Entity = t.GetObject(entid, OpenMode.ForRead)                                ' Xrecordo Xdataname indeksą,kuris sutampa su eilutės pirmu stulpeliu,narinkas 0!
                If entobjekt.ExtensionDictionary.IsNull = True Then
                    entobjekt.UpgradeOpen()
                    entobjekt.CreateExtensionDictionary()
                End If
                Dim extd As DBDictionary = t.GetObject(entobjekt.ExtensionDictionary, OpenMode.ForWrite)
                ' Row numbers already used by this table, sorted ascending; the new row takes the
                ' largest plus one, so keys XY1, XY2 and XY3 give 4, and an empty table starts at
                ' 1.
                Dim numbers As Array = ExtDicEntryNumbers_ToArray_Sort(extd, DataTableName)
                Dim newnum As Integer
                If numbers.Length = 0 Then newnum = 1 Else newnum = CInt(numbers(numbers.GetUpperBound(0))) + 1
                ' Element 0 of the caller's array is overwritten with the new row number, so the
                ' first column of every row repeats its key suffix; the caller sees this change
                ' because an array argument refers to the same array.
                entdata(0) = newnum
                Dim myXrec As New Xrecord
                Dim rb As New ResultBuffer
                For i As Integer = 0 To UBound(entdata) Step 1
                    ' Every value is stored as DxfCode.Text, so all columns come back as strings.
                    rb.Add(New TypedValue(DxfCode.Text, entdata(i)))
                Next
                myXrec.Data = rb

                ' The key is the table name followed directly by the number, the same form
                ' DataTableName & number that the other row methods build.
                extd.SetAt(DataTableName & newnum.ToString, myXrec)
                t.AddNewlyCreatedDBObject(myXrec, True)
            Catch ex As Exception
                Application.ShowAlertDialog("Klaida, nes " & ex.Message & "!")
            End Try
            ' The transaction is committed even after an error alert, so anything done before the
            ' failure is kept.
            t.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Istrina duomenu eilute,butina numeruoti lenteles isturiu eiliu dictionary eiliu numerius,todel sortinama.
    ''' </summary>
    ''' <param name="entid"></param>
    ''' <param name="DataTableName"></param>
    ''' <param name="rowID"></param>
    ''' <remarks></remarks>
    Public Sub deleteDataRow(ByVal entid As ObjectId, ByVal DataTableName As String, ByVal rowID As Integer)
        Using t As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Dim entobjekt As Entity = t.GetObject(entid, OpenMode.ForRead)
            Dim xrecordexist As Boolean = True
            Dim extd As DBDictionary = Nothing
            ' Any failure here, whether there is no extension dictionary or no key DataTableName &
            ' rowID, marks the row as absent and the method then changes nothing.
            Try
                extd = t.GetObject(entobjekt.ExtensionDictionary, OpenMode.ForRead)
                Dim myXdr As Xrecord = t.GetObject(extd.GetAt(DataTableName & rowID.ToString), OpenMode.ForRead)
            Catch
                xrecordexist = False
            End Try
            If xrecordexist Then
                ' The dictionary was opened ForRead; it is upgraded before Remove and stays open
                ' for write for the renames in SortDataRows.
                extd.UpgradeOpen()
                extd.Remove(DataTableName & rowID.ToString)
                ' Deleting row 2 from rows 1, 2, 3 and 4 leaves keys 1, 2 and 3, where the old
                ' rows 3 and 4 have become 2 and 3.
                SortDataRows(extd, DataTableName)                                              ' sortas butinas tam kad nebutu tusciu vietų tarp eiliu numeravime
            End If
            t.Commit()
        End Using
    End Sub
    Public Sub deleteAllDataRows(ByVal entid As ObjectId, ByVal DataTableName As String)
        Using t As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Dim entobjekt As Entity = t.GetObject(entid, OpenMode.ForRead)
            Dim extd As DBDictionary = Nothing
            ' An entity without an extension dictionary has no rows; opening its null id throws
            ' AutoCAD's own exception, which the SystemException below does not catch.
            If entobjekt.ExtensionDictionary.IsNull Then Return
            Try
                extd = t.GetObject(entobjekt.ExtensionDictionary, OpenMode.ForRead)
                Dim numbers As Array = ExtDicEntryNumbers_ToArray_Sort(extd, DataTableName)
                If numbers.Length > 0 Then
                    extd.UpgradeOpen()
                    ' Removes keys 1 to the highest row number, which covers the existing rows
                    ' while the numbering has no gaps, as SortDataRows keeps it after each
                    ' deleteDataRow.
                    For i As Integer = 1 To CInt(numbers(numbers.GetUpperBound(0))) Step 1
                        extd.Remove(DataTableName & i.ToString)
                    Next
                End If
            Catch exp As SystemException
                MsgBox("Klaida ištrinant duomenų lentelės " & DataTableName & " visus duomenis " & exp.ToString & "!", vbOKOnly, "Klaida!")
            End Try
            t.Commit()
        End Using
    End Sub

    '''
    ''' 
    ''' Panaikinus kai kurias eilutes,reikia padaryti kad eilučių numeriai atitiktų eilutės indeksus XrecordsDictionary
    ''' 
    '''
    Private Sub SortDataRows(ByRef extdic As DBDictionary, ByVal DataTableName As String)
        ' Walks the sorted numbers and gives them positions 1, 2, 3 and so on; rows already at
        ' their position are skipped, so numbers 1, 3 and 4 rename 3 to 2 and 4 to 3 and leave 1
        ' alone.
        Dim numbers As Array = ExtDicEntryNumbers_ToArray_Sort(extdic, DataTableName)
        If numbers.Length >= 1 Then
            ' extdic must already be open for write, since SetName is called on it directly; the
            ' nested transaction on the working database is used only to open the Xrecords.
            Using t As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
                Dim SortRecord As Xrecord
                Dim ind As Integer = 0
                For Each nmbr As Integer In numbers
                    ind += 1
                    If nmbr <> ind Then
                        ' Renaming in ascending order cannot collide: the target ind is smaller
                        ' than nmbr, and any earlier holder of that key was processed and renamed
                        ' before this step.
                        extdic.SetName(DataTableName & nmbr, DataTableName & ind) 'label the entry
                        SortRecord = t.GetObject(extdic.GetAt(DataTableName & ind), OpenMode.ForRead)
                        Dim oldData As Array = ReadXrecordData(SortRecord)
                        ' Column 0 is rewritten to match the new key, so the stored row number and
                        ' the key suffix stay equal.
                        oldData(0) = CStr(ind)
                        ModifyXrecordData(SortRecord, oldData) ' saugoma id reiksme
                    End If
                Next
                t.Commit()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' keičia duomenis Dictionary'je Xrecord tuose Xrecorduose.
    ''' </summary>
    ''' <param name="entid">Objekto id.</param>
    ''' <param name="DataTableName">Duomenų lentelės pavadinimas DataDictionary'je.</param>
    ''' <param name="rowID">Duomenų eilutės id.</param>
    ''' <param name="entdata">Modifikuojami duomenys.</param>
    ''' <remarks></remarks>
    Public Sub modifyDataRow(ByVal entid As ObjectId, ByVal DataTableName As String, ByVal rowID As Integer, ByVal entdata() As String)
        Using t As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Dim entobjekt As Entity = t.GetObject(entid, OpenMode.ForRead)
            Dim modyfyXrecord As Boolean = True
            Dim nextXrec As Xrecord = Nothing
            Dim extd As DBDictionary = Nothing
            ' A missing extension dictionary or row leaves the drawing untouched and nothing is
            ' created, so a new row has to be added with addDataRow.
            Try
                extd = t.GetObject(entobjekt.ExtensionDictionary, OpenMode.ForRead)
                nextXrec = t.GetObject(extd.GetAt(DataTableName & rowID.ToString), OpenMode.ForRead)
            Catch
                modyfyXrecord = False
            End Try
            ' The row's values are replaced wholesale by entdata, including column 0, which is
            ' written as given rather than reset to rowID.
            If modyfyXrecord Then ModifyXrecordData(nextXrec, entdata)
            t.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Nuskaito nurodytos lentelės nurodytos eilutės duomenis.
    ''' </summary>
    ''' <param name="entid">Objekto id.</param>
    ''' <param name="DataTableName">Lentelės pavadinimas (taip yra pavadintas dictionary).</param>
    ''' <param name="rowID">Eilutės numeris.</param>
    ''' <returns>Eilutės duomenis.</returns>
    ''' <remarks></remarks>
    Public Function ReadDataRow(ByVal entid As ObjectId, ByVal DataTableName As String, ByVal rowID As Integer) As Array
        ' Starts as an empty array, which saveriba and the save_ helpers test with Length = 0 to
        ' detect a missing row.
        Dim EntData(-1) As String
        Using t As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Dim entobjekt As Entity = t.GetObject(entid, OpenMode.ForRead)
            Dim xrecordexist As Boolean = True
            Dim nextXrec As Xrecord = Nothing
            Try
                Dim extd As DBDictionary = t.GetObject(entobjekt.ExtensionDictionary, OpenMode.ForRead)
                nextXrec = t.GetObject(extd.GetAt(DataTableName & rowID.ToString), OpenMode.ForRead)
            Catch
                xrecordexist = False
            End Try
            If xrecordexist Then EntData = ReadXrecordData(nextXrec)
            t.Commit()
        End Using
        Return EntData
    End Function

    ''' <summary>
    ''' Gauna tekstinės informacinės eilutės duomenų numerius ir surašo į masyvą, tas numeris nėra eilutės indeksuotojo duomenyje stulpelis(numeris saugomo xrec turinio viduje) o sąrašo ESRI_ATTRIBUTES "raktas,vardas" poroje. 
    ''' </summary>
    ''' <param name="extdic"></param>
    ''' <param name="DataTableName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ExtDicEntryNumbers_ToArray_Sort(ByVal extdic As DBDictionary, ByVal DataTableName As String) As Array
        Dim DataNumbers(-1) As Integer
        For Each found As DBDictionaryEntry In extdic
            ' Each key is passed to isk_txt_nr; element 0 of the result is compared with the table
            ' name and element 1 is kept as the row number, so keys that belong to other tables in
            ' the same dictionary are skipped.
            Dim key_text_int As Array = isk_txt_nr(found.Key)
            If key_text_int(0) = DataTableName Then
                ReDim Preserve DataNumbers(UBound(DataNumbers) + 1)
                DataNumbers(UBound(DataNumbers)) = key_text_int(1)
            End If
        Next
        ' Sorted ascending, so the last element is the highest row number, which addDataRow and
        ' deleteAllDataRows read.
        Array.Sort(DataNumbers)
        Return DataNumbers
    End Function


    ''' <summary>
    ''' Grąžina objekto metaduomenų eilučių numerius masyve.
    ''' </summary>
    ''' <param name="entid">Objekto id.</param>
    ''' <param name="DataTableName">Duomenų lentelės pavadinimas.</param>
    ''' <returns>int Array.</returns>
    ''' <remarks></remarks>
    Private Function DataNumbers_ToArray(ByVal entid As ObjectId, ByVal DataTableName As String) As Array
        Dim DataNumbers(-1) As Integer
        Using t As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Dim entobjekt As Entity = t.GetObject(entid, OpenMode.ForRead)
            ' An entity without an extension dictionary gives an empty array.
            If entobjekt.ExtensionDictionary.IsNull = False Then DataNumbers = ExtDicEntryNumbers_ToArray_Sort(t.GetObject(entobjekt.ExtensionDictionary, OpenMode.ForRead), DataTableName)
            t.Commit()
        End Using
        Return DataNumbers
    End Function

    ''' <summary>
    ''' Modifikuoja duomenis saugojamus Xrecorde.
    ''' </summary>
    ''' <param name="Xrec">Xrecordo objektas.</param>
    ''' <param name="entdata">Nauji duomenys.</param>
    ''' <remarks></remarks>
    Private Sub ModifyXrecordData(ByRef Xrec As Xrecord, ByVal entdata() As String)
        ' The record may arrive opened ForRead and is upgraded here, so the transaction that
        ' opened it must still be active.
        Xrec.UpgradeOpen()
        Dim rb As New ResultBuffer
        ' Every value is written as DxfCode.Text, just as addDataRow writes them.
        For i As Integer = 0 To UBound(entdata) Step 1
            rb.Add(New TypedValue(DxfCode.Text, entdata(i)))
        Next
        Xrec.Data = rb
    End Sub

    ''' <summary>
    ''' Nuskaito duomenis saugomus Xrecorde.
    ''' </summary>
    ''' <param name="Xrec">Xrecorde.</param>
    ''' <returns>String array.</returns>
    ''' <remarks></remarks>
    Private Function ReadXrecordData(ByVal Xrec As Xrecord) As Array
        Dim EntData(-1) As String
        Dim buff As ResultBufferEnumerator = Xrec.Data.GetEnumerator()
        While buff.MoveNext
            Dim nextValue As TypedValue = buff.Current
            ReDim Preserve EntData(UBound(EntData) + 1)
            ' Each value becomes a string through ToString whatever its type code, so a type-40
            ' real 1.0 yields "1".
            EntData(UBound(EntData)) = nextValue.Value.ToString()
        End While
        Return EntData
    End Function

    Private Function XrecColCount(ByVal xrec As Xrecord) As Integer
        ' Returns the index of the last value, not the count: three values give 2 and an empty
        ' buffer gives -1, which is the upper-bound form ReDim expects.
        Dim nr As Integer = -1
        Dim buff As ResultBufferEnumerator = xrec.Data.GetEnumerator()
        While buff.MoveNext
            Dim nextValue As TypedValue = buff.Current
            nr += 1
        End While
        Return nr
    End Function

    ''' <summary>
    ''' Nuskaito visas duomenų lentelės eilutes, grąžina dvimatį masyvą
    ''' </summary>
    ''' <param name="entid"></param>
    ''' <param name="DataTableName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadDataRows(ByVal entid As ObjectId, ByVal DataTableName As String) As Array
        ' When the table has no rows, a 1-by-1 array whose only element is Nothing is returned;
        ' SavePolylineVertexToXrecord checks element (0, 0) for exactly this case.
        Dim EntDatas(0, 0) As String
        Using t As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Dim entobjekt As Entity = t.GetObject(entid, OpenMode.ForRead)
            ' Opens a nested transaction of its own on the working database, inside the one
            ' started above.
            Dim DataNumbers As Array = DataNumbers_ToArray(entid, DataTableName)
            If DataNumbers.Length > 0 Then
                ' Rows are placed in sorted row order, so array row 0 holds the table row with the
                ' smallest number.
                Dim rws As Integer = DataNumbers.GetUpperBound(0)
                Dim extd As DBDictionary = t.GetObject(entobjekt.ExtensionDictionary, OpenMode.ForRead)
                Dim nextXrec As Xrecord
                Dim cls As Integer = 0
                For Each ns As Integer In DataNumbers
                    nextXrec = t.GetObject(extd.GetAt(DataTableName & ns.ToString), OpenMode.ForRead)
                    ' A first pass finds the widest row so that one rectangular array fits all
                    ' rows; for rows with 3 and 5 values, cls ends up as 4.
                    If cls < XrecColCount(nextXrec) Then cls = XrecColCount(nextXrec)
                Next
                ReDim EntDatas(rws, cls)
                Dim ir As Integer = -1
                For Each ns As Integer In DataNumbers
                    ir += 1
                    nextXrec = t.GetObject(extd.GetAt(DataTableName & ns.ToString), OpenMode.ForRead)
                    Dim ks As Integer = -1
                    Dim buff As ResultBufferEnumerator = nextXrec.Data.GetEnumerator()
                    While buff.MoveNext
                        Dim nextValue As TypedValue = buff.Current
                        ks += 1
                        EntDatas(ir, ks) = nextValue.Value.ToString()
                    End While
                    ' Shorter rows are padded with empty strings, so only the no-rows case leaves
                    ' Nothing in the result.
                    If ks < cls Then
                        For i As Integer = ks + 1 To cls Step 1
                            EntDatas(ir, i) = ""
                        Next
                    End If
                Next
            End If
            t.Commit()
        End Using
        Return EntDatas
    End Function


    Public Sub saveriba(ByVal entid As ObjectId, ByVal DataTableName As String, ByVal ribdata() As String)
        ' When row 1 is missing, a placeholder row with 75 empty slots (indexes 0 to 74) is added
        ' first; addDataRow sets slot 0 to 1, and the modify step then replaces the whole row with
        ' ribdata.
        If ReadDataRow(entid, DataTableName, 1).Length = 0 Then
            Dim neg(74) As String ' 6-ojo priedo nariu skaicius 
            addDataRow(entid, DataTableName, neg) ' visi narai tusti
        End If
        modifyDataRow(entid, DataTableName, 1, ribdata)
    End Sub

    Public Sub save_6priedas(ByVal data() As String)
        ' Each save_ helper treats row 1 of its table on the entity in MyCommands.ribosID as the
        ' only record: the first call creates it through addDataRow and later calls overwrite it.
        Dim id As ObjectId = MyCommands.ribosID
        If ReadDataRow(id, "6priedas", 1).Length = 0 Then
            ' addDataRow writes 1 into data(0), and the caller's array shows that change too.
            addDataRow(id, "6priedas", data)
        Else
            modifyDataRow(id, "6priedas", 1, data)
        End If
    End Sub

    Public Sub save_9priedas(ByVal data() As String)
        Dim id As ObjectId = MyCommands.ribosID
        ' The same single-row pattern as save_6priedas, for table 9priedas.
        If ReadDataRow(id, "9priedas", 1).Length = 0 Then
            addDataRow(id, "9priedas", data)
        Else
            modifyDataRow(id, "9priedas", 1, data)
        End If
    End Sub

    Public Sub save_12priedas(ByVal data() As String)
        Dim id As ObjectId = MyCommands.ribosID
        ' The same single-row pattern, for table 12priedas.
        If ReadDataRow(id, "12priedas", 1).Length = 0 Then
            addDataRow(id, "12priedas", data)
        Else
            modifyDataRow(id, "12priedas", 1, data)
        End If
    End Sub

    Public Sub save_matininkas(ByVal data() As String)
        Dim id As ObjectId = MyCommands.ribosID
        ' The same single-row pattern, for table dravirio_matininkas.
        If ReadDataRow(id, "dravirio_matininkas", 1).Length = 0 Then
            addDataRow(id, "dravirio_matininkas", data)
        Else
            modifyDataRow(id, "dravirio_matininkas", 1, data)
        End If
    End Sub

    Public Sub save_skaiciavimai(ByVal data() As String)
        Dim id As ObjectId = MyCommands.ribosID
        ' The same single-row pattern, for table skaiciavimai.
        If ReadDataRow(id, "skaiciavimai", 1).Length = 0 Then
            addDataRow(id, "skaiciavimai", data)
        Else
            modifyDataRow(id, "skaiciavimai", 1, data)
        End If
    End Sub

    'RibuXY
    Public Function PolylineVertexToArray(ByVal PolylineID As ObjectId) As Array
        ' One row per vertex: column 0 holds the vertex index, column 1 the point's Y and column 2
        ' its X, all as strings; a three-vertex polyline gives a 3-by-3 array.
        Dim XY(0, 2) As String
        ' The transaction is disposed without Commit, which aborts it; the polyline is only read,
        ' so nothing is lost.
        Using t As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Dim ribos As Polyline = t.GetObject(PolylineID, OpenMode.ForRead)
            Dim lastnr = ribos.NumberOfVertices - 1
            ReDim XY(lastnr, 2)
            Dim point2d As Point2d
            For i As Integer = 0 To lastnr Step 1
                point2d = ribos.GetPoint2dAt(i)
                XY(i, 0) = i
                XY(i, 1) = point2d.Y ' Source X
                XY(i, 2) = point2d.X ' Source Y
            Next
        End Using
        Return XY
    End Function

    Public Sub SavePolylineVertexToXrecord()
        ' ReadDataRows has Nothing at (0, 0) only when the XY table has no rows, so any existing
        ' rows are removed before they are rewritten.
        If Not IsNothing(ReadDataRows(MyCommands.ribosID, "XY")(0, 0)) Then
            deleteAllDataRows(MyCommands.ribosID, "XY")
        End If
        Dim source As Array = PolylineVertexToArray(MyCommands.ribosID)
        Dim xyz(2) As String
        For i As Integer = 0 To source.GetUpperBound(0) Step 1
            ' Element 0 is left for addDataRow to fill with the row number, so each stored row is
            ' number, Y, X; the array is reused because its values are added to the row's buffer
            ' before the next pass changes them.
            xyz(1) = source(i, 1)
            xyz(2) = source(i, 2)
            ' Each call opens and commits its own transaction, so a polyline with n vertices
            ' produces n transactions and rows XY1 to XYn.
            addDataRow(MyCommands.ribosID, "XY", xyz)
        Next
    End Sub

    Public Function ReadEntityXData(ByVal ent As Entity, ByVal laukas As String) As String
        Dim XdataValue As String = ""
        ' The application name is ZKADA_TSZNS_ plus the field name, so each field has its own
        ' xdata block; the first type-1000 string in it is returned, or the empty string when
        ' there is none.
        Dim xval As ResultBuffer = ent.GetXDataForApplication("ZKADA_TSZNS_" & laukas)
        If Not IsNothing(xval) Then
            Dim iterator As ResultBufferEnumerator = xval.GetEnumerator
            While iterator.MoveNext
                Dim tv As TypedValue = iterator.Current
                If tv.TypeCode = 1000 Then
                    XdataValue = tv.Value.ToString()
                    Exit While
                End If
            End While
        End If
        Return XdataValue
    End Function


    Public Function ReadEntityXData(ByVal ent As Entity, ByVal laukai() As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow) As String()
        Dim XdataValue(-1) As String
        ' The result has one element per row of laukai, in the same order; missing xdata gives an
        ' empty string, while xdata without a 1000 string leaves that element Nothing.
        For Each LAUK As ZKada_DbDataSet.SZNS_atributiniai_laukaiRow In laukai
            ReDim Preserve XdataValue(UBound(XdataValue) + 1)
            Dim xval As ResultBuffer = ent.GetXDataForApplication("ZKADA_TSZNS_" & LAUK.Pavadinimas)
            If Not IsNothing(xval) Then
                Dim iterator As ResultBufferEnumerator = xval.GetEnumerator
                While iterator.MoveNext
                    Dim tv As TypedValue = iterator.Current
                    If tv.TypeCode = 1000 Then
                        XdataValue(UBound(XdataValue)) = tv.Value.ToString()
                        Exit While
                    End If
                End While
            Else
                XdataValue(UBound(XdataValue)) = ""
            End If
        Next
        Return XdataValue
    End Function

    Public Sub WriteEntityXData(ByVal ent As Entity, ByVal laukas As String, ByVal reiksme As String)
        Dim Document As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = Document.Database
        laukas = "ZKADA_TSZNS_" & laukas
        Using t As Transaction = db.TransactionManager.StartTransaction()
            ' An xdata application name has to be registered in the RegAppTable before an entity
            ' can use it, so it is added on first use within this transaction.
            Dim rgTbl As RegAppTable = t.GetObject(db.RegAppTableId, OpenMode.ForRead)
            If Not rgTbl.Has(laukas) Then
                Dim rgt As New RegAppTableRecord
                rgt.Name = laukas
                rgTbl.UpgradeOpen()
                rgTbl.Add(rgt)
                t.AddNewlyCreatedDBObject(rgt, True)
            End If
            ' ent must already be open in a transaction that is active on this document, since
            ' only its open mode is upgraded here.
            ent.UpgradeOpen()
            ' Assigning a buffer that holds only the application name removes that application's
            ' existing xdata and leaves other applications' xdata in place; an empty reiksme
            ' therefore clears the field.
            ent.XData = New ResultBuffer(New TypedValue(DxfCode.ExtendedDataRegAppName, laukas))
            Dim rb As ResultBuffer = New ResultBuffer()
            If reiksme.Length > 0 Then
                rb.Add(New TypedValue(DxfCode.ExtendedDataRegAppName, laukas))
                rb.Add(New TypedValue(DxfCode.ExtendedDataAsciiString, reiksme))
                ' The value is written as one type-1000 string under the field's own application
                ' name.
                ent.XData = rb
            End If
            t.Commit()
        End Using
    End Sub

    Public Sub WriteEntityXData(ByVal ent As Entity, ByVal data As Dictionary(Of String, String))
        Dim Document As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = Document.Database
        Using t As Transaction = db.TransactionManager.StartTransaction()
            ' Each key is handled as in the single-field overload: registered if needed, cleared,
            ' then written only when its value is non-empty; other fields keep their xdata because
            ' each uses its own application name.
            For Each kv In data.Keys
                Dim value As String = data(kv)
                ' The value is looked up before the key is prefixed, because the dictionary holds
                ' unprefixed keys.
                kv = "ZKADA_TSZNS_" & kv
                Dim rgTbl As RegAppTable = t.GetObject(db.RegAppTableId, OpenMode.ForRead)
                If Not rgTbl.Has(kv) Then
                    Dim rgt As New RegAppTableRecord
                    rgt.Name = kv
                    rgTbl.UpgradeOpen()
                    rgTbl.Add(rgt)
                    t.AddNewlyCreatedDBObject(rgt, True)
                End If
                ent.UpgradeOpen()
                ent.XData = New ResultBuffer(New TypedValue(DxfCode.ExtendedDataRegAppName, kv))
                Dim rb As ResultBuffer = New ResultBuffer()
                If value.Length > 0 Then
                    rb.Add(New TypedValue(DxfCode.ExtendedDataRegAppName, kv))
                    rb.Add(New TypedValue(DxfCode.ExtendedDataAsciiString, value))
                    ent.XData = rb
                End If
            Next
            t.Commit()
        End Using
    End Sub
End Module
