' Sets up shared annotation resources in the active AutoCAD drawing: three dimension styles, two
' table styles with the text style they use, and fixed property sets for attribute definitions,
' text and lines placed inside block definitions. Each style builder opens one transaction on the
' active document's database, creates its style only when that name is missing, and commits. An
' existing style of the same name is left untouched, so running a builder again never changes its
' settings. The dimension styles take their overall scale from MyCommands.mast when they are
' created. Two helpers find an attribute reference by tag and check whether polyline vertices are
' rounded.
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors

Partial Module AcadObjektuValdymas


    ''' <summary>
    ''' Gives an attribute definition a fixed property set so every block built with it behaves the
    ''' same way. The caller's value becomes the default text.
    ''' </summary>
    Public Sub GeoMatBlokoAtributoSavybes(ByRef att As AttributeDefinition, value As String)

        '-----------Atributas---------

        att.Layer = "0"
        ' Layer "0" together with color index 0 (ByBlock), ByBlock linetype and ByBlock lineweight
        ' lets the attribute take color, linetype and weight from the block reference it is
        ' inserted with.
        att.ColorIndex = 0
        att.Linetype = "ByBlock"
        att.LinetypeScale = 1
        att.LineWeight = LineWeight.ByBlock
        ' Annotative with height 1, so the height shown on screen follows the annotation scale
        ' rather than staying at a fixed drawing size.
        att.Annotative = AnnotativeStates.True
        att.Justify = AttachmentPoint.BottomLeft
        att.Height = 1
        att.Rotation = 0
        att.WidthFactor = 0.8
        att.Oblique = 0
        ' Preset and Invisible together mean no prompt appears for this attribute on insertion and
        ' the value stays hidden. Constant is False so each reference keeps its own editable
        ' value.
        att.Preset = True
        att.Invisible = True
        att.Constant = False
        att.Verifiable = False
        att.LockPositionInBlock = False
        att.TextString = value
    End Sub
    ''' <summary>
    ''' Applies the same layer, ByBlock, annotative, height and width-factor settings as the
    ''' attribute helper to a single-line text entity, so text and attributes in one block look
    ''' alike.
    ''' </summary>
    Public Sub GeoMatBlokoTekstoSavybes(ByRef txt As DBText, StyleTbl As TextStyleTable)
        '-----------------TEKSTAS---------------

        txt.Layer = "0"
        txt.ColorIndex = 0
        txt.Linetype = "ByBlock"
        txt.LinetypeScale = 1
        txt.LineWeight = LineWeight.ByBlock
        txt.Annotative = AnnotativeStates.True
        txt.Justify = AttachmentPoint.BottomLeft
        txt.Height = 1
        txt.Rotation = 0
        txt.WidthFactor = 0.8
        txt.Oblique = 0
        ' Symbol table names are matched without regard to case, so "STANDARD" finds the usual
        ' "Standard" text style.
        txt.TextStyleId = StyleTbl("STANDARD")

    End Sub
    ''' <summary>
    ''' Puts a line on layer 0 with ByBlock color, linetype and lineweight, so the line takes its
    ''' look from the inserting block reference.
    ''' </summary>
    Public Sub GeoMatBlokoLinijosSavybes(ByRef lin As Line)
        '-----------------LINIJA---------------
        lin.Layer = "0"
        lin.ColorIndex = 0
        lin.Linetype = "ByBlock"
        lin.LinetypeScale = 1
        lin.LineWeight = LineWeight.ByBlock
    End Sub
    ''' <summary>
    ''' Creates the "zkada_riba" dimension style, which shows text only: no arrowheads, dimension
    ''' lines or extension lines.
    ''' </summary>
    Public Sub zkada_ribos_matavimo_stilius() '//ZkadaRibaDimStyle//
        Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using tr As Transaction = db.TransactionManager.StartTransaction
            Dim AcStyleTable As DimStyleTable
            AcStyleTable = tr.GetObject(db.DimStyleTableId, OpenMode.ForRead)

            ' The whole setup runs only when the style is absent, so later changes to
            ' MyCommands.mast do not reach a style that already exists.
            If AcStyleTable.Has("zkada_riba") = False Then
                Dim acBlkTbl As BlockTable
                acBlkTbl = tr.GetObject(db.BlockTableId, OpenMode.ForRead)

                'Patikriname ar yra nenaudojamos anotacijos blokas
                If acBlkTbl.Has("_None") = False Then
                    ' An empty block record named "_None" is made when missing. It is later
                    ' assigned as the arrowhead block, so the arrowheads draw nothing.
                    Dim acBlkTblRec As New BlockTableRecord
                    acBlkTblRec.Name = "_None"
                    acBlkTbl.UpgradeOpen()
                    acBlkTbl.Add(acBlkTblRec)
                    tr.AddNewlyCreatedDBObject(acBlkTblRec, True)
                End If
                Dim StyleTbl As DimStyleTableRecord
                StyleTbl = New DimStyleTableRecord
                StyleTbl.Name = "zkada_riba"

                ' The table was opened ForRead and must be upgraded before Add. The record is
                ' added to the transaction first and then has its properties set; all of them are
                ' saved at Commit.
                AcStyleTable.UpgradeOpen()
                AcStyleTable.Add(StyleTbl)
                tr.AddNewlyCreatedDBObject(StyleTbl, True)
                Dim AcStyleTextTable As TextStyleTable
                AcStyleTextTable = tr.GetObject(db.TextStyleTableId, OpenMode.ForRead)
                StyleTbl.Dimtxsty = AcStyleTextTable("Standard")
                StyleTbl.Dimblk = acBlkTbl("_None")


                ' Suppresses both halves of the dimension line (Dimsd1/Dimsd2) and both extension
                ' lines (Dimse1/Dimse2). Only the measured text is left visible.
                StyleTbl.Dimsd1 = True
                StyleTbl.Dimsd2 = True
                StyleTbl.Dimse1 = True
                StyleTbl.Dimse2 = True
                ' Text height, gap and similar sizes are multiplied by Dimscale. For example, if
                ' mast were 500, a Dimtxt of 2 would give text 1000 drawing units high, with a
                ' 250-unit gap.
                StyleTbl.Dimtxt = 2
                StyleTbl.Dimdec = 2
                StyleTbl.Dimgap = 0.5

                ' With both flags False, text inside and outside the extension lines is aligned
                ' with the dimension line instead of being forced horizontal.
                StyleTbl.Dimtih = False
                StyleTbl.Dimtoh = False
                ' Dimtfill 1 fills the box behind the text with the drawing background color, so
                ' the text stays readable over the boundary lines beneath it.
                StyleTbl.Dimtfill = 1
                StyleTbl.Dimtfillclr = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByBlock, 0)
                StyleTbl.Dimscale = MyCommands.mast
            End If

            ' Commit runs even when nothing was created. It only ends the transaction, which also
            ' holds the read-only opens.
            tr.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Creates the "zkada_kiti" dimension style. It keeps dimension lines with the default
    ''' arrowheads, because Dimblk is not set here, but suppresses both extension lines.
    ''' </summary>
    Public Sub zkada_kiti_matavimo_stilius() '//ZkadaKitiDimStyle//
        Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using tr As Transaction = db.TransactionManager.StartTransaction
            Dim AcStyleTable As DimStyleTable
            AcStyleTable = tr.GetObject(db.DimStyleTableId, OpenMode.ForRead)

            If AcStyleTable.Has("zkada_kiti") = False Then


                Dim acBlkTbl As BlockTable
                acBlkTbl = tr.GetObject(db.BlockTableId, OpenMode.ForRead)


                Dim StyleTbl As DimStyleTableRecord
                StyleTbl = New DimStyleTableRecord
                StyleTbl.Name = "zkada_kiti"
                AcStyleTable.UpgradeOpen()
                AcStyleTable.Add(StyleTbl)
                tr.AddNewlyCreatedDBObject(StyleTbl, True)

                ' Dimsd1/Dimsd2 False keep both halves of the dimension line visible.
                ' Dimse1/Dimse2 True hide the extension lines.
                StyleTbl.Dimsd1 = False
                StyleTbl.Dimsd2 = False
                StyleTbl.Dimse1 = True
                StyleTbl.Dimse2 = True

                StyleTbl.Dimtxt = 2
                StyleTbl.Dimdec = 2
                StyleTbl.Dimgap = 0.5

                StyleTbl.Dimtih = False
                StyleTbl.Dimtoh = False
                ' Dimupt lets the user place the text while dimensioning. Dimtofl draws the
                ' dimension line between the extension points even when the text is placed outside
                ' them.
                StyleTbl.Dimupt = True


                StyleTbl.Dimtofl = True
                StyleTbl.Dimdli = 5
                StyleTbl.Dimexe = 1
                StyleTbl.Dimexo = 0.3
                StyleTbl.Dimasz = 1.5

                StyleTbl.Dimscale = MyCommands.mast


            End If

            tr.Commit()
        End Using

    End Sub
    ''' <summary>
    ''' Creates "zkada_kitos_linijos" in the same text-only form as the boundary style. It uses
    ''' smaller text (1.4) and gap (0.3) and leaves the text style at its default. It reuses or
    ''' creates the same empty "_None" arrowhead block.
    ''' </summary>
    Public Sub zkada_kitu_liniju_matavimo_stilius() '//ZkadaKitosLiniijosDimStyle//
        Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using tr As Transaction = db.TransactionManager.StartTransaction
            Dim AcStyleTable As DimStyleTable
            AcStyleTable = tr.GetObject(db.DimStyleTableId, OpenMode.ForRead)

            If AcStyleTable.Has("zkada_kitos_linijos") = False Then


                Dim acBlkTbl As BlockTable
                acBlkTbl = tr.GetObject(db.BlockTableId, OpenMode.ForRead)

                'Patikriname ar yra nenaudojamos anotacijos blokas
                If acBlkTbl.Has("_None") = False Then
                    Dim acBlkTblRec As New BlockTableRecord
                    acBlkTblRec.Name = "_None"
                    acBlkTbl.UpgradeOpen()
                    acBlkTbl.Add(acBlkTblRec)
                    tr.AddNewlyCreatedDBObject(acBlkTblRec, True)
                End If

                Dim StyleTbl As DimStyleTableRecord
                StyleTbl = New DimStyleTableRecord
                StyleTbl.Name = "zkada_kitos_linijos"

                AcStyleTable.UpgradeOpen()
                AcStyleTable.Add(StyleTbl)
                tr.AddNewlyCreatedDBObject(StyleTbl, True)

                StyleTbl.Dimblk = acBlkTbl("_None")

                StyleTbl.Dimsd1 = True
                StyleTbl.Dimsd2 = True
                StyleTbl.Dimse1 = True
                StyleTbl.Dimse2 = True

                StyleTbl.Dimtxt = 1.4
                StyleTbl.Dimdec = 2
                StyleTbl.Dimgap = 0.3

                StyleTbl.Dimtih = False
                StyleTbl.Dimtoh = False
                StyleTbl.Dimtfill = 1
                StyleTbl.Dimtfillclr = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByBlock, 0)
                StyleTbl.Dimscale = MyCommands.mast

            End If

            tr.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Makes sure the "zkada_lent_standard" text style and the "zkada_atstumai" table style exist,
    ''' then makes that table style current so new tables use it.
    ''' </summary>
    Public Sub RibosAtstTableStyle()
        Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using tr As Transaction = db.TransactionManager.StartTransaction
            'Pritaikome arba sukuriame lentelių stilių (atstumų žymėjimui ribų riboženkliavime)
            Dim styleTable As TableStyle
            ' Opened ForWrite because SetAt may add a new entry when the style is missing.
            Dim TableStyleDictionary As DBDictionary = tr.GetObject(db.TableStyleDictionaryId, OpenMode.ForWrite)

            'teksto šriftas ir forma
            Dim textStyleTable As TextStyleTable = tr.GetObject(db.TextStyleTableId, OpenMode.ForRead)

            ' The record is named "Zkada_lent_standard" while lookups use "zkada_lent_standard".
            ' Because names are matched without regard to case, both refer to the same record.
            If textStyleTable.Has("zkada_lent_standard") = False Then
                Dim teksto_stilius As New TextStyleTableRecord
                teksto_stilius.Name = "Zkada_lent_standard"
                ' TextSize 0 leaves the height free, so the 2.5 set on each table row type decides
                ' the cell text height. XScale 0.8 narrows the characters.
                teksto_stilius.TextSize = 0.00
                teksto_stilius.XScale = 0.8
                ' Looks for Lt.shx in the folder returned by GetAssemblyPath. If that file is not
                ' there, FileName stays at the new record's default font.
                Dim Litutilfailai As String = GetAssemblyPath() & "\Lt.shx"
                Dim fileExists As Boolean = My.Computer.FileSystem.FileExists(Litutilfailai)

                If fileExists Then
                    teksto_stilius.FileName = Litutilfailai
                End If

                textStyleTable.UpgradeOpen()
                textStyleTable.Add(teksto_stilius)
                tr.AddNewlyCreatedDBObject(teksto_stilius, True)
            End If

            ' GetAt throws when the key is absent. The Catch branch therefore serves as the "not
            ' found" path and builds a new style.
            Try
                'gets an existing table style
                styleTable = tr.GetObject(TableStyleDictionary.GetAt("zkada_atstumai"), OpenMode.ForWrite)
            Catch
                'creates a tablestyle
                styleTable = New TableStyle
                'Set the cell margins, datatype, alignment and text height for each row
                'set the text style for all rows
                styleTable.SetMargin(CellMargins.Bottom, 1, "_DATA")
                ' Data, header and title cells each get a margin of 1 on all four sides, centred
                ' alignment, string data type, the shared text style and height 2.5.
                styleTable.SetMargin(CellMargins.Left, 1, "_DATA")
                styleTable.SetMargin(CellMargins.Right, 1, "_DATA")
                styleTable.SetMargin(CellMargins.Top, 1, "_DATA")
                styleTable.SetDataType(DataType.String, UnitType.Distance, RowType.DataRow)
                styleTable.SetAlignment(CellAlignment.MiddleCenter, RowType.DataRow)
                styleTable.SetTextStyle(textStyleTable("zkada_lent_standard"), RowType.DataRow)
                styleTable.SetTextHeight(2.5, RowType.DataRow)

                styleTable.SetMargin(CellMargins.Bottom, 1, "_HEADER")
                styleTable.SetMargin(CellMargins.Left, 1, "_HEADER")
                styleTable.SetMargin(CellMargins.Right, 1, "_HEADER")
                styleTable.SetMargin(CellMargins.Top, 1, "_HEADER")
                styleTable.SetDataType(DataType.String, UnitType.Distance, RowType.HeaderRow)
                styleTable.SetAlignment(CellAlignment.MiddleCenter, RowType.HeaderRow)
                styleTable.SetTextStyle(textStyleTable("zkada_lent_standard"), RowType.HeaderRow)
                styleTable.SetTextHeight(2.5, RowType.HeaderRow)

                styleTable.SetMargin(CellMargins.Bottom, 1, "_TITLE")
                styleTable.SetMargin(CellMargins.Left, 1, "_TITLE")
                styleTable.SetMargin(CellMargins.Right, 1, "_TITLE")
                styleTable.SetMargin(CellMargins.Top, 1, "_TITLE")
                styleTable.SetDataType(DataType.String, UnitType.Distance, RowType.TitleRow)
                styleTable.SetAlignment(CellAlignment.MiddleCenter, RowType.TitleRow)
                styleTable.SetTextStyle(textStyleTable("zkada_lent_standard"), RowType.TitleRow)
                styleTable.SetTextHeight(2.5, RowType.TitleRow)

                ' The style is registered in the dictionary under its key first and then added to
                ' the transaction. Without the second call the new object would not be saved at
                ' Commit.
                TableStyleDictionary.SetAt("zkada_atstumai", styleTable)
                tr.AddNewlyCreatedDBObject(styleTable, True)
            End Try
            styleTable.Dispose()

            'sets the tablsestyle which will be used to create all new tables
            TableStyleDictionary.DowngradeOpen()
            ' Setting db.Tablestyle makes this style the drawing's current one, so tables created
            ' afterwards use it.
            db.Tablestyle = TableStyleDictionary.GetAt("zkada_atstumai")
            TableStyleDictionary.Dispose()

            tr.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' Same steps as RibosAtstTableStyle, with the same text style and row settings, but under the
    ''' dictionary key "zkada_KT". Whichever of the two runs last decides the current table style.
    ''' </summary>
    Public Sub KTTableStyle()
        Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using tr As Transaction = db.TransactionManager.StartTransaction
            'Pritaikome arba sukuriame lentelių stilių
            Dim styleTable As TableStyle
            Dim TableStyleDictionary As DBDictionary = tr.GetObject(db.TableStyleDictionaryId, OpenMode.ForWrite)

            'teksto šriftas ir forma
            Dim textStyleTable As TextStyleTable = tr.GetObject(db.TextStyleTableId, OpenMode.ForRead)

            If textStyleTable.Has("zkada_lent_standard") = False Then
                Dim teksto_stilius As New TextStyleTableRecord
                teksto_stilius.Name = "Zkada_lent_standard"
                teksto_stilius.TextSize = 0.00
                teksto_stilius.XScale = 0.8
                Dim Litutilfailai As String = GetAssemblyPath() & "\Lt.shx"
                Dim fileExists As Boolean = My.Computer.FileSystem.FileExists(Litutilfailai)

                If fileExists Then
                    teksto_stilius.FileName = Litutilfailai
                End If

                textStyleTable.UpgradeOpen()
                textStyleTable.Add(teksto_stilius)
                tr.AddNewlyCreatedDBObject(teksto_stilius, True)
            End If

            Try
                'gets an existing table style
                styleTable = tr.GetObject(TableStyleDictionary.GetAt("zkada_KT"), OpenMode.ForWrite)
            Catch
                'creates a tablestyle
                styleTable = New TableStyle
                'Set the cell margins, datatype, alignment and text height for each row
                'set the text style for all rows
                styleTable.SetMargin(CellMargins.Bottom, 1, "_DATA")
                styleTable.SetMargin(CellMargins.Left, 1, "_DATA")
                styleTable.SetMargin(CellMargins.Right, 1, "_DATA")
                styleTable.SetMargin(CellMargins.Top, 1, "_DATA")
                styleTable.SetDataType(DataType.String, UnitType.Distance, RowType.DataRow)
                styleTable.SetAlignment(CellAlignment.MiddleCenter, RowType.DataRow)
                styleTable.SetTextStyle(textStyleTable("zkada_lent_standard"), RowType.DataRow)
                styleTable.SetTextHeight(2.5, RowType.DataRow)

                styleTable.SetMargin(CellMargins.Bottom, 1, "_HEADER")
                styleTable.SetMargin(CellMargins.Left, 1, "_HEADER")
                styleTable.SetMargin(CellMargins.Right, 1, "_HEADER")
                styleTable.SetMargin(CellMargins.Top, 1, "_HEADER")
                styleTable.SetDataType(DataType.String, UnitType.Distance, RowType.HeaderRow)
                styleTable.SetAlignment(CellAlignment.MiddleCenter, RowType.HeaderRow)
                styleTable.SetTextStyle(textStyleTable("zkada_lent_standard"), RowType.HeaderRow)
                styleTable.SetTextHeight(2.5, RowType.HeaderRow)

                styleTable.SetMargin(CellMargins.Bottom, 1, "_TITLE")
                styleTable.SetMargin(CellMargins.Left, 1, "_TITLE")
                styleTable.SetMargin(CellMargins.Right, 1, "_TITLE")
                styleTable.SetMargin(CellMargins.Top, 1, "_TITLE")
                styleTable.SetDataType(DataType.String, UnitType.Distance, RowType.TitleRow)
                styleTable.SetAlignment(CellAlignment.MiddleCenter, RowType.TitleRow)
                styleTable.SetTextStyle(textStyleTable("zkada_lent_standard"), RowType.TitleRow)
                styleTable.SetTextHeight(2.5, RowType.TitleRow)

                TableStyleDictionary.SetAt("zkada_KT", styleTable)
                tr.AddNewlyCreatedDBObject(styleTable, True)
            End Try
            styleTable.Dispose()

            'sets the tablsestyle which will be used to create all new tables
            TableStyleDictionary.DowngradeOpen()
            db.Tablestyle = TableStyleDictionary.GetAt("zkada_KT")
            TableStyleDictionary.Dispose()

            tr.Commit()
        End Using
    End Sub


    ''' <summary>
    ''' Opens the object given by oid as a block reference and returns the ObjectId of its attribute
    ''' reference whose Tag equals vardas.
    ''' </summary>
    Public Function blkrefattr(oid As ObjectId, vardas As String) As ObjectId

        Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database
        Using tr As Transaction = db.TransactionManager.StartTransaction
            Dim bref As BlockReference = tr.GetObject(oid, OpenMode.ForRead)

            Dim attCol As AttributeCollection
            attCol = bref.AttributeCollection

            Dim anAttId As ObjectId
            Dim anAttRef As AttributeReference

            For Each anAttId In attCol
                anAttRef = tr.GetObject(anAttId, OpenMode.ForRead)
                ' The first matching tag wins. If no attribute matches, the function returns the
                ' default ObjectId.Null, so callers should check IsNull.
                If anAttRef.Tag = vardas Then
                    blkrefattr = anAttId
                    Exit For
                End If
            Next
            tr.Commit()
        End Using
    End Function

    ''' <summary>
    ''' Returns True when every vertex X coordinate has at most two decimals. Otherwise it shows
    ''' promt_jei_ne in an alert and returns False at the first vertex that fails.
    ''' </summary>
    Public Function yra_polyline_suapvalinta(ByVal riba As Polyline, ByVal promt_jei_ne As String) As Boolean
        Dim vertice As Point2d

        For i = 0 To riba.NumberOfVertices - 1
            vertice = riba.GetPoint2dAt(i)
            ' A vertex X of 10.127 rounds to 10.13, differs from itself and fails. An X of 10.12
            ' stays equal. Only the X coordinate is compared.
            If vertice.X <> Math.Round(vertice.X, 2) Then
                Application.ShowAlertDialog(promt_jei_ne)
                Return False
            End If
        Next
        ' A polyline with no vertices skips the loop and counts as rounded.
        Return True
    End Function

End Module
