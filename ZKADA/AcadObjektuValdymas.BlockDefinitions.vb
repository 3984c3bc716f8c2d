' Makes sure the active drawing holds four block definitions, each built from one row of the
' shared settings table (IDs 8, 9, 10 and 16). Each row supplies the block name, layer, colour,
' linetype, linetype scale and lineweight. For each row the code looks the name up in the block
' table and, only when it is absent, creates a block record, adds geometry (circles, a triangle or
' a point) and attribute definitions, and registers every new object with one transaction. All
' four checks run under a single document lock and a single transaction committed at the end, so
' if any step throws, none of the missing blocks is kept. Blocks that already exist under those
' names are never rebuilt, so later edits to the settings rows do not reach drawings that already
' contain them.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Partial Module AcadObjektuValdymas
    ''' <summary>
    ''' Takes no arguments and returns nothing; all input comes from the settings table and the
    ''' active drawing. Running it again is harmless, since each block is created only when its name
    ''' is missing.
    ''' </summary>
    Public Sub Bloku_Nust_pagalDB()
        ' FindByID is the typed table's primary key lookup and returns Nothing when no row has
        ' that ID, so rows 8, 9, 10 and 16 must exist before this runs. The same variable is
        ' reassigned before each later block.
        Dim db_row As ZKada_DbDataSet.nustatymaiRow = MyCommands.ZKadaDB.nustatymai.FindByID(8)
        Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument ' gaunam aktyvaus dokumento nuoroda
        Dim Db As Database = doc.Database 'duomenų bazės kintamojo sukūrimas
        ' The lock is taken before the transaction starts and released after it ends, which lets
        ' the database be changed even when this runs outside a command, for example from a dialog
        ' or palette.
        Using docLock As DocumentLock = doc.LockDocument
            Using tr As Transaction = Db.TransactionManager.StartTransaction
                ' Both tables are opened read-only. The block table is upgraded to write only
                ' inside a branch that actually adds a block, and the text style table is only
                ' read to get the STANDARD style id passed to every attribute definition.
                Dim bt As BlockTable = DirectCast(tr.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)
                Dim tt As TextStyleTable = DirectCast(tr.GetObject(Db.TextStyleTableId, OpenMode.ForRead), TextStyleTable)
                ' Lookup is by name only: if a block with this name already exists, even with
                ' different contents or properties, the whole branch is skipped and that block is
                ' left unchanged.
                If Not bt.Has(db_row.Block_name) Then ' tikrinam ar yra Brėžinine parodymų rodyklė
                    Dim btr As New BlockTableRecord
                    btr.Name = db_row.Block_name ' vardinam bloką
                    bt.UpgradeOpen() ' nustatom šiam bloko įrašui galimybę keisti bloko lentelę
                    bt.Add(btr) ' į bloko lentelę įrašom bloko apibrėžimą
                    ' Registering the record right after adding it ties it to the transaction, so
                    ' it is closed on commit and discarded along with everything else if a later
                    ' line throws.
                    tr.AddNewlyCreatedDBObject(btr, True) ' informuojam transakciją apie naują objektą
                    ' Apibrėžiam simbolio schemą

                    Dim c1 As New Circle ' apibrėžiam apskritimą bloko schemai
                    ' A 0.075 radius circle on the insertion point gives a small dot at the
                    ' block's base point. The +Z normal keeps it in the block's XY plane with the
                    ' triangle.
                    c1.Center = New Point3d(0, 0, 0)
                    c1.Radius = 0.075
                    c1.Normal = New Vector3d(0, 0, 1)
                    btr.AppendEntity(c1) ' įrašom į bloką
                    ' Layer and linetype are assigned by name from the row, so that layer and
                    ' linetype must already exist in the drawing. Otherwise the assignment throws
                    ' and the uncommitted transaction discards every block made in this call.
                    c1.Layer = db_row.Layer
                    c1.ColorIndex = db_row.Object_color
                    c1.Linetype = db_row.Object_linetype
                    c1.LinetypeScale = db_row.Object_Ltscale
                    c1.LineWeight = db_row.Object_Lweight
                    ' Traced vertex order: (0,-0.866) at index 0, then (-0.75,0.433) at index 1,
                    ' then (0.75,0.433) inserted at index 1 pushes the previous one to index 2.
                    ' Every side is 1.5 long (for example sqrt(0.75² + 1.299²) = 1.5), so this is
                    ' an equilateral triangle pointing down with its centroid on the origin,
                    ' around the dot.
                    Dim strelyte As Polyline = New Polyline ' Apibrėžiam rodyklę brėžinine parodymų rodyklė
                    strelyte.AddVertexAt(0, New Point2d(0, -0.866), 0, 0, 0)
                    strelyte.AddVertexAt(1, New Point2d(-0.75, 0.433), 0, 0, 0)
                    strelyte.AddVertexAt(1, New Point2d(0.75, 0.433), 0, 0, 0)
                    ' Closed adds the third side from the last vertex back to (0,-0.866). All
                    ' bulges and widths are 0, so every side is a straight, zero-width segment.
                    strelyte.Closed = True
                    btr.AppendEntity(strelyte) ' Įkeliam rodyklę į bloką
                    strelyte.Layer = db_row.Layer
                    strelyte.ColorIndex = db_row.Object_color
                    strelyte.Linetype = db_row.Object_linetype
                    strelyte.LinetypeScale = db_row.Object_Ltscale
                    strelyte.LineWeight = db_row.Object_Lweight
                    ' Apibrėžiam simbolio kintamuosius

                    ' Nauja objekto numeris tekstas
                    Dim nauj_OBJN_tekst As AttributeDefinition = New AttributeDefinition(New Point3d(0, 0, 0), "", "NR", "", tt("STANDARD"))
                    ' The constructor arguments are position, default value, tag, prompt and
                    ' style: tag NR with an empty default and empty prompt, anchored at the
                    ' block's origin like the symbol.
                    btr.AppendEntity(nauj_OBJN_tekst) 'įkeliam atributo apibrėžimą į bloką
                    nauj_OBJN_tekst.Layer = db_row.Layer
                    nauj_OBJN_tekst.ColorIndex = db_row.Object_color
                    nauj_OBJN_tekst.Linetype = db_row.Object_linetype
                    nauj_OBJN_tekst.LinetypeScale = db_row.Object_Ltscale
                    nauj_OBJN_tekst.LineWeight = db_row.Object_Lweight
                    ' Annotative text takes its height as a paper height and scales it by the
                    ' annotation scale, so the 2.5 and 2 heights below stay the same printed size
                    ' at any viewport scale.
                    nauj_OBJN_tekst.Annotative = AnnotativeStates.True
                    nauj_OBJN_tekst.Justify = AttachmentPoint.BottomLeft
                    nauj_OBJN_tekst.Height = 2.5
                    nauj_OBJN_tekst.Rotation = 0
                    nauj_OBJN_tekst.WidthFactor = 0.8
                    nauj_OBJN_tekst.Oblique = 0
                    ' Preset means inserting the block does not ask for a value; the attribute
                    ' starts with the empty default and is filled in afterwards.
                    nauj_OBJN_tekst.Preset = True
                    nauj_OBJN_tekst.Invisible = False
                    nauj_OBJN_tekst.Constant = False
                    nauj_OBJN_tekst.Verifiable = False
                    ' Unlike the block for row 16, these attributes are not locked in place, so in
                    ' an inserted block each label can be moved on its own.
                    nauj_OBJN_tekst.LockPositionInBlock = False

                    ' naujo objekto nr kodas (nenaudojamas, reikalingas CODE atributas bloke)
                    Dim nauj_OBJN_kodas As AttributeDefinition = New AttributeDefinition(New Point3d(0, 0, 0), "", "KODAS", "", tt("STANDARD"))
                    ' Shares the NR anchor at the origin; with BottomLeft for the number and
                    ' TopLeft here, the number's text rises from the anchor while this one hangs
                    ' from it.
                    btr.AppendEntity(nauj_OBJN_kodas)
                    nauj_OBJN_kodas.Layer = db_row.Layer
                    nauj_OBJN_kodas.ColorIndex = db_row.Object_color
                    nauj_OBJN_kodas.Linetype = db_row.Object_linetype
                    nauj_OBJN_kodas.LinetypeScale = db_row.Object_Ltscale
                    nauj_OBJN_kodas.LineWeight = db_row.Object_Lweight
                    nauj_OBJN_kodas.Annotative = AnnotativeStates.True
                    nauj_OBJN_kodas.Justify = AttachmentPoint.TopLeft
                    nauj_OBJN_kodas.Height = 2
                    nauj_OBJN_kodas.Rotation = 0
                    nauj_OBJN_kodas.WidthFactor = 0.8
                    nauj_OBJN_kodas.Oblique = 0
                    nauj_OBJN_kodas.Preset = True
                    ' Invisible keeps the code attribute out of the displayed symbol while its
                    ' value is still stored in each inserted block.
                    nauj_OBJN_kodas.Invisible = True
                    nauj_OBJN_kodas.Constant = False
                    nauj_OBJN_kodas.Verifiable = False
                    nauj_OBJN_kodas.LockPositionInBlock = False

                    ' Entities are handed to the transaction only after all their properties are
                    ' set. What matters is that this happens before Commit, so the transaction
                    ' owns and closes them and can discard them on failure.
                    tr.AddNewlyCreatedDBObject(c1, True) 'pridedam objektus į transakciją
                    tr.AddNewlyCreatedDBObject(strelyte, True)
                    tr.AddNewlyCreatedDBObject(nauj_OBJN_tekst, True)
                    tr.AddNewlyCreatedDBObject(nauj_OBJN_kodas, True)
                End If
                ' **************************************************************************************************
                db_row = MyCommands.ZKadaDB.nustatymai.FindByID(9)
                ' Row 9 yields the same NR/KODAS attribute pair as row 8, but its graphic is a
                ' single 0.6 radius circle with no triangle.
                If Not bt.Has(db_row.Block_name) Then ' tikrinam ar yra Brėžinine parodymų rodyklė
                    Dim btr As New BlockTableRecord
                    btr.Name = db_row.Block_name ' vardinam bloką
                    bt.UpgradeOpen() ' nustatom šiam bloko įrašui galimybę keisti bloko lentelę
                    bt.Add(btr) ' į bloko lentelę įrašom bloko apibrėžimą
                    tr.AddNewlyCreatedDBObject(btr, True) ' informuojam transakciją apie naują objektą
                    ' Apibrėžiam simbolio schemą

                    Dim c1 As New Circle ' apibrėžiam apskritimą bloko schemai
                    c1.Center = New Point3d(0, 0, 0)
                    c1.Radius = 0.6
                    c1.Normal = New Vector3d(0, 0, 1)
                    btr.AppendEntity(c1) ' įrašom į bloką
                    c1.Layer = db_row.Layer
                    c1.ColorIndex = db_row.Object_color
                    c1.Linetype = db_row.Object_linetype
                    c1.LinetypeScale = db_row.Object_Ltscale
                    c1.LineWeight = db_row.Object_Lweight
                    ' Apibrėžiam simbolio kintamuosius



                    ' Nauja objekto numeris tekstas
                    Dim nauj_OBJN_tekst As AttributeDefinition = New AttributeDefinition(New Point3d(0, 0, 0), "", "NR", "", tt("STANDARD"))
                    btr.AppendEntity(nauj_OBJN_tekst) 'įkeliam atributo apibrėžimą į bloką
                    nauj_OBJN_tekst.Layer = db_row.Layer
                    nauj_OBJN_tekst.ColorIndex = db_row.Object_color
                    nauj_OBJN_tekst.Linetype = db_row.Object_linetype
                    nauj_OBJN_tekst.LinetypeScale = db_row.Object_Ltscale
                    nauj_OBJN_tekst.LineWeight = db_row.Object_Lweight
                    nauj_OBJN_tekst.Annotative = AnnotativeStates.True
                    nauj_OBJN_tekst.Justify = AttachmentPoint.BottomLeft
                    nauj_OBJN_tekst.Height = 2.5
                    nauj_OBJN_tekst.Rotation = 0
                    nauj_OBJN_tekst.WidthFactor = 0.8
                    nauj_OBJN_tekst.Oblique = 0
                    nauj_OBJN_tekst.Preset = True
                    nauj_OBJN_tekst.Invisible = False
                    nauj_OBJN_tekst.Constant = False
                    nauj_OBJN_tekst.Verifiable = False
                    nauj_OBJN_tekst.LockPositionInBlock = False

                    ' naujo objekto nr kodas (nenaudojamas, reikalingas CODE atributas bloke)
                    Dim nauj_OBJN_kodas As AttributeDefinition = New AttributeDefinition(New Point3d(0, 0, 0), "", "KODAS", "", tt("STANDARD"))
                    btr.AppendEntity(nauj_OBJN_kodas)
                    nauj_OBJN_kodas.Layer = db_row.Layer
                    nauj_OBJN_kodas.ColorIndex = db_row.Object_color
                    nauj_OBJN_kodas.Linetype = db_row.Object_linetype
                    nauj_OBJN_kodas.LinetypeScale = db_row.Object_Ltscale
                    nauj_OBJN_kodas.LineWeight = db_row.Object_Lweight
                    nauj_OBJN_kodas.Annotative = AnnotativeStates.True
                    nauj_OBJN_kodas.Justify = AttachmentPoint.TopLeft
                    nauj_OBJN_kodas.Height = 2
                    nauj_OBJN_kodas.Rotation = 0
                    nauj_OBJN_kodas.WidthFactor = 0.8
                    nauj_OBJN_kodas.Oblique = 0
                    nauj_OBJN_kodas.Preset = True
                    nauj_OBJN_kodas.Invisible = True
                    nauj_OBJN_kodas.Constant = False
                    nauj_OBJN_kodas.Verifiable = False
                    nauj_OBJN_kodas.LockPositionInBlock = False

                    ' Only three entities are registered here because this block has no polyline.
                    ' Each entity appended above must appear in this list.
                    tr.AddNewlyCreatedDBObject(c1, True)
                    tr.AddNewlyCreatedDBObject(nauj_OBJN_tekst, True)
                    tr.AddNewlyCreatedDBObject(nauj_OBJN_kodas, True)
                End If
                ' **************************************************************************************************
                db_row = MyCommands.ZKadaDB.nustatymai.FindByID(10)
                ' Row 10 yields a 2.5 radius circle with one visible attribute, IND, placed in its
                ' middle.
                If Not bt.Has(db_row.Block_name) Then ' tikrinam ar yra Brėžinine parodymų rodyklė
                    Dim btr As New BlockTableRecord
                    btr.Name = db_row.Block_name ' vardinam bloką
                    bt.UpgradeOpen() ' nustatom šiam bloko įrašui galimybę keisti bloko lentelę
                    bt.Add(btr) ' į bloko lentelę įrašom bloko apibrėžimą
                    tr.AddNewlyCreatedDBObject(btr, True) ' informuojam transakciją apie naują objektą
                    ' Apibrėžiam simbolio schemą

                    Dim c1 As New Circle ' apibrėžiam apskritimą bloko schemai
                    c1.Center = New Point3d(0, 0, 0)
                    c1.Radius = 2.5
                    c1.Normal = New Vector3d(0, 0, 1)
                    btr.AppendEntity(c1) ' įrašom į bloką
                    c1.Layer = db_row.Layer
                    c1.ColorIndex = db_row.Object_color
                    c1.Linetype = db_row.Object_linetype
                    c1.LinetypeScale = db_row.Object_Ltscale
                    c1.LineWeight = db_row.Object_Lweight

                    ' Nauja objekto numeris tekstas
                    Dim nauj_OBJN_tekst As AttributeDefinition = New AttributeDefinition(New Point3d(0, 0, 0), "", "IND", "", tt("STANDARD"))
                    btr.AppendEntity(nauj_OBJN_tekst) 'įkeliam atributo apibrėžimą į bloką
                    nauj_OBJN_tekst.Layer = db_row.Layer
                    nauj_OBJN_tekst.ColorIndex = db_row.Object_color
                    nauj_OBJN_tekst.Linetype = db_row.Object_linetype
                    nauj_OBJN_tekst.LinetypeScale = db_row.Object_Ltscale
                    nauj_OBJN_tekst.LineWeight = db_row.Object_Lweight
                    nauj_OBJN_tekst.Annotative = AnnotativeStates.True
                    ' MiddleCenter at height 2 centres the value on the origin, so a short value
                    ' sits inside the circle's 5-unit diameter.
                    nauj_OBJN_tekst.Justify = AttachmentPoint.MiddleCenter
                    nauj_OBJN_tekst.Height = 2
                    nauj_OBJN_tekst.Rotation = 0
                    nauj_OBJN_tekst.WidthFactor = 0.8
                    nauj_OBJN_tekst.Oblique = 0
                    nauj_OBJN_tekst.Preset = True
                    nauj_OBJN_tekst.Invisible = False
                    nauj_OBJN_tekst.Constant = False
                    nauj_OBJN_tekst.Verifiable = False
                    nauj_OBJN_tekst.LockPositionInBlock = False
                    ' Two registrations for the two entities this branch appended to the block.
                    tr.AddNewlyCreatedDBObject(c1, True)
                    tr.AddNewlyCreatedDBObject(nauj_OBJN_tekst, True)
                End If

                ' **************************************************************************************************
                db_row = MyCommands.ZKadaDB.nustatymai.FindByID(16)
                ' Row 16 yields a point marker with seven text attributes stacked beneath it. This
                ' is the only block here whose attributes are locked to their positions.
                If Not bt.Has(db_row.Block_name) Then ' tikrinam ar yra Brėžinine parodymų rodyklė
                    Dim btr As New BlockTableRecord
                    btr.Name = db_row.Block_name ' vardinam bloką
                    bt.UpgradeOpen() ' nustatom šiam bloko įrašui galimybę keisti bloko lentelę
                    bt.Add(btr) ' į bloko lentelę įrašom bloko apibrėžimą
                    tr.AddNewlyCreatedDBObject(btr, True) ' informuojam transakciją apie naują objektą
                    ' Apibrėžiam simbolio schemą

                    Dim point As New DBPoint(New Point3d(0, 0, 0))
                    btr.AppendEntity(point) 'įkeliam tašką į bloką
                    point.Layer = db_row.Layer
                    point.ColorIndex = db_row.Object_color
                    point.Linetype = db_row.Object_linetype
                    point.LinetypeScale = db_row.Object_Ltscale
                    point.LineWeight = db_row.Object_Lweight


                    ' Nauja objekto numeris tekstas
                    Dim nauj_OBJN_tekst As AttributeDefinition = New AttributeDefinition(New Point3d(0, 0, 0), "", "KADASTRO_NR", "", tt("STANDARD"))
                    ' KADASTRO_NR is the top line at Y=0, using BaseLeft so each line's text
                    ' baseline starts at its own anchor.
                    btr.AppendEntity(nauj_OBJN_tekst) 'įkeliam atributo apibrėžimą į bloką
                    nauj_OBJN_tekst.Layer = db_row.Layer
                    nauj_OBJN_tekst.ColorIndex = db_row.Object_color
                    nauj_OBJN_tekst.Linetype = db_row.Object_linetype
                    nauj_OBJN_tekst.LinetypeScale = db_row.Object_Ltscale
                    nauj_OBJN_tekst.LineWeight = db_row.Object_Lweight
                    nauj_OBJN_tekst.Annotative = AnnotativeStates.True
                    nauj_OBJN_tekst.Justify = AttachmentPoint.BaseLeft
                    nauj_OBJN_tekst.Height = 1
                    nauj_OBJN_tekst.Rotation = 0
                    nauj_OBJN_tekst.WidthFactor = 0.8
                    nauj_OBJN_tekst.Oblique = 0
                    nauj_OBJN_tekst.Preset = True
                    nauj_OBJN_tekst.Invisible = False
                    nauj_OBJN_tekst.Constant = False
                    nauj_OBJN_tekst.Verifiable = False
                    ' Locked position keeps each line at its offset in every inserted block, so
                    ' the stacked column below cannot be pulled apart by moving single attributes.
                    nauj_OBJN_tekst.LockPositionInBlock = True

                    'pastabos
                    Dim pastaba As AttributeDefinition = New AttributeDefinition(New Point3d(0, -1.5, 0), "", "PASTABA", "", tt("STANDARD"))
                    btr.AppendEntity(pastaba) 'įkeliam atributo apibrėžimą į bloką
                    pastaba.Layer = db_row.Layer
                    pastaba.ColorIndex = db_row.Object_color
                    pastaba.Linetype = db_row.Object_linetype
                    pastaba.LinetypeScale = db_row.Object_Ltscale
                    pastaba.LineWeight = db_row.Object_Lweight
                    pastaba.Annotative = AnnotativeStates.True
                    pastaba.Justify = AttachmentPoint.BaseLeft
                    pastaba.Height = 1
                    pastaba.Rotation = 0
                    pastaba.WidthFactor = 0.8
                    pastaba.Oblique = 0
                    pastaba.Preset = True
                    pastaba.Invisible = False
                    pastaba.Constant = False
                    pastaba.Verifiable = False
                    pastaba.LockPositionInBlock = True


                    ' SAVININKAI is the third line, at Y=-3. Its settings match the other lines
                    ' apart from position and tag.
                    Dim savininkai As AttributeDefinition = New AttributeDefinition(New Point3d(0, -3, 0), "", "SAVININKAI", "", tt("STANDARD"))
                    btr.AppendEntity(savininkai) 'įkeliam atributo apibrėžimą į bloką
                    savininkai.Layer = db_row.Layer
                    savininkai.ColorIndex = db_row.Object_color
                    savininkai.Linetype = db_row.Object_linetype
                    savininkai.LinetypeScale = db_row.Object_Ltscale
                    savininkai.LineWeight = db_row.Object_Lweight
                    savininkai.Annotative = AnnotativeStates.True
                    savininkai.Justify = AttachmentPoint.BaseLeft
                    savininkai.Height = 1
                    savininkai.Rotation = 0
                    savininkai.WidthFactor = 0.8
                    savininkai.Oblique = 0
                    savininkai.Preset = True
                    savininkai.Invisible = False
                    savininkai.Constant = False
                    savininkai.Verifiable = False
                    savininkai.LockPositionInBlock = True

                    'ADRESAS
                    Dim adresas As AttributeDefinition = New AttributeDefinition(New Point3d(0, -4.5, 0), "", "ADRESAS", "", tt("STANDARD"))
                    ' ADRESAS is the fourth line, at Y=-4.5.
                    btr.AppendEntity(adresas) 'įkeliam atributo apibrėžimą į bloką
                    adresas.Layer = db_row.Layer
                    adresas.ColorIndex = db_row.Object_color
                    adresas.Linetype = db_row.Object_linetype
                    adresas.LinetypeScale = db_row.Object_Ltscale
                    adresas.LineWeight = db_row.Object_Lweight
                    adresas.Annotative = AnnotativeStates.True
                    adresas.Justify = AttachmentPoint.BaseLeft
                    adresas.Height = 1
                    adresas.Rotation = 0
                    adresas.WidthFactor = 0.8
                    adresas.Oblique = 0
                    adresas.Preset = True
                    adresas.Invisible = False
                    adresas.Constant = False
                    adresas.Verifiable = False
                    adresas.LockPositionInBlock = True

                    'projektinis nr
                    Dim projektinis_nr As AttributeDefinition = New AttributeDefinition(New Point3d(0, -6, 0), "", "PROJEKTINIS_NR", "", tt("STANDARD"))
                    ' PROJEKTINIS_NR is the fifth line, at Y=-6.
                    btr.AppendEntity(projektinis_nr) 'įkeliam atributo apibrėžimą į bloką
                    projektinis_nr.Layer = db_row.Layer
                    projektinis_nr.ColorIndex = db_row.Object_color
                    projektinis_nr.Linetype = db_row.Object_linetype
                    projektinis_nr.LinetypeScale = db_row.Object_Ltscale
                    projektinis_nr.LineWeight = db_row.Object_Lweight
                    projektinis_nr.Annotative = AnnotativeStates.True
                    projektinis_nr.Justify = AttachmentPoint.BaseLeft
                    projektinis_nr.Height = 1
                    projektinis_nr.Rotation = 0
                    projektinis_nr.WidthFactor = 0.8
                    projektinis_nr.Oblique = 0
                    projektinis_nr.Preset = True
                    projektinis_nr.Invisible = False
                    projektinis_nr.Constant = False
                    projektinis_nr.Verifiable = False
                    projektinis_nr.LockPositionInBlock = True

                    'reg nr
                    Dim reg_nr As AttributeDefinition = New AttributeDefinition(New Point3d(0, -7.5, 0), "", "REG_NR", "", tt("STANDARD"))
                    ' REG_NR is the sixth line, at Y=-7.5.
                    btr.AppendEntity(reg_nr)
                    reg_nr.Layer = db_row.Layer
                    reg_nr.ColorIndex = db_row.Object_color
                    reg_nr.Linetype = db_row.Object_linetype
                    reg_nr.LinetypeScale = db_row.Object_Ltscale
                    reg_nr.LineWeight = db_row.Object_Lweight
                    reg_nr.Annotative = AnnotativeStates.True
                    reg_nr.Justify = AttachmentPoint.BaseLeft
                    reg_nr.Height = 1
                    reg_nr.Rotation = 0
                    reg_nr.WidthFactor = 0.8
                    reg_nr.Oblique = 0
                    reg_nr.Preset = True
                    reg_nr.Invisible = False
                    reg_nr.Constant = False
                    reg_nr.Verifiable = False
                    reg_nr.LockPositionInBlock = True

                    'plotas

                    Dim plotas As AttributeDefinition = New AttributeDefinition(New Point3d(0, -9, 0), "", "PLOTAS", "", tt("STANDARD"))
                    ' PLOTAS is the last line, at Y=-9, so the column spans 10 units including
                    ' text height above the top baseline.
                    btr.AppendEntity(plotas)
                    plotas.Layer = db_row.Layer
                    plotas.ColorIndex = db_row.Object_color
                    plotas.Linetype = db_row.Object_linetype
                    plotas.LinetypeScale = db_row.Object_Ltscale
                    plotas.LineWeight = db_row.Object_Lweight
                    plotas.Annotative = AnnotativeStates.True
                    plotas.Justify = AttachmentPoint.BaseLeft
                    plotas.Height = 1
                    plotas.Rotation = 0
                    plotas.WidthFactor = 0.8
                    plotas.Oblique = 0
                    plotas.Preset = True
                    plotas.Invisible = False
                    plotas.Constant = False
                    plotas.Verifiable = False
                    plotas.LockPositionInBlock = True

                    ' Eight registrations match the eight entities appended in this branch: the
                    ' point and seven attributes. A new attribute must be both appended to the
                    ' block and listed here.
                    tr.AddNewlyCreatedDBObject(point, True)
                    tr.AddNewlyCreatedDBObject(nauj_OBJN_tekst, True)
                    tr.AddNewlyCreatedDBObject(pastaba, True)
                    tr.AddNewlyCreatedDBObject(savininkai, True)
                    tr.AddNewlyCreatedDBObject(adresas, True)
                    tr.AddNewlyCreatedDBObject(projektinis_nr, True)
                    tr.AddNewlyCreatedDBObject(reg_nr, True)
                    tr.AddNewlyCreatedDBObject(plotas, True)
                End If


                ' One commit covers all four blocks. If any earlier line throws, the Using ends
                ' without this call, and disposing the uncommitted transaction discards every
                ' block and entity created in this run.
                tr.Commit() 'įvykdom sukurtus Brėžinio objektus

            End Using

        End Using
    End Sub

End Module
