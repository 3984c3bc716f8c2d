' Helpers that adjust drawing state in the active AutoCAD document. They shrink an attribute so it
' fits a width, create or update a layer, and set the current linetype, color, linetype scale and
' lineweight. Braizymo_Nust_pagalDB ties them together: it reads a settings record by ID, passes
' that record's layer values to SetLayerCurrent, then applies its object values. SetLayerCurrent
' and SetLinetypeCurrent each open and commit their own transaction on the active database, and
' Braizymo_Nust_pagalDB calls them one after the other.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Windows
Imports Autodesk.AutoCAD.GraphicsInterface
Imports Autodesk.AutoCAD.Runtime
Imports Exception = System.Exception


Partial Module AcadObjektuValdymas
    ''' <summary>
    ''' Scales the height by target width over measured width, so text 50 wide with Ilgis 40 gives
    ''' koef 0.8 and a height of 2.5 becomes 2.0. Text already narrow enough, an Ilgis of zero or
    ''' less, or missing bounds leave the height unchanged.
    ''' </summary>
    Public Sub AtrAukstis_Pagal_Ilgi(ByRef attref As AttributeReference, Ilgis As Single)
        If attref.Bounds.HasValue And Ilgis > 0 Then
            Dim obj As Extents3d = attref.Bounds.Value
            Dim Tekst_ilgis As Single = obj.MaxPoint.X - obj.MinPoint.X
            Dim koef As Single
            If Tekst_ilgis > Ilgis Then
                koef = Ilgis / Tekst_ilgis

                attref.Height = attref.Height * koef

            End If

        End If
    End Sub
    ''' <summary>
    ''' An existing layer is only modified when ChPropIfExists is true; otherwise it is left as is
    ''' and can still be made current.
    ''' </summary>
    Public Sub SetLayerCurrent(ByVal Ln As String, ByVal Lc As Integer, ByVal Llt As String, ByVal Llw As Integer, ByVal Lplot As Boolean,
                               ByVal SetCurrent As Boolean, ByVal ChPropIfExists As Boolean, ByVal LayerDescription As String)
        Dim DB As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using Tr As Transaction = DB.TransactionManager.StartTransaction
            Dim LayerName As String = Ln
            Dim LayerTbl As LayerTable = CType(Tr.GetObject(DB.LayerTableId, OpenMode.ForRead), LayerTable)
            Dim LnTypeTbl As LinetypeTable = CType(Tr.GetObject(DB.LinetypeTableId, OpenMode.ForRead), LinetypeTable)
            Dim LayerRecord As LayerTableRecord
            If LayerTbl.Has(LayerName) Then
                If ChPropIfExists Then
                    LayerRecord = Tr.GetObject(LayerTbl.Item(LayerName), OpenMode.ForWrite)
                    LayerRecord.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, CShort(Lc))
                    LayerRecord.LineWeight = Llw
                    LayerRecord.Name = LayerName
                    LayerRecord.Description = LayerDescription
                    Try
                        ' Loads a missing linetype from acad.lin so the indexer below can resolve
                        ' it. Any failure is swallowed, and the layer keeps its previous or
                        ' default linetype.
                        If Not LnTypeTbl.Has(Llt) Then
                            DB.LoadLineTypeFile(Llt, "acad.lin")
                        End If
                        LayerRecord.LinetypeObjectId = LnTypeTbl(Llt)
                    Catch
                    End Try
                    LayerRecord.IsPlottable = Lplot
                End If

            Else
                LayerRecord = New LayerTableRecord
                LayerRecord.Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, CShort(Lc))
                LayerRecord.LineWeight = Llw
                LayerRecord.Name = LayerName
                Try
                    If Not LnTypeTbl.Has(Llt) Then
                        DB.LoadLineTypeFile(Llt, "acad.lin")
                    End If
                    LayerRecord.LinetypeObjectId = LnTypeTbl(Llt)
                Catch
                End Try
                LayerRecord.IsPlottable = Lplot
                ' The table was opened for read, so it must be upgraded before Add.
                LayerTbl.UpgradeOpen()
                LayerTbl.Add(LayerRecord)
                ' Registers the new record with the transaction so that it is saved on Commit.
                Tr.AddNewlyCreatedDBObject(LayerRecord, True)
                LayerRecord.Description = LayerDescription
            End If
            ' Runs for both new and existing layers.
            If SetCurrent Then DB.Clayer = LayerTbl(LayerName)
            Tr.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Unlike SetLayerCurrent, this looks in zkada.lin. On failure it shows the message and still
    ''' commits, leaving Celtype unchanged.
    ''' </summary>
    Public Sub SetLinetypeCurrent(ByVal ltype As String)
        Dim DB As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using Tr As Transaction = DB.TransactionManager.StartTransaction
            Dim LnTypeTbl As LinetypeTable = CType(Tr.GetObject(DB.LinetypeTableId, OpenMode.ForRead), LinetypeTable)
            Try
                If Not LnTypeTbl.Has(ltype) Then
                    DB.LoadLineTypeFile(ltype, "zkada.lin")
                End If
                DB.Celtype = LnTypeTbl(ltype)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Tr.Commit()
        End Using
    End Sub

    Public Sub Braizymo_Nust_pagalDB(id As Integer)
        Dim Nust = MyCommands.ZKadaDB.nustatymai.FindByID(id)
        Dim DB As Database = Application.DocumentManager.MdiActiveDocument.Database
        ' IDs 18 and 21 make the layer non-plottable. Every ID updates an existing layer's
        ' properties, makes the layer current and clears its description.
        If id = 18 Or id = 21 Then
            SetLayerCurrent(Nust.Layer, Nust.Layer_color, Nust.Layer_linetype, Nust.Layer_Lweight, False, True, True, "")
        Else
            SetLayerCurrent(Nust.Layer, Nust.Layer_color, Nust.Layer_linetype, Nust.Layer_Lweight, True, True, True, "")
        End If

        ' These become the defaults for newly drawn entities and are applied after the layer has
        ' been made current.
        DB.Cecolor = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, Nust.Object_color)
        SetLinetypeCurrent(Nust.Object_linetype)
        DB.Celtscale = Nust.Object_Ltscale
        DB.Celweight = Nust.Object_Lweight
    End Sub


End Module
