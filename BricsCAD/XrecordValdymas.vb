' Stores and reads plug-in data in the drawing database through dictionaries, Xrecords and XData.
' The named objects dictionary holds a projection Xrecord, a nested feature dataset, feature class
' and attribute dictionary chain, a project-type record, and the two scale values under
' "VR_mastelis". Per-entity extension dictionaries hold a UID record and "data tables": each row
' is an Xrecord keyed by table name plus a 1-based row number, and its first text value repeats
' that number. addDataRow appends rows, deleteDataRow removes one and renumbers the rest through
' SortDataRows, and ReadDataRows builds a 2D string array from them. The Open*, UID and Gaut_ZEO
' routines work inside a transaction the caller passes in and leave committing to it, while the
' other public routines start and commit their own.
Imports Teigha.DatabaseServices
Imports Teigha.Geometry

Imports Bricscad.ApplicationServices
Imports Bricscad.EditorInput

Imports ZKada_DbDataSet

Module XrecordValdymas

    ''' <summary>
    ''' Key of the feature dataset dictionary inside the named objects dictionary. Feature class
    ''' dictionaries are nested under it by name.
    ''' </summary>
    Private FC_DictName As String = "ESRI_FEATURES"
    ''' <summary>
    ''' Key of an attribute dictionary. The same key is used inside a feature class dictionary and
    ''' inside an entity's extension dictionary.
    ''' </summary>
    Private FC_Attr As String = "ESRI_ATTRIBUTES"
    ''' <summary>
    ''' Key of the Xrecord in the named objects dictionary that holds the projection text.
    ''' </summary>
    Private PRJ_RecordName As String = "ESRI_PRJ"

    ''' <summary>
    ''' Gets or creates the projection Xrecord, then replaces its whole data with one group-code-1
    ''' string on every call. Runs in the caller's transaction, so nothing persists until the caller
    ''' commits.
    ''' </summary>
    Public Sub SetCoordinateSystemLKS94(ByVal db As Database, ByVal t As Transaction)

        ' Open the Named Object's Dictionary for Write
        Dim nod As DBDictionary = TryCast(t.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite, False), DBDictionary)
        Dim xr As Xrecord

        ' Check for existing XRecord and create if it doesn't exist yet
        Try
            ' GetAt throws when the key is missing, so the Catch is the creation path. Any other
            ' failure on this line also ends up there.
            xr = TryCast(t.GetObject(nod.GetAt(PRJ_RecordName), OpenMode.ForWrite, False), Xrecord)
        Catch
            xr = New Xrecord()
            ' The new Xrecord is first added to the dictionary and then registered with the
            ' transaction. It is then fetched again through the transaction, so xr refers to the
            ' transaction-managed open object.
            nod.SetAt(PRJ_RecordName, xr)
            t.AddNewlyCreatedDBObject(xr, True)
            xr = TryCast(t.GetObject(nod.GetAt(PRJ_RecordName), OpenMode.ForWrite, False), Xrecord)
        End Try

        ' Line represents projection information (.prj) for Lithuania
        Dim aLine As String = "PROJCS[""LKS_1994_Lithuania_TM"",GEOGCS[""GCS_LKS_1994"",DATUM[""D_Lithuania_1994"",SPHEROID[""GRS_1980"",6378137.0,298.257222101]],PRIMEM[""Greenwich"",0.0],UNIT[""Degree"",0.0174532925199433]],PROJECTION[""Transverse_Mercator""],PARAMETER[""False_Easting"",500000.0],PARAMETER[""False_Northing"",0.0],PARAMETER[""Central_Meridian"",24.0],PARAMETER[""Scale_Factor"",0.9998],PARAMETER[""Latitude_Of_Origin"",0.0],UNIT[""Meter"",1.0]]"

        ' Shove the projection line directly into the Xrecord
        xr.Data = New ResultBuffer(New TypedValue(1, aLine))

    End Sub

    ' Lookup and return a FeatureDataset dictionary, or create in the specified mode
    Public Function OpenFeatureDatasetDictionary(ByVal db As Database, ByVal t As Transaction, ByVal mode As OpenMode) As DBDictionary

        ' The named objects dictionary is opened in the caller's mode. With ForRead, a missing
        ' dataset dictionary is reported as Nothing rather than created.
        Dim nod As DBDictionary = TryCast(t.GetObject(db.NamedObjectsDictionaryId, mode, False), DBDictionary)
        Dim fc As DBDictionary = Nothing

        Try
            ' A missing key makes GetAt throw. Control then moves to the Catch, which either gives
            ' up or creates the dictionary.
            fc = TryCast(t.GetObject(nod.GetAt(FC_DictName), mode, False), DBDictionary)
            OpenFeatureDatasetDictionary = fc
        Catch
            ' Only write mode may create entries, so read-only callers get Nothing for a missing
            ' dictionary.
            If mode <> OpenMode.ForWrite Then
                OpenFeatureDatasetDictionary = Nothing
                Exit Function
            End If
            ' Creation order: attach to the parent under FC_DictName, then register the new object
            ' with the transaction.
            fc = New DBDictionary()
            nod.SetAt(FC_DictName, fc)
            t.AddNewlyCreatedDBObject(fc, True)

            ' Can't upgrade from Read to Write after the AddNew call for some reason
            fc = TryCast(t.GetObject(nod.GetAt(FC_DictName), mode, False), DBDictionary)
            OpenFeatureDatasetDictionary = fc
        End Try

    End Function

    ''' <summary>
    ''' Looks up the feature class dictionary called name under the feature dataset dictionary, or
    ''' creates it in write mode. With ForRead and a missing dataset dictionary, nod is Nothing, the
    ''' GetAt call throws, and the Catch returns Nothing. A missing parent and a missing class
    ''' therefore look the same to the caller.
    ''' </summary>
    Public Function OpenFeatureClassDictionary(ByVal db As Database, ByVal name As String, ByVal t As Transaction, ByVal mode As OpenMode) As DBDictionary

        ' Open the FeatureDatsets dictionary
        Dim nod As DBDictionary = OpenFeatureDatasetDictionary(db, t, mode)

        Try
            ' Try to look up the FeatureClass within the FeatureDatasets dictionary
            OpenFeatureClassDictionary = TryCast(t.GetObject(nod.GetAt(name), mode, False), DBDictionary)
        Catch
            ' In read mode a missing class is reported as Nothing. No dictionary is added.
            If mode <> OpenMode.ForWrite Then
                OpenFeatureClassDictionary = Nothing
                Exit Function
            End If

            ' Created the same way as the dataset dictionary: SetAt, then AddNewlyCreatedDBObject,
            ' then a fresh GetObject in the requested mode.
            Dim fc As DBDictionary = New DBDictionary()
            nod.SetAt(name, fc)
            t.AddNewlyCreatedDBObject(fc, True)
            fc = t.GetObject(nod.GetAt(name), mode, False)
            OpenFeatureClassDictionary = fc
        End Try

    End Function

    ' Lookup and return a FeatureClass's Attribute dictionary, or create in the specified mode
    Public Function OpenFeatureClassAttributeDictionary(ByVal db As Database, ByVal name As String, ByVal t As Transaction, ByVal mode As OpenMode) As DBDictionary

        ' Open the FeatureClass dictionary inside within the FeatureDatasets dictionary
        Dim nod As DBDictionary = OpenFeatureClassDictionary(db, name, t, mode)

        ' Third level of the chain: feature dataset, then feature class, then attributes. In read
        ' mode a missing level anywhere makes nod Nothing or GetAt throw, and the function returns
        ' Nothing.
        Try
            ' Try to look up the Attributes dictionary within the FeatureClass dictionary
            OpenFeatureClassAttributeDictionary = TryCast(t.GetObject(nod.GetAt(FC_Attr), mode, False), DBDictionary)
        Catch
            ' Read-only callers never cause dictionaries to be created.
            If mode <> OpenMode.ForWrite Then
                OpenFeatureClassAttributeDictionary = Nothing
                Exit Function
            End If

            ' Creates the attribute dictionary under the feature class dictionary, which was
            ' itself opened or created in write mode by the call above.
            Dim attr As DBDictionary = New DBDictionary()
            nod.SetAt(FC_Attr, attr)
            t.AddNewlyCreatedDBObject(attr, True)
            attr = TryCast(t.GetObject(nod.GetAt(FC_Attr), mode, False), DBDictionary)
            OpenFeatureClassAttributeDictionary = attr
        End Try

    End Function

    ' Lookup and return an Entity's Attribute dictionary, or create in the specified mode
    Public Function OpenEntityAttributeDictionary(ByVal db As Database, ByVal ent As Entity, ByVal t As Transaction, ByVal mode As OpenMode) As DBDictionary

        ' Make sure the Entity has an ExtensionDictionary
        If ent.ExtensionDictionary.IsNull Then
            ' The entity may have been opened for read. It is upgraded before its extension
            ' dictionary is created, so this step can add an extension dictionary even when mode
            ' is ForRead.
            ent.UpgradeOpen()
            ent.CreateExtensionDictionary()
        End If

        ' Open the Entity's extension dictionary
        Dim nod As DBDictionary = TryCast(t.GetObject(ent.ExtensionDictionary, OpenMode.ForWrite, False), DBDictionary)

        ' A missing FC_Attr entry makes GetAt throw and leads to the read-mode or write-mode
        ' branch.
        Try
            ' Try to return the Attributes dictionary from within the extension dictionary
            OpenEntityAttributeDictionary = TryCast(t.GetObject(nod.GetAt(FC_Attr), mode, False), DBDictionary)
        Catch
            ' With any mode other than ForWrite, the caller gets Nothing and no attribute
            ' dictionary is created.
            If mode <> OpenMode.ForWrite Then
                OpenEntityAttributeDictionary = Nothing
                Exit Function
            End If

            ' Create the Attributes dictionary in the extension dictionary, then return it
            Dim attr As DBDictionary = New DBDictionary()
            ' New attribute dictionary inside the entity's extension dictionary. It is registered
            ' with the transaction and then reopened in the requested mode.
            nod.SetAt(FC_Attr, attr)
            t.AddNewlyCreatedDBObject(attr, True)
            attr = TryCast(t.GetObject(nod.GetAt(FC_Attr), mode, False), DBDictionary)
            OpenEntityAttributeDictionary = attr
        End Try

    End Function

    ''' <summary>
    ''' Returns the last numeric value in the dravirio_zpdrisprojtipas record, or 0 when the record
    ''' is missing or unreadable.
    ''' </summary>
    Public Function ReadZPDRIS_projektotipas() As Integer
        ' Works on the active document's database in its own transaction. The caller needs no open
        ' transaction.
        Dim dm As Database = Application.DocumentManager.MdiActiveDocument.Database
        Dim projtipas As Integer = 0
        Using trx As Transaction = dm.TransactionManager.StartTransaction
            ' The named objects dictionary is opened for write even though this routine only reads
            ' from it.
            Dim dict As DBDictionary = trx.GetObject(dm.NamedObjectsDictionaryId, OpenMode.ForWrite, False)
            Try
                ' A missing record makes GetAt throw. The empty Catch then leaves projtipas at 0.
                Dim XR_projtipas As Xrecord = trx.GetObject(dict.GetAt("dravirio_zpdrisprojtipas"), OpenMode.ForRead, False)
                Dim resbuf() As TypedValue = XR_projtipas.Data.AsArray
                ' Every numeric value overwrites the previous one, so the last wins. For values
                ' "a", 3, 7 the result is 7.
                For Each tv As TypedValue In resbuf
                    If IsNumeric(tv.Value) Then
                        ' CInt rounds rather than truncates: a stored 2.6 gives 3.
                        projtipas = CInt(tv.Value)
                    End If
                Next
            Catch
            End Try

            ' Committing only ends the transaction cleanly. Nothing was changed.
            trx.Commit()
        End Using
        Return projtipas

    End Function


    ''' <summary>
    ''' Returns the first value of the entity's "ZANR_UID" Xrecord as text. It returns an empty
    ''' string when there is no extension dictionary, no such entry, or no data.
    ''' </summary>
    Public Function Read_ZANR_UID(ByVal t As Transaction, ByVal ent As Entity) As String
        Dim rtn As String = ""
        If Not ent.ExtensionDictionary.IsNull Then
            Dim extdic As DBDictionary = t.GetObject(ent.ExtensionDictionary, OpenMode.ForRead)
            If extdic.Contains("ZANR_UID") Then
                Dim xR As Xrecord = t.GetObject(extdic.GetAt("ZANR_UID"), OpenMode.ForRead)
                If Not xR.Data Is Nothing Then
                    Dim tv As TypedValue
                    Dim ie As IEnumerator = xR.Data.GetEnumerator
                    ' Only the first TypedValue is read. Save_ZANR_UID stores exactly one.
                    ie.MoveNext()
                    tv = ie.Current
                    ' This is a late-bound comparison with Nothing, so an empty string or a
                    ' numeric zero also leaves the result empty.
                    If tv.Value <> Nothing Then rtn = tv.Value.ToString
                End If
            End If
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Writes UID as the single group-code-1 value of the "ZANR_UID" Xrecord. It overwrites an
    ''' existing record or creates one, along with the extension dictionary if needed. The caller
    ''' must commit.
    ''' </summary>
    Public Sub Save_ZANR_UID(ByVal t As Transaction, ByVal ent As Entity, ByVal UID As String)
        Dim extid As ObjectId = ent.ExtensionDictionary
        Dim extdic As DBDictionary
        If extid.IsNull Then
            ' The entity may be open for read. It is upgraded before CreateExtensionDictionary.
            ent.UpgradeOpen()
            ent.CreateExtensionDictionary()
        End If
        ' The dictionary is opened for write up front, because either branch may change it:
        ' overwriting a record or adding one.
        extdic = t.GetObject(ent.ExtensionDictionary, OpenMode.ForWrite, False)
        If extdic.Contains("ZANR_UID") Then
            Dim xR As Xrecord = t.GetObject(extdic.GetAt("ZANR_UID"), OpenMode.ForWrite)
            xR.Data = New ResultBuffer(New TypedValue(1, UID))
        Else
            Dim xR As New Xrecord
            xR.Data = New ResultBuffer(New TypedValue(1, UID))
            extdic.SetAt("ZANR_UID", xR)
            t.AddNewlyCreatedDBObject(xR, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds the drawing entity that shares the text's ZANR_UID. The search covers the text's layer
    ''' and leaves out TEXT objects. It returns the first match in selection order, or Nothing when
    ''' the text has no UID, nothing is selected, or no UID matches.
    ''' </summary>
    Public Function Gaut_ZEO(ByVal t As Transaction, ByVal ed As Editor, ByVal txt As DBText) As Entity
        Dim retEnt As Entity = Nothing
        Dim UID As String = Read_ZANR_UID(t, txt)
        If UID.Length > 0 Then
            ' Six filter items (indices 0–5), equivalent to: layer equals the text's layer AND NOT
            ' entity type "Text".
            Dim rbf(5) As TypedValue

            rbf.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 0)
            rbf.SetValue(New TypedValue(DxfCode.LayerName, CStr(txt.Layer)), 1)
            rbf.SetValue(New TypedValue(DxfCode.Operator, "<NOT"), 2)
            rbf.SetValue(New TypedValue(DxfCode.Start, "Text"), 3)
            rbf.SetValue(New TypedValue(DxfCode.Operator, "NOT>"), 4)
            rbf.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 5)

            Dim Filter As New SelectionFilter(rbf)
            ' SelectAll scans the whole drawing with no user prompt. A status other than OK, for
            ' example when nothing matches, skips the loop.
            Dim res As PromptSelectionResult = ed.SelectAll(Filter)
            If res.Status = PromptStatus.OK Then
                For Each so As SelectedObject In res.Value
                    ' Each candidate is opened in the caller's transaction just to read its UID.
                    ' The loop stops at the first equal UID.
                    Dim ent As Entity = t.GetObject(so.ObjectId, OpenMode.ForRead, False)
                    If Read_ZANR_UID(t, ent) = UID Then
                        retEnt = ent
                        Exit For
                    End If
                Next
            End If
        End If
        Return retEnt
    End Function

    ''' <summary>
    ''' Returns the drawing scale stored as the "mast" Xrecord in the "VR_mastelis" dictionary. On
    ''' first use it creates both, seeding "mast" with the current LTSCALE as a real (group code
    ''' 40). The stored value comes back as a string and is converted to Single on return: a stored
    ''' 500.0 yields 500. If an exception occurs, an alert is shown and the function ends without a
    ''' Return, so the caller gets 0.
    ''' </summary>
    Public Function ReadMastelis() As Single
        'bendro brėžinio mastelio nuskaitymas
        Dim dm As Database = Application.DocumentManager.MdiActiveDocument.Database
        Dim RIBDATA() As String = {}
        Using trx As Transaction = dm.TransactionManager.StartTransaction
            Try
                ' Opened for write so the "VR_mastelis" dictionary can be added in the Catch
                ' below.
                Dim dict As DBDictionary = trx.GetObject(dm.NamedObjectsDictionaryId, OpenMode.ForWrite, False)
                Dim m_dict As DBDictionary
                Try
                    ' A missing dictionary makes GetAt throw. It is then created and registered
                    ' with this transaction.
                    m_dict = trx.GetObject(dict.GetAt("VR_mastelis"), OpenMode.ForRead)
                Catch
                    m_dict = New DBDictionary
                    dict.SetAt("VR_mastelis", m_dict)
                    trx.AddNewlyCreatedDBObject(m_dict, True)
                End Try

                Dim xr As Xrecord
                Try
                    ' A missing "mast" entry leads to creating it with the current LTSCALE as the
                    ' default.
                    xr = trx.GetObject(m_dict.GetAt("mast"), OpenMode.ForRead)
                Catch
                    xr = New Xrecord
                    xr.Data = New ResultBuffer(New TypedValue(40, dm.Ltscale))
                    ' An existing m_dict was opened for read, so it is upgraded before SetAt.
                    m_dict.UpgradeOpen()
                    m_dict.SetAt("mast", xr)
                    trx.AddNewlyCreatedDBObject(xr, True)
                End Try
                Dim vr() As String = ReadXrecordData(xr)
                ' Commit comes before Return. Leaving the Using block through Return disposes the
                ' transaction, and an uncommitted one would discard the records just created.
                trx.Commit()
                Return vr(0)
            Catch ex As Exception
                Application.ShowAlertDialog("Klaida, nes " + ex.Message + "!")
            End Try
            trx.Commit()
        End Using
    End Function

    ''' <summary>
    ''' Stores mastelis as the single real value (group code 40) of "mast" under "VR_mastelis". The
    ''' record and dictionary are created when missing. Values saved here are read back by
    ''' ReadMastelis.
    ''' </summary>
    Public Sub SaveMastelis(mastelis As Single)
        'bendro brėžinio mastelio įrašymas
        Dim dm As Database = Application.DocumentManager.MdiActiveDocument.Database
        Dim RIBDATA() As String = {}
        Using trx As Transaction = dm.TransactionManager.StartTransaction
            Try
                Dim dict As DBDictionary = trx.GetObject(dm.NamedObjectsDictionaryId, OpenMode.ForWrite, False)
                Dim m_dict As DBDictionary
                Try
                    m_dict = trx.GetObject(dict.GetAt("VR_mastelis"), OpenMode.ForRead)
                Catch
                    m_dict = New DBDictionary
                    dict.SetAt("VR_mastelis", m_dict)
                    trx.AddNewlyCreatedDBObject(m_dict, True)
                End Try
                Dim xr As Xrecord
                Try
                    ' If "mast" exists it is opened for write and its data replaced. A missing
                    ' entry throws and the Catch creates it with the same value.
                    xr = trx.GetObject(m_dict.GetAt("mast"), OpenMode.ForWrite)
                    xr.Data = New ResultBuffer(New TypedValue(40, mastelis))
                Catch
                    xr = New Xrecord
                    xr.Data = New ResultBuffer(New TypedValue(40, mastelis))
                    m_dict.UpgradeOpen()
                    m_dict.SetAt("mast", xr)
                    trx.AddNewlyCreatedDBObject(xr, True)
                End Try
            Catch ex As Exception
                Application.ShowAlertDialog("Klaida, nes " + ex.Message + "!")
            End Try
            ' The commit also runs after a caught error, so any steps that succeeded before the
            ' failure are kept.
            trx.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Same scheme as ReadMastelis, but for the "ltscf" record in "VR_mastelis". The default is 1.0
    ''' when the record does not yet exist. On an exception the caller gets 0.
    ''' </summary>
    Public Function ReadLTscaleKoef() As Single
        'Paskutinio kreipinio į LTSCALE koeficiento nuskaitymas
        Dim dm As Database = Application.DocumentManager.MdiActiveDocument.Database
        Dim RIBDATA() As String = {}
        Using trx As Transaction = dm.TransactionManager.StartTransaction
            Try
                Dim dict As DBDictionary = trx.GetObject(dm.NamedObjectsDictionaryId, OpenMode.ForWrite, False)
                Dim m_dict As DBDictionary
                Try
                    m_dict = trx.GetObject(dict.GetAt("VR_mastelis"), OpenMode.ForRead)
                Catch
                    m_dict = New DBDictionary
                    dict.SetAt("VR_mastelis", m_dict)
                    trx.AddNewlyCreatedDBObject(m_dict, True)
                End Try

                Dim xr As Xrecord
                Try
                    ' A missing "ltscf" entry throws and is created with 1.0. Read and save share
                    ' the "VR_mastelis" dictionary with the scale routines.
                    xr = trx.GetObject(m_dict.GetAt("ltscf"), OpenMode.ForRead)
                Catch
                    xr = New Xrecord
                    xr.Data = New ResultBuffer(New TypedValue(40, 1.0))
                    m_dict.UpgradeOpen()
                    m_dict.SetAt("ltscf", xr)
                    trx.AddNewlyCreatedDBObject(xr, True)
                End Try
                Dim vr() As String = ReadXrecordData(xr)
                ' Committed before Return for the same reason as in ReadMastelis: otherwise a
                ' newly created default record would be discarded.
                trx.Commit()
                Return vr(0)
            Catch ex As Exception
                Application.ShowAlertDialog("Klaida, nes " + ex.Message + "!")
            End Try
            trx.Commit()
        End Using
    End Function

    ''' <summary>
    ''' Overwrites or creates "ltscf" with the given coefficient as a group-code-40 real. It follows
    ''' the same pattern as SaveMastelis.
    ''' </summary>
    Public Sub SaveLTscaleKoef(ltscf As Single)
        'Paskutinio kreipinio į LTSCALE koeficiento įrašymas
        Dim dm As Database = Application.DocumentManager.MdiActiveDocument.Database
        Dim RIBDATA() As String = {}
        Using trx As Transaction = dm.TransactionManager.StartTransaction
            Try
                Dim dict As DBDictionary = trx.GetObject(dm.NamedObjectsDictionaryId, OpenMode.ForWrite, False)
                Dim m_dict As DBDictionary
                Try
                    m_dict = trx.GetObject(dict.GetAt("VR_mastelis"), OpenMode.ForRead)
                Catch
                    m_dict = New DBDictionary
                    dict.SetAt("VR_mastelis", m_dict)
                    trx.AddNewlyCreatedDBObject(m_dict, True)
                End Try
                Dim xr As Xrecord
                Try
                    ' Opening an existing record for write lets its data be replaced in place. A
                    ' missing one throws and is created in the Catch.
                    xr = trx.GetObject(m_dict.GetAt("ltscf"), OpenMode.ForWrite)
                    xr.Data = New ResultBuffer(New TypedValue(40, ltscf))
                Catch
                    xr = New Xrecord
                    xr.Data = New ResultBuffer(New TypedValue(40, ltscf))
                    m_dict.UpgradeOpen()
                    m_dict.SetAt("ltscf", xr)
                    trx.AddNewlyCreatedDBObject(xr, True)
                End Try
            Catch ex As Exception
                Application.ShowAlertDialog("Klaida, nes " + ex.Message + "!")
            End Try
            trx.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Appends a row to table DataTableName in the entity's extension dictionary, creating the
    ''' dictionary if needed. The row number is one more than the current highest. For example, with
    ''' rows Tbl1, Tbl2 and Tbl5 the new key is Tbl6. Element 0 of entdata is overwritten with that
    ''' number, and the change is visible in the caller's array.
    ''' </summary>
    Public Sub addDataRow(ByVal entid As ObjectId, ByVal DataTableName As String, ByVal entdata() As String)
        'Pridėti įrašą į pasirinktą lentelę
        Using trx As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Try
                Dim ent As Entity = trx.GetObject(entid, OpenMode.ForRead)
                If ent.ExtensionDictionary.IsNull Then
                    ent.UpgradeOpen()
                    ent.CreateExtensionDictionary()
                End If
                Dim entdic As DBDictionary = trx.GetObject(ent.ExtensionDictionary, OpenMode.ForWrite)
                'IId dabartinį maksimalųjį įrašo numerį
                Dim entit_nr As Array = ExtDicEntryNumbers_ToArray_Sort(entdic, DataTableName)
                Dim DataNr As Integer
                ' An empty table starts at 1.
                If entit_nr.Length = 0 Then DataNr = 1 Else DataNr = entit_nr(entit_nr.GetUpperBound(0)) + 1
                ' The number is converted to its string form here, so the first stored value
                ' always matches the key's number.
                entdata(0) = DataNr
                Dim Xrec As Xrecord = New Xrecord()
                Dim xrb As ResultBuffer = New ResultBuffer

                For i As Integer = 0 To UBound(entdata)
                    ' Every element is stored as a text value (group code 1), whatever it
                    ' represents.
                    xrb.Add(New TypedValue(DxfCode.Text, entdata(i)))
                Next
                Xrec.Data = xrb

                entdic.SetAt(DataTableName & DataNr.ToString, Xrec)
                trx.AddNewlyCreatedDBObject(Xrec, True)
            Catch ex As Exception
                Application.ShowAlertDialog("Klaida, nes " & ex.Message & "!")
            End Try
            ' The commit also runs after a caught error, so changes made before the failure are
            ' kept.
            trx.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Removes row rowID and renumbers the remaining rows so they run 1..n again. For example,
    ''' deleting 2 from rows 1, 2, 3 renames row 3 to row 2 and rewrites its first value to "2". A
    ''' missing extension dictionary or row changes nothing.
    ''' </summary>
    Public Sub deleteDataRow(ByVal entid As ObjectId, ByVal DataTableName As String, ByVal rowID As Integer)

        Using trx As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Dim ent As Entity = trx.GetObject(entid, OpenMode.ForRead)
            Dim ok As Boolean = True
            Dim entdic As DBDictionary = Nothing
            Try
                entdic = trx.GetObject(ent.ExtensionDictionary, OpenMode.ForRead)

                ' This read only tests that the row exists. A failure sets ok to False and skips
                ' the removal.
                Dim Xrec As Xrecord = trx.GetObject(entdic.GetAt(DataTableName & rowID.ToString), OpenMode.ForRead)
            Catch
                ok = False
            End Try

            If ok Then
                entdic.UpgradeOpen()
                entdic.Remove(DataTableName & rowID.ToString)
                ' SortDataRows opens its own transaction while this one is still open, and works
                ' on entdic as opened here.
                SortDataRows(entdic, DataTableName)
            End If
            trx.Commit()
        End Using

    End Sub

    ''' <summary>
    ''' Removes rows 1 up to the highest row number. This relies on the rows being numbered
    ''' contiguously from 1, which addDataRow and SortDataRows maintain.
    ''' </summary>
    Public Sub deleteAllDataRows(ByVal entid As ObjectId, ByVal DataTableName As String)

        Using trx As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Dim ent As Entity = trx.GetObject(entid, OpenMode.ForRead)
            Dim entdic As DBDictionary = Nothing
            Try
                entdic = trx.GetObject(ent.ExtensionDictionary, OpenMode.ForRead)
                Dim DataNrArr As Array = ExtDicEntryNumbers_ToArray_Sort(entdic, DataTableName)
                ' With no rows, the dictionary is never upgraded and nothing is removed.
                If DataNrArr.Length > 0 Then
                    entdic.UpgradeOpen()
                    For i As Integer = 1 To DataNrArr(DataNrArr.GetUpperBound(0))
                        entdic.Remove(DataTableName & i.ToString)
                    Next
                End If
            Catch e As SystemException
                ' Errors are reported in a message box, and the commit below still runs.
                MsgBox("Klaida ištrinant duomenų lentelės " & DataTableName & " visus duomenis " & e.ToString & "!", , "Klaida!")

            End Try
            trx.Commit()
        End Using

    End Sub

    ''' <summary>
    ''' Renumbers a table's rows to 1..n in ascending order of their current numbers. Each moved row
    ''' gets a new key and a matching first value: rows 1, 3, 4 become 1, 2, 3. Because the numbers
    ''' are processed in ascending order, the target name is already free when SetName runs.
    ''' </summary>
    Private Sub SortDataRows(ByRef extdic As DBDictionary, ByVal DataTableName As String)

        Dim DataNumbers As Array = ExtDicEntryNumbers_ToArray_Sort(extdic, DataTableName)

        ' A table with no rows needs no renumbering.
        If DataNumbers.Length < 1 Then Exit Sub

        Using trx As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Dim Xrec As Xrecord
            Dim naujas_nr As Integer = 0
            For Each val As Integer In DataNumbers
                naujas_nr += 1
                If val <> naujas_nr Then
                    ' The key is renamed first, and then the record is fetched under its new name
                    ' to update the stored row number.
                    extdic.SetName(DataTableName & val.ToString, DataTableName & naujas_nr.ToString)
                    Xrec = trx.GetObject(extdic.GetAt(DataTableName & naujas_nr.ToString), OpenMode.ForRead)
                    Dim duom_r As Array = ReadXrecordData(Xrec)
                    ' Column 0 holds the row number, so it must follow the renamed key.
                    duom_r(0) = naujas_nr.ToString
                    ModifyXrecordData(Xrec, duom_r)
                End If
            Next
            trx.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Replaces every value of an existing row with entdata. Unlike addDataRow, element 0 is stored
    ''' as given, so the caller is responsible for the row number in it. A missing extension
    ''' dictionary or row leaves the drawing unchanged.
    ''' </summary>
    Public Sub modifyDataRow(ByVal entid As ObjectId, ByVal DataTableName As String, ByVal rowID As Integer, ByVal entdata() As String)
        'Perrašyti įrašą.
        Using trx As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Dim ent As Entity = trx.GetObject(entid, OpenMode.ForRead)
            Dim ok As Boolean = True
            Dim Xrec As Xrecord = Nothing
            Dim entdic As DBDictionary = Nothing
            Try
                entdic = trx.GetObject(ent.ExtensionDictionary, OpenMode.ForRead)
                ' Opened for read. ModifyXrecordData upgrades it before writing.
                Xrec = trx.GetObject(entdic.GetAt(DataTableName & rowID.ToString), OpenMode.ForRead)
            Catch
                ok = False
            End Try
            If ok Then ModifyXrecordData(Xrec, entdata)
            trx.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Returns all values of one row as strings, or an empty array when the extension dictionary or
    ''' row is missing. The save_* routines and saveriba use an empty result as the test for "row
    ''' does not exist".
    ''' </summary>
    Public Function ReadDataRow(ByVal entid As ObjectId, ByVal DataTableName As String, ByVal rowID As Integer) As Array
        'Nuskaityti įrašą
        Dim rtn() As String = {}
        Using trx As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Dim ent As Entity = trx.GetObject(entid, OpenMode.ForRead)
            Dim ok As Boolean = True
            Dim Xrec As Xrecord = Nothing
            Try
                Dim entdic As DBDictionary = trx.GetObject(ent.ExtensionDictionary, OpenMode.ForRead)
                Xrec = trx.GetObject(entdic.GetAt(DataTableName & rowID.ToString), OpenMode.ForRead)
            Catch
                ok = False
            End Try
            If ok Then rtn = ReadXrecordData(Xrec)
            trx.Commit()
        End Using
        Return rtn
    End Function

    ''' <summary>
    ''' isk_txt_nr splits each key in the dictionary. Entries whose first part equals DataTableName
    ''' contribute their second part as an Integer. The result is sorted numerically, so keys T2,
    ''' T10 and T9 give 2, 9, 10.
    ''' </summary>
    Private Function ExtDicEntryNumbers_ToArray_Sort(ByVal extdic As DBDictionary, ByVal DataTableName As String) As Array
        'Įrašų numerių masyvo sudarymas iš konkrečios lentelės
        Dim retArr(-1) As Integer
        For Each entry As DBDictionaryEntry In extdic
            Dim SubStr As Array = funkcijos.isk_txt_nr(entry.Key)
            If SubStr(0) = DataTableName Then
                ReDim Preserve retArr(UBound(retArr) + 1)
                ' The second part is converted to Integer on assignment. Keys belonging to other
                ' tables are ignored.
                retArr(UBound(retArr)) = SubStr(1)
            End If
        Next
        ' Numeric sorting is what lets callers take the last element as the highest row number.
        Array.Sort(retArr)
        Return retArr
    End Function

    ''' <summary>
    ''' Objekto duomenų lentelių elementų numerių masyvas
    ''' </summary>
    ''' <param name="DataTableName">duomenų lentelės pavadinimas</param>
    Private Function DataNumbers_ToArray(ByVal entid As ObjectId, ByVal DataTableName As String) As Array
        'Įrašų numerių masyvas
        Dim retArr(-1) As Integer
        ' Uses a separate transaction on the working database. An entity without an extension
        ' dictionary gives an empty array.
        Using trx As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Dim e1 As Entity = trx.GetObject(entid, OpenMode.ForRead)
            If Not e1.ExtensionDictionary.IsNull Then
                Dim extdic As DBDictionary = trx.GetObject(e1.ExtensionDictionary, OpenMode.ForRead)
                retArr = ExtDicEntryNumbers_ToArray_Sort(extdic, DataTableName)
            End If
            trx.Commit()
        End Using
        Return retArr
    End Function


    ''' <summary>
    ''' Replaces the Xrecord's whole data with entdata, each element as a group-code-1 text value.
    ''' The record must already be open in a live transaction so UpgradeOpen can succeed.
    ''' </summary>
    Private Sub ModifyXrecordData(ByRef Xrec As Xrecord, ByVal entdata() As String)
        'Perrašyti esamą Xrecord įrašą.
        Xrec.UpgradeOpen()
        Dim xrb As ResultBuffer = New ResultBuffer
        For i As Integer = 0 To UBound(entdata)
            xrb.Add(New TypedValue(DxfCode.Text, entdata(i)))
        Next
        Xrec.Data = xrb
    End Sub

    ''' <summary>
    ''' Converts each value of the record to a string, in stored order. Callers index the result
    ''' from 0, where a table row's number sits.
    ''' </summary>
    Private Function ReadXrecordData(Xrec As Xrecord) As Array
        'Nuskaityti Xrecord duomenis
        Dim rtn() As String = {}
        Dim ie As IEnumerator = Xrec.Data.GetEnumerator()
        While ie.MoveNext = True
            Dim tv As TypedValue = ie.Current
            ReDim Preserve rtn(UBound(rtn) + 1)
            rtn(UBound(rtn)) = tv.Value.ToString
        End While
        Return rtn
    End Function

    ''' <summary>
    ''' Returns the number of values minus one, that is, the highest column index. Three values give
    ''' 2 and an empty record gives -1. ReadDataRows uses it directly as an array upper bound.
    ''' </summary>
    Private Function XrecColCount(ByVal xrec As Xrecord) As Integer
        'Nustatyti Xrecord duomenų stulpelių kiekį
        Dim stlpl_nr As Integer = -1
        Dim ie As IEnumerator = xrec.Data.GetEnumerator()
        While ie.MoveNext = True
            Dim tv As TypedValue = ie.Current
            stlpl_nr += 1
        End While
        Return stlpl_nr
    End Function

    ''' <summary>
    ''' Returns a table's rows as a 2D string array: one row per record in ascending row-number
    ''' order, and columns up to the widest record. When the table has no rows, the result is the
    ''' initial 1×1 array with Nothing at (0,0). SavePolylineVertexToXrecord relies on this as its
    ''' "empty" test.
    ''' </summary>
    Public Function ReadDataRows(ByVal entid As ObjectId, ByVal DataTableName As String) As Array
        'iš duotos duomenų lentelės nuskaitomi įrašai kaip masyvas
        Dim arr2D(0, 0) As String
        Using trx As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Dim ent As Entity = trx.GetObject(entid, OpenMode.ForRead)
            ' DataNumbers_ToArray starts a nested transaction of its own while this one stays
            ' open.
            Dim DataArr As Array = DataNumbers_ToArray(entid, DataTableName)
            If DataArr.Length > 0 Then
                Dim MaxIndex As Integer = DataArr.GetUpperBound(0)
                Dim entdic As DBDictionary = trx.GetObject(ent.ExtensionDictionary, OpenMode.ForRead)

                'Ieškomas stulpelių skaičiaus maksimumas
                Dim xrec As Xrecord
                Dim stulp_nr As Integer = 0
                For Each irasasNr As Integer In DataArr
                    xrec = trx.GetObject(entdic.GetAt(DataTableName & irasasNr.ToString), OpenMode.ForRead)
                    ' First pass: find the widest record. For records with 3 and 5 values,
                    ' stulp_nr ends at 4.
                    If stulp_nr < XrecColCount(xrec) Then stulp_nr = XrecColCount(xrec)
                Next

                ' Upper bounds are inclusive, so the array has MaxIndex+1 rows and stulp_nr+1
                ' columns.
                ReDim arr2D(MaxIndex, stulp_nr)

                Dim Eil_nr As Integer = -1

                For Each irasasNr As Integer In DataArr
                    Eil_nr += 1
                    ' Second pass: the records are fetched again and copied into the array cell by
                    ' cell.
                    xrec = trx.GetObject(entdic.GetAt(DataTableName & irasasNr.ToString), OpenMode.ForRead)
                    Dim stulp_nr1 As Integer = -1
                    Dim ie As IEnumerator = xrec.Data.GetEnumerator()
                    While ie.MoveNext = True
                        Dim tv As TypedValue = ie.Current
                        stulp_nr1 += 1
                        arr2D(Eil_nr, stulp_nr1) = tv.Value.ToString
                    End While
                    'užpildyti visus stulpelius iki maksimalaus stulpelio kiekio
                    If stulp_nr1 < stulp_nr Then
                        ' Shorter rows are padded with empty strings. For example, a 3-value row
                        ' in a 5-column array gets "" at columns 3 and 4.
                        For i As Integer = stulp_nr1 + 1 To stulp_nr
                            arr2D(Eil_nr, i) = ""
                        Next
                    End If

                Next
            End If
            trx.Commit()
        End Using
        Return arr2D
    End Function

    ''' <summary>
    ''' Makes sure row 1 exists, then overwrites it with ribdata. When row 1 is missing, a blank
    ''' 75-element row (indices 0–74) is added first, with element 0 set to the row number by
    ''' addDataRow. The modify step then stores ribdata as given, including its element 0.
    ''' </summary>
    Public Sub saveriba(ByVal entid As ObjectId, ByVal DataTableName As String, ByVal ribdata() As String)
        If ReadDataRow(entid, DataTableName, 1).Length = 0 Then
            Dim ribdata1(74) As String
            addDataRow(entid, DataTableName, ribdata1)
        End If
        modifyDataRow(entid, DataTableName, 1, ribdata)
    End Sub

    ''' <summary>
    ''' Keeps a single-row "6priedas" table on the MyCommands.ribosID entity. Row 1 is added when
    ''' absent and overwritten otherwise.
    ''' </summary>
    Public Sub save_6priedas(ByVal data() As String)
        Dim entid As ObjectId = MyCommands.ribosID
        Dim lentele As String = "6priedas"
        If ReadDataRow(entid, lentele, 1).Length = 0 Then
            ' When the row is added, addDataRow overwrites data(0) with the row number. The modify
            ' branch stores data(0) unchanged.
            addDataRow(entid, lentele, data)
        Else
            modifyDataRow(entid, lentele, 1, data)
        End If
    End Sub
    ''' <summary>
    ''' Same single-row save pattern, with the "9priedas" table on the same entity.
    ''' </summary>
    Public Sub save_9priedas(ByVal data() As String)
        Dim entid As ObjectId = MyCommands.ribosID
        Dim lentele As String = "9priedas"
        If ReadDataRow(entid, lentele, 1).Length = 0 Then
            addDataRow(entid, lentele, data)
        Else
            modifyDataRow(entid, lentele, 1, data)
        End If
    End Sub
    ''' <summary>
    ''' Same single-row save pattern, with the "12priedas" table.
    ''' </summary>
    Public Sub save_12priedas(ByVal data() As String)
        Dim entid As ObjectId = MyCommands.ribosID
        Dim lentele As String = "12priedas"
        If ReadDataRow(entid, lentele, 1).Length = 0 Then
            addDataRow(entid, lentele, data)
        Else
            modifyDataRow(entid, lentele, 1, data)
        End If
    End Sub
    ''' <summary>
    ''' Same single-row save pattern, with the "dravirio_matininkas" table.
    ''' </summary>
    Public Sub save_matininkas(ByVal data() As String)
        Dim entid As ObjectId = MyCommands.ribosID
        Dim lentele As String = "dravirio_matininkas"
        If ReadDataRow(entid, lentele, 1).Length = 0 Then
            addDataRow(entid, lentele, data)
        Else
            modifyDataRow(entid, lentele, 1, data)
        End If
    End Sub

    ''' <summary>
    ''' Same single-row save pattern, with the "skaiciavimai" table.
    ''' </summary>
    Public Sub save_skaiciavimai(ByVal data() As String)
        Dim entid As ObjectId = MyCommands.ribosID
        Dim lentele As String = "skaiciavimai"
        If ReadDataRow(entid, lentele, 1).Length = 0 Then
            addDataRow(entid, lentele, data)
        Else
            modifyDataRow(entid, lentele, 1, data)
        End If
    End Sub
    ''' <summary>
    ''' Returns one row per vertex with columns: vertex index, Y, X (Y comes before X). Numbers are
    ''' converted to strings on assignment. The ID must refer to a Polyline, since the object is
    ''' assigned to that type without a check. The transaction only reads, so it is disposed without
    ''' a commit.
    ''' </summary>
    Public Function PolylineVertexToArray(ByVal PolylineID As ObjectId) As Array
        Dim arr2D(0, 2) As String
        Using trx As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            Dim Polyline As Polyline = trx.GetObject(PolylineID, OpenMode.ForRead)
            Dim maxIndex As Integer = Polyline.NumberOfVertices - 1
            ' The array is resized to the actual vertex count. Row i corresponds to vertex i.
            ReDim arr2D(maxIndex, 2)
            Dim point As Point2d
            For i As Integer = 0 To maxIndex
                point = Polyline.GetPoint2dAt(i)
                arr2D(i, 0) = i
                arr2D(i, 1) = point.Y
                arr2D(i, 2) = point.X
            Next
        End Using
        Return arr2D
    End Function

    ''' <summary>
    ''' Rebuilds the "XY" table of the MyCommands.ribosID entity from that entity's polyline
    ''' vertices. Existing rows are removed first, then one row per vertex is appended holding (row
    ''' number, Y, X).
    ''' </summary>
    Public Sub SavePolylineVertexToXrecord()
        ' (0,0) is Nothing only when the table has no rows. Otherwise it holds row 1's number.
        If Not IsNothing(ReadDataRows(MyCommands.ribosID, "XY")(0, 0)) Then
            deleteAllDataRows(MyCommands.ribosID, "XY")    'Visų duomenų ištrinimas
        End If
        Dim vertexData_arr As Array = PolylineVertexToArray(MyCommands.ribosID)
        ' One buffer is reused for every vertex. addDataRow fills element 0 with the new row
        ' number each time, so rows are numbered 1..n in vertex order.
        Dim xData(2) As String
        For i As Integer = 0 To vertexData_arr.GetUpperBound(0)
            xData(1) = vertexData_arr(i, 1)
            xData(2) = vertexData_arr(i, 2)
            addDataRow(MyCommands.ribosID, "XY", xData)
        Next
    End Sub

    ''' <summary>
    ''' Reads the XData stored under the registered application "ZKADA_TSZNS_" plus laukas. It
    ''' returns the first group-code-1000 string, or an empty string when there is no such XData or
    ''' no string value.
    ''' </summary>
    Public Function ReadEntityXData(ByVal ent As Entity, ByVal laukas As String) As String
        ReadEntityXData = ""
        Dim resbuf As ResultBuffer = ent.GetXDataForApplication("ZKADA_TSZNS_" & laukas)
        If Not IsNothing(resbuf) Then
            Dim ie As IEnumerator = resbuf.GetEnumerator
            While ie.MoveNext = True
                Dim tp1 As TypedValue = ie.Current
                If tp1.TypeCode = 1000 Then
                    ReadEntityXData = tp1.Value.ToString
                    Exit Function
                End If
            End While
        End If
    End Function

    ''' <summary>
    ''' Returns one string per field row, in the same order as laukai, using each row's Pavadinimas
    ''' as the field name. A field without XData yields "". A field whose XData has no 1000 value
    ''' leaves its element as Nothing.
    ''' </summary>
    Public Function ReadEntityXData(ByVal ent As Entity, laukai As SZNS_atributiniai_laukaiRow()) As String()
        ReadEntityXData = {}
        For Each lauko_vardas As SZNS_atributiniai_laukaiRow In laukai
            ReDim Preserve ReadEntityXData(UBound(ReadEntityXData) + 1)
            Dim resbuf As ResultBuffer = ent.GetXDataForApplication("ZKADA_TSZNS_" & lauko_vardas.Pavadinimas)
            If Not IsNothing(resbuf) Then
                Dim ie As IEnumerator = resbuf.GetEnumerator
                While ie.MoveNext = True
                    Dim tp1 As TypedValue = ie.Current
                    If tp1.TypeCode = 1000 Then
                        ' Only the first string value per application is taken, the same as in the
                        ' single-field overload.
                        ReadEntityXData(UBound(ReadEntityXData)) = tp1.Value.ToString
                        Exit While
                    End If
                End While
            Else
                ReadEntityXData(UBound(ReadEntityXData)) = ""
            End If

        Next

    End Function

    ''' <summary>
    ''' Registers the "ZKADA_TSZNS_" plus laukas application when needed and stores reiksme as its
    ''' only string. The entity must already be open in a transaction so UpgradeOpen works.
    ''' </summary>
    Public Sub WriteEntityXData(ByVal ent As Entity, ByVal laukas As String, ByVal reiksme As String)
        Dim curDb As Database = Application.DocumentManager.MdiActiveDocument.Database
        laukas = "ZKADA_TSZNS_" & laukas
        Using trx As Transaction = curDb.TransactionManager.StartTransaction()
            Dim rat As RegAppTable = trx.GetObject(curDb.RegAppTableId, OpenMode.ForRead)
            Dim resbuf As ResultBuffer
            ' XData can only be attached under a registered application name, so the name is added
            ' to the RegApp table first.
            If Not rat.Has(laukas) Then
                Dim ratr As New RegAppTableRecord()
                ratr.Name = laukas
                rat.UpgradeOpen()
                rat.Add(ratr)
                trx.AddNewlyCreatedDBObject(ratr, True)
            End If
            ent.UpgradeOpen()
            ' Assigning a buffer with only the application name clears that application's XData.
            ' An empty reiksme therefore removes the stored value, and a non-empty one is written
            ' as a fresh pair below.
            ent.XData = New ResultBuffer(New TypedValue(DxfCode.ExtendedDataRegAppName, laukas))
            resbuf = New ResultBuffer
            If reiksme.Length > 0 Then
                resbuf.Add(New TypedValue(DxfCode.ExtendedDataRegAppName, laukas))
                resbuf.Add(New TypedValue(DxfCode.ExtendedDataAsciiString, reiksme))
                ent.XData = resbuf
            End If
            trx.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Writes each dictionary entry as its own "ZKADA_TSZNS_" application with one string value.
    ''' The registration and clear-then-write steps are the same as in the single-value overload,
    ''' all within one transaction committed at the end.
    ''' </summary>
    Public Sub WriteEntityXData(ByVal ent As Entity, ByVal data As Dictionary(Of String, String))
        Dim curDb As Database = Application.DocumentManager.MdiActiveDocument.Database

        Using trx As Transaction = curDb.TransactionManager.StartTransaction()
            For Each key As String In data.Keys
                Dim reiksme As String = data.Item(key)
                key = "ZKADA_TSZNS_" & key
                ' The RegApp table is opened for read on every pass and upgraded only when a key
                ' is not yet registered.
                Dim rat As RegAppTable = trx.GetObject(curDb.RegAppTableId, OpenMode.ForRead)
                Dim resbuf As ResultBuffer
                If Not rat.Has(key) Then
                    Dim ratr As New RegAppTableRecord()
                    ratr.Name = key
                    rat.UpgradeOpen()
                    rat.Add(ratr)
                    trx.AddNewlyCreatedDBObject(ratr, True)
                End If
                ent.UpgradeOpen()
                ' An empty value leaves only this clearing assignment, so that key's XData is
                ' removed.
                ent.XData = New ResultBuffer(New TypedValue(DxfCode.ExtendedDataRegAppName, key))
                resbuf = New ResultBuffer
                If reiksme.Length > 0 Then
                    resbuf.Add(New TypedValue(DxfCode.ExtendedDataRegAppName, key))
                    resbuf.Add(New TypedValue(DxfCode.ExtendedDataAsciiString, reiksme))
                    ent.XData = resbuf
                End If
            Next
            trx.Commit()
        End Using
    End Sub

End Module
