' Two AutoCAD commands share the ZPDRISprojID value and the ZKadaDB classifier tables.
' Zpdris_projektas sets a drawing's project type: it asks for a keyword, maps it to IDs 1 to 5,
' and saves that ID in the named objects dictionary. It then builds layers, feature class
' dictionaries and attribute Xrecords from the layer and field rows of that type. ZpdrisDuomenys
' depends on that type being set first. It lets the user pick one entity, checks its layer and
' geometry against the same layer rows, and opens the ZPDRIS_duomenys dialog with the matched
' row's data. Both commands do nothing unless zkada_galioja is true.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports CustomControls.CustomMsgBox
Imports Microsoft.VisualBasic.FileIO
Imports System.ComponentModel

Partial Public Class MyCommands
	Implements IExtensionApplication


	<CommandMethod("ZKADA", "zkada_zpdris_projektas", CommandFlags.Modal)>
	Public Sub Zpdris_projektas()
		If zkada_galioja Then
			Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
			Dim ed As Editor = doc.Editor
			Dim db As Database = doc.Database

			Dim zpdrisproj As ZKada_DbDataSet.ZPDRIS_klasifikatoriaiRow

		Using trans As Transaction = db.TransactionManager.StartTransaction
			'Pirma patikrinti ar jau yra nustatytas tipas. Jei taip - pranesti

			If ZPDRISprojID > 0 Then
				zpdrisproj = ZKadaDB.ZPDRIS_klasifikatoriai.FindByID(ZPDRISprojID)
				ed.WriteMessage(vbLf & "Brėžinys jau yra nustatytas kaip " & zpdrisproj.Reiksme.ToLower)
				'sukurti visus sluoksnius
				For Each slr In zpdrisproj.GetZPDRIS_sluoksniaiRows
					AcadObjektuValdymas.SetLayerCurrent(slr.Pavadinimas, 7, "continuous", -3, True, False, False, slr.Aprasymas)
				Next
			Else

				'Jei tipas dar nėra didinti, gauti tipą iš vartotojo, įrašyti į NOD ir sukurti atitinkamus klases ir sluoksnius
				Dim NOD As DBDictionary = trans.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForWrite)
				Dim xRec As New Xrecord

				' AllowNone is False, so pressing Enter without a keyword does not return OK, and
				' the Else branch below never runs.
				Dim SelOptions As New PromptKeywordOptions("")
				With SelOptions
					.Message = vbLf & "Parink projekto tipą:"
					.Keywords.Add("ZK")
					.Keywords.Add("ZSF")
					.Keywords.Add("KP")
					.Keywords.Add("ZPVP")
					.Keywords.Add("ZS")
					.AllowNone = False
				End With

				Dim rez1 As PromptResult = ed.GetKeywords(SelOptions)

				If rez1.Status = PromptStatus.OK Then
					' The keyword order fixes the IDs, for example "KP" gives 3. ZpdrisDuomenys
					' maps the IDs back to these same strings, so both mappings must change
					' together.
					Select Case rez1.StringResult
						Case "ZK"
							ZPDRISprojID = 1
						Case "ZSF"
							ZPDRISprojID = 2
						Case "KP"
							ZPDRISprojID = 3
						Case "ZPVP"
							ZPDRISprojID = 4
						Case "ZS"
							ZPDRISprojID = 5
						Case Else

					End Select

					' Group code 90 stores the ID as a 32-bit integer under the dictionary key set
					' next.
					xRec.Data = New ResultBuffer(
								New TypedValue(90, ZPDRISprojID))


					' The Xrecord is added to the dictionary before it is registered with the
					' transaction. If the prompt is cancelled, nothing is written and ZPDRISprojID
					' keeps its earlier value.
					NOD.SetAt("dravirio_zpdrisprojtipas", xRec)
					trans.AddNewlyCreatedDBObject(xRec, True)

					'sukurti visus sluoksnius
					Dim acadLock As DocumentLock = doc.LockDocument

					XrecordValdymas.SetCoordinateSystemLKS94(db, trans)

					zpdrisproj = ZKadaDB.ZPDRIS_klasifikatoriai.FindByID(ZPDRISprojID)

					For Each slr In zpdrisproj.GetZPDRIS_sluoksniaiRows
						' For each layer row, the feature class dictionary is keyed by the layer
						' name. FeatureType holds the row's Tipas as a text value (code 1), and
						' FeatureQuery holds the layer name with code 8.
						Dim NOD2 As DBDictionary = XrecordValdymas.OpenFeatureClassDictionary(db, slr.Pavadinimas, trans, OpenMode.ForWrite)
						Dim xRec1 As New Xrecord
						xRec1.Data = New ResultBuffer(
						New TypedValue(1, slr.Tipas))
						NOD2.SetAt("FeatureType", xRec1)
						trans.AddNewlyCreatedDBObject(xRec1, True)
						Dim xRec2 As New Xrecord
						xRec2.Data = New ResultBuffer(
						New TypedValue(8, slr.Pavadinimas))
						NOD2.SetAt("FeatureQuery", xRec2)
						trans.AddNewlyCreatedDBObject(xRec2, True)

						Dim NOD3 As DBDictionary = XrecordValdymas.OpenFeatureClassAttributeDictionary(db, slr.Pavadinimas, trans, OpenMode.ForWrite)

						' Tipo_ID is used directly as the DXF group code of each attribute value.
						' With Tipo_ID 1 and Ilgis 50, the record is an empty string followed by a
						' code 90 value of 50. Any other Tipo_ID stores a single zero of that
						' code.
						For Each priskirtas In slr.GetZPDRIS_atributiniai_laukaiRows
							Dim xRec3 As New Xrecord
							If priskirtas.Tipo_ID = 1 Then
								xRec3.Data = New ResultBuffer(
								New TypedValue(priskirtas.Tipo_ID, ""),
								New TypedValue(90, priskirtas.Ilgis))
							Else
								xRec3.Data = New ResultBuffer(
								New TypedValue(priskirtas.Tipo_ID, 0))
							End If
							NOD3.SetAt(priskirtas.Pavadinimas, xRec3)
							trans.AddNewlyCreatedDBObject(xRec3, True)
						Next
						AcadObjektuValdymas.SetLayerCurrent(slr.Pavadinimas, 7, "continuous", -3, True, False, False, slr.Aprasymas)
					Next
					acadLock.Dispose()

				End If
			End If

			' The commit runs on every path, including the already-typed branch and a cancelled
			' prompt.
			trans.Commit()

		End Using
		End If
	End Sub


	''' <summary>
	''' UsePickSet lets an entity selected before the command be taken as the selection.
	''' </summary>
	<CommandMethod("ZKADA", "zkada_zpdris_duomenys", CommandFlags.UsePickSet)>
	Public Sub ZpdrisDuomenys()
		If zkada_galioja Then
			If ZPDRISprojID > 0 Then
				Dim ZPDRISProjName As String = ""

				' An ID outside 1 to 5 leaves the name empty, which only affects the prompt and
				' messages.
				Select Case ZPDRISprojID
					Case 1
						ZPDRISProjName = "ZK"
					Case 2
						ZPDRISProjName = "ZSF"
					Case 3
						ZPDRISProjName = "KP"
					Case 4
						ZPDRISProjName = "ZPVP"
					Case 5
						ZPDRISProjName = "ZS"
				End Select

				Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
				Dim ed As Editor = doc.Editor
				Dim db As Database = doc.Database

				' Switching to Model makes the selection happen in model space.
				LayoutManager.Current.CurrentLayout = "Model"

				' The nine entries build Hatch OR LWPolyline OR Point OR (Text AND style
				' ZPDRIS_NR). The index in each SetValue call must match the operator nesting.
				Dim value(8) As TypedValue

				value.SetValue(New TypedValue(DxfCode.Operator, "<OR"), 0)
				value.SetValue(New TypedValue(DxfCode.Start, "Hatch"), 1)
				value.SetValue(New TypedValue(DxfCode.Start, "LWPolyline"), 2)
				value.SetValue(New TypedValue(DxfCode.Start, "Point"), 3)
				value.SetValue(New TypedValue(DxfCode.Operator, "<AND"), 4)
				value.SetValue(New TypedValue(DxfCode.Start, "Text"), 5)
				value.SetValue(New TypedValue(DxfCode.TextStyleName, "ZPDRIS_NR"), 6)
				value.SetValue(New TypedValue(DxfCode.Operator, "AND>"), 7)
				value.SetValue(New TypedValue(DxfCode.Operator, "OR>"), 8)

				Dim filt As New SelectionFilter(value)

				' SingleOnly ends selection after one pick, so only Value(0) is read.
				Dim ent_psr As New PromptSelectionOptions With {.MessageForAdding = "Pasirink " & ZPDRISProjName & " projekto erdvinį objektą:", .SingleOnly = True}

				Dim selPrompt1 As PromptSelectionResult = ed.GetSelection(ent_psr, filt)

				If selPrompt1.Status = PromptStatus.OK Then
					Dim id As ObjectId = selPrompt1.Value(0).ObjectId

					'tikrinam ar id priklauso vienam is zpdris sluoksniu
					'jei priklauso zpdris - rodom menu su melynais irasu laukeliais - pagal sluoksnio definicija ir pagal irasu verte
					'jei nepriklauso zpdris - pranesam ir baigiam komanda

					Dim layerOK As Boolean = False
					Dim tinkama_objekto_geometrija As Boolean = False
					Dim objectclassname As String = ""
					Dim layername As String = ""
					Dim pranesimas As String = ""
					Dim zpr As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow = Nothing
					Dim aId As ZKada_DbDataSet.ZPDRIS_atributiniai_laukaiRow() = Nothing
					Dim annotation = ""

					Using trans As Transaction = db.TransactionManager.StartTransaction
						Dim ent As Entity = trans.GetObject(id, OpenMode.ForRead)

						objectclassname = id.ObjectClass.Name
						layername = ent.Layer

						' The loop stops at the first row whose Pavadinimas equals the entity's
						' layer. zpr is used afterwards only when layerOK is set.
						For Each ZPDRISsrr As ZKada_DbDataSet.ZPDRIS_sluoksniaiRow In ZKadaDB.ZPDRIS_klasifikatoriai.FindByID(ZPDRISprojID).GetZPDRIS_sluoksniaiRows
							zpr = ZPDRISsrr
							If zpr.Pavadinimas = layername Then
								layerOK = True
								'tikrinti ar objektas atitinka sluoksnio geometrijos tipa

								'jei sluoksnis yra tekstinis, tai pasitikrinam ar tikrai nera surasta anotacija be sablono
								If objectclassname = "AcDbText" Then
									Dim anno As Entity = XrecordValdymas.Gaut_ZEO(trans, ed, ent)
									If Not anno Is Nothing Then
										ent = anno
										id = anno.ObjectId
										objectclassname = id.ObjectClass.Name
									End If
								End If

								' Point layers need AcDbPoint. Polyline layers take AcDbPolyline
								' or AcDbLine. Polygon layers take a hatch or a closed polyline,
								' so an open LWPolyline gives the "nėra uždaroji" message. Any
								' other Tipas leaves both flags false and the message empty.
								Select Case zpr.Tipas
									Case "Point"
										If objectclassname = "AcDbPoint" Then
											tinkama_objekto_geometrija = True
										Else
											pranesimas = "Parodytas objektas '" & objectclassname & "' negali būti taškiniame sluoksnyje '" & layername & "'"
										End If
									Case "Polyline"
										If objectclassname = "AcDbPolyline" Or objectclassname = "AcDbLine" Then
											tinkama_objekto_geometrija = True
										Else
											pranesimas = "Parodytas objektas '" & objectclassname & "' negali būti linijiniame sluoksnyje '" & layername & "'"
										End If
									Case "Polygon"
										If (objectclassname = "AcDbPolyline" Or objectclassname = "AcDbHatch") Then 'jei su Hatch tai laužtėm, tai su hatch irgi dar tikrinam
											If objectclassname = "AcDbHatch" Then tinkama_objekto_geometrija = True
											If objectclassname = "AcDbPolyline" Then
												If CType(ent, Polyline).Closed Then
													tinkama_objekto_geometrija = True
												Else
													pranesimas = "Parodyta laužtė nėra uždaroji ir negali būti plotiniame sluoksnyje '" & layername & "'"
												End If
											End If
										Else
											pranesimas = "Parodytas objektas '" & objectclassname & "' negali būti plotiniame sluoksnyje '" & layername & "'"
										End If
								End Select


								' The field rows and annotation field are captured here, before
								' Exit For, so they belong to the matched layer.
								aId = zpr.GetZPDRIS_atributiniai_laukaiRows
								annotation = zpr.Anotacijos_laukas
								Exit For
							End If
						Next

						trans.Commit()
					End Using
					If layerOK Then
						If tinkama_objekto_geometrija Then

							Dim zpdris_dialog1 As New ZPDRIS_duomenys
							zpdris_dialog1.Text = "Sluoksnyje '" & layername & "' esančio erdvinio objekto duomenys"
							zpdris_dialog1.SA.Text = zpr.Aprasymas

							' These values are set on the ZPDRIS_duomenys type, not on
							' zpdris_dialog1, so they must be assigned before ShowModalDialog.
							ZPDRIS_duomenys.ZPDRIS_EO_AtributiniaiLaukai = aId
							ZPDRIS_duomenys.ZPDRIS_EO_ObjectID = id
							ZPDRIS_duomenys.ZPDRIS_EO_AnotacijosLaukas = annotation
							ShowModalDialog(zpdris_dialog1)
						Else
							ed.WriteMessage(vbLf & pranesimas)
						End If
					Else
						ed.WriteMessage(vbLf & "Parodyto objekto sluoksnis '" & layername & "' neatitinka " & ZPDRISProjName & " projektą.")
					End If
				End If
			Else
				' Reached when Zpdris_projektas has not yet set a type, and the message points the
				' user to it.
				MsgBox("Brėžinyje nenustatytas ŽPDRIS projekto tipas. Naudok komandą 'zkada_zpdris_projektas'", MsgBoxStyle.Information)
			End If
		End If
	End Sub

End Class
