' Rebuilds a fixed set of eight block definitions in the active drawing so that each one starts
' from a known layout. GeoMatDuomPradNust first calls GeoMatBlokuTekstuIsvalymas, then opens one
' transaction on the drawing database. For each block it erases any definition already stored
' under that name, and for some blocks under related names too. It then creates a new definition
' holding a label text, a 10-unit line and a series of attribute definitions.
' GeoMatBlokoTekstoSavybes, GeoMatBlokoLinijosSavybes and GeoMatBlokoAtributoSavybes set the
' properties of the new entities. Everything is committed together at the end.
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors
Imports System.Math
Imports acApp = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.Windows

Partial Module AcadObjektuValdymas
    ''' <summary>
    ''' YraGatveNamoNr only decides whether SKLYPO_ADRESAS gets a fourth attribute, GATVE_NAMO_NR;
    ''' every other block is built the same way whatever the flag is.
    ''' </summary>
    Public Sub GeoMatDuomPradNust(YraGatveNamoNr As Boolean)
        ' This runs before the transaction below is started, so it is not part of that
        ' transaction's commit and is not rolled back by it.
        GeoMatBlokuTekstuIsvalymas()

        Dim acCurDb As Database
        ' All work targets the database of the document that is active when the method is called.
        acCurDb = acApp.DocumentManager.MdiActiveDocument.Database

        ' Every erase and add below belongs to this one transaction. Commit is reached only at the
        ' end, so an exception anywhere leaves the Using block without committing, and the drawing
        ' keeps none of the changes.
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Dim acBlkTbl As BlockTable
            ' The block table is opened read-only first and upgraded to write only where a record
            ' is added.
            acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)
            Dim acTxtSTbl As TextStyleTable
            ' The text style table is needed for two things: the "STANDARD" lookups in the
            ' attribute constructors, and GeoMatBlokoTekstoSavybes, which receives it.
            acTxtSTbl = acTrans.GetObject(acCurDb.TextStyleTableId, OpenMode.ForRead)

            'patikrinti ar yra bloko aprasymas
            'jei yra, istrinti
            Dim acBlkTblRec As BlockTableRecord
            ' Erasing the stored definition first means the name is free for the new record
            ' created just below. Without this step, Add would meet a live record with the same
            ' name.
            If acBlkTbl.Has("SKLYPO_ADRESAS") = True Then
                acBlkTblRec = acTrans.GetObject(acBlkTbl("SKLYPO_ADRESAS"), OpenMode.ForWrite)
                ' Once erased, the old record stays under the transaction's control, so reusing
                ' acBlkTblRec for the new record does not lose it.
                acBlkTblRec.Erase()
            End If
            'Sukuriu nauja bloko aprasyma
            acBlkTblRec = New BlockTableRecord
            ' The name must be set before the record is added to the table, because the table
            ' files records by name.
            acBlkTblRec.Name = "SKLYPO_ADRESAS"

            ' UpgradeOpen gives write access to the block table, which Add needs. The same call is
            ' repeated before each Add below.
            acBlkTbl.UpgradeOpen()
            acBlkTbl.Add(acBlkTblRec)
            ' This registers the new record with the transaction so it is written on Commit and
            ' discarded if the transaction ends without one. The same pattern is followed for
            ' every entity below.
            acTrans.AddNewlyCreatedDBObject(acBlkTblRec, True)

            Dim acDBText As DBText
            Dim acLine As Autodesk.AutoCAD.DatabaseServices.Line
            Dim acAxttDef As AttributeDefinition

            ' Each definition gets one label text at the origin. Its string, here "GM_Sklypo
            ' adresas", is the only content that tells the eight blocks apart besides their
            ' attribute tags.
            acDBText = New DBText()
            acDBText.Position = New Point3d(0, 0, 0)
            acDBText.TextString = "GM_Sklypo adresas"
            ' The text is appended to the definition before its properties are set, so it already
            ' belongs to the database when GeoMatBlokoTekstoSavybes runs.
            acBlkTblRec.AppendEntity(acDBText)
            GeoMatBlokoTekstoSavybes(acDBText, acTxtSTbl)
            acTrans.AddNewlyCreatedDBObject(acDBText, True)

            ' The line runs along X from (0,0,0) to (10,0,0), so it is 10 drawing units long and
            ' starts at the same point as the text. Every block below uses the same line.
            acLine = New Autodesk.AutoCAD.DatabaseServices.Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0))
            acBlkTblRec.AppendEntity(acLine)
            ' GeoMatBlokoLinijosSavybes is called after AppendEntity, matching the order used for
            ' the text.
            GeoMatBlokoLinijosSavybes(acLine)
            acTrans.AddNewlyCreatedDBObject(acLine, True)

            ' The constructor arguments are position, default value, tag, prompt and text style.
            ' Here the value and prompt are empty, the tag is SAVIVALDYBE, and the style is looked
            ' up by the name STANDARD. That lookup requires the drawing to contain a style with
            ' that name, otherwise the method fails before Commit.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "SAVIVALDYBE", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            ' For this block the second argument to GeoMatBlokoAtributoSavybes is an empty string.
            ' The land-use, building and easement blocks pass "-" instead.
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' Attributes are appended in the order SAVIVALDYBE, SENIUNIJA, GYVENAMOJI_VIETOVE,
            ' which is the order they are found when the definition's entities are enumerated.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "SENIUNIJA", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")

            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' This is the last attribute that SKLYPO_ADRESAS always receives.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "GYVENAMOJI_VIETOVE", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' With the flag True the block ends up with four attributes, and with False it has
            ' three. Code that reads GATVE_NAMO_NR from this block must allow for the tag being
            ' absent.
            If YraGatveNamoNr = True Then
                acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "GATVE_NAMO_NR", "", acTxtSTbl("STANDARD"))
                acBlkTblRec.AppendEntity(acAxttDef)
                GeoMatBlokoAtributoSavybes(acAxttDef, "")
                acTrans.AddNewlyCreatedDBObject(acAxttDef, True)
            End If

            'patikrinti ar yra bloko aprasymas
            'jei yra, istrinti
            If acBlkTbl.Has("ZemesSklypoKadastroDuomenys4") = True Then
                ' Both ZemesSklypoKadastroDuomenys4 and ZemesSklypoKadastroDuomenys41 are erased,
                ' but only the "41" name is created again below.
                acBlkTblRec = acTrans.GetObject(acBlkTbl("ZemesSklypoKadastroDuomenys4"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If

            ' Each name is checked separately, so a drawing may hold either one, both or neither.
            If acBlkTbl.Has("ZemesSklypoKadastroDuomenys41") = True Then
                acBlkTblRec = acTrans.GetObject(acBlkTbl("ZemesSklypoKadastroDuomenys41"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If

            'Sukuriu nauja bloko aprasyma
            acBlkTblRec = New BlockTableRecord
            ' The same acBlkTblRec variable now points at a fresh, unsaved record. The erased one
            ' above is still tracked by the transaction.
            acBlkTblRec.Name = "ZemesSklypoKadastroDuomenys41"

            acBlkTbl.UpgradeOpen()
            acBlkTbl.Add(acBlkTblRec)
            acTrans.AddNewlyCreatedDBObject(acBlkTblRec, True)


            ' This block repeats the layout of SKLYPO_ADRESAS: a label text at the origin, then
            ' the 10-unit line, then its attributes.
            acDBText = New DBText()
            acDBText.Position = New Point3d(0, 0, 0)
            acDBText.TextString = "GM_Paskirtis ir būdas"
            acBlkTblRec.AppendEntity(acDBText)
            GeoMatBlokoTekstoSavybes(acDBText, acTxtSTbl)
            acTrans.AddNewlyCreatedDBObject(acDBText, True)

            acLine = New Autodesk.AutoCAD.DatabaseServices.Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0))
            acBlkTblRec.AppendEntity(acLine)
            GeoMatBlokoLinijosSavybes(acLine)
            acTrans.AddNewlyCreatedDBObject(acLine, True)

            ' From this block on, the attribute helper receives "-" rather than an empty string.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "NAUD_PASKIRTIS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            ' The value argument to the constructor is empty here as well. Whatever
            ' GeoMatBlokoAtributoSavybes does with "-" is what sets this block apart from the
            ' earlier one.
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "NAUDOJIMO_BUDAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' eksplikacija
            '-------------
            'patikrinti ar yra bloko aprasymas
            'jei yra, istrinti
            If acBlkTbl.Has("Zemes_naudmenu_eksplikacija_pildymas") = True Then
                ' Only the exact name Zemes_naudmenu_eksplikacija_pildymas is cleared; this block
                ' has no related names to remove.
                acBlkTblRec = acTrans.GetObject(acBlkTbl("Zemes_naudmenu_eksplikacija_pildymas"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If


            'Sukuriu nauja bloko aprasyma
            acBlkTblRec = New BlockTableRecord
            ' The recreated name matches the erased one, so anything that looks the block up by
            ' this name finds the new definition after Commit.
            acBlkTblRec.Name = "Zemes_naudmenu_eksplikacija_pildymas"

            acBlkTbl.UpgradeOpen()
            acBlkTbl.Add(acBlkTblRec)
            acTrans.AddNewlyCreatedDBObject(acBlkTblRec, True)

            ' This definition carries the most attributes: fourteen tags from VISO to
            ' SKLYPO_PLOTAS, each set up with "-".
            acDBText = New DBText()
            acDBText.Position = New Point3d(0, 0, 0)
            acDBText.TextString = "GM_Eksplikacija"
            acBlkTblRec.AppendEntity(acDBText)
            GeoMatBlokoTekstoSavybes(acDBText, acTxtSTbl)
            acTrans.AddNewlyCreatedDBObject(acDBText, True)

            acLine = New Autodesk.AutoCAD.DatabaseServices.Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0))
            acBlkTblRec.AppendEntity(acLine)
            GeoMatBlokoLinijosSavybes(acLine)
            acTrans.AddNewlyCreatedDBObject(acLine, True)

            ' Attribute tags only need to be unique within one block. SKLYPO_PLOTAS appears both
            ' here and in DUOMENYS without conflict.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "VISO", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "ARIAMA", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "SODAI", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PIEVOS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "MISKAI", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "KELIAI", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "UZSTATYTA", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "VANDENYS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "ZELDINIAI", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PELKES", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PAZEISTA", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "NENAUDOJAMA", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "NUSAUSINTA", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' This is the fourteenth and last attribute of the explication block.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "SKLYPO_PLOTAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)


            'patikrinti ar yra bloko aprasymas
            'jei yra, istrinti
            If acBlkTbl.Has("ZemesSklypoKadastroDuomenys5") = True Then
                ' Five names are checked in a row: ZemesSklypoKadastroDuomenys5, 6_P, 6_P1, 7_P
                ' and 7_P1. Every one that exists is erased, and only 7_P1 is created again below.
                acBlkTblRec = acTrans.GetObject(acBlkTbl("ZemesSklypoKadastroDuomenys5"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If
            ' As each check is independent, a missing name is simply skipped and the remaining
            ' checks still run.
            If acBlkTbl.Has("ZemesSklypoKadastroDuomenys6_P") = True Then
                acBlkTblRec = acTrans.GetObject(acBlkTbl("ZemesSklypoKadastroDuomenys6_P"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If
            If acBlkTbl.Has("ZemesSklypoKadastroDuomenys6_P1") = True Then
                acBlkTblRec = acTrans.GetObject(acBlkTbl("ZemesSklypoKadastroDuomenys6_P1"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If
            If acBlkTbl.Has("ZemesSklypoKadastroDuomenys7_P") = True Then
                acBlkTblRec = acTrans.GetObject(acBlkTbl("ZemesSklypoKadastroDuomenys7_P"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If
            If acBlkTbl.Has("ZemesSklypoKadastroDuomenys7_P1") = True Then
                acBlkTblRec = acTrans.GetObject(acBlkTbl("ZemesSklypoKadastroDuomenys7_P1"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If

            'Sukuriu nauja bloko aprasyma
            acBlkTblRec = New BlockTableRecord
            ' The name recreated here is the last of the five erased above.
            acBlkTblRec.Name = "ZemesSklypoKadastroDuomenys7_P1"

            acBlkTbl.UpgradeOpen()
            acBlkTbl.Add(acBlkTblRec)
            acTrans.AddNewlyCreatedDBObject(acBlkTblRec, True)


            ' This label is the one thing, apart from the NR_PLANE prompt, that separates this
            ' block from ZemesSklypoKadastroDuomenys8_P1.
            acDBText = New DBText()
            acDBText.Position = New Point3d(0, 0, 0)
            acDBText.TextString = "GM_Statinys"
            acBlkTblRec.AppendEntity(acDBText)
            GeoMatBlokoTekstoSavybes(acDBText, acTxtSTbl)
            acTrans.AddNewlyCreatedDBObject(acDBText, True)

            acLine = New Autodesk.AutoCAD.DatabaseServices.Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0))
            acBlkTblRec.AppendEntity(acLine)
            GeoMatBlokoLinijosSavybes(acLine)
            acTrans.AddNewlyCreatedDBObject(acLine, True)

            ' EIL_NR, PAVADINIMAS, NR_PLANE and NR_UNIKALUS form the same four-tag set that the
            ' next block uses.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "EIL_NR", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PAVADINIMAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "NR_PLANE", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "NR_UNIKALUS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)


            'patikrinti ar yra bloko aprasymas
            'jei yra, istrinti
            If acBlkTbl.Has("ZemesSklypoKadastroDuomenys8_P") = True Then
                ' Both 8_P and 8_P1 are erased, and 8_P1 is recreated.
                acBlkTblRec = acTrans.GetObject(acBlkTbl("ZemesSklypoKadastroDuomenys8_P"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If
            If acBlkTbl.Has("ZemesSklypoKadastroDuomenys8_P1") = True Then
                acBlkTblRec = acTrans.GetObject(acBlkTbl("ZemesSklypoKadastroDuomenys8_P1"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If
            'Sukuriu nauja bloko aprasyma
            acBlkTblRec = New BlockTableRecord
            ' After Commit, ZemesSklypoKadastroDuomenys7_P1 and this block hold identical tags, so
            ' code filling them in can treat both the same way.
            acBlkTblRec.Name = "ZemesSklypoKadastroDuomenys8_P1"

            acBlkTbl.UpgradeOpen()
            acBlkTbl.Add(acBlkTblRec)
            acTrans.AddNewlyCreatedDBObject(acBlkTblRec, True)


            acDBText = New DBText()
            acDBText.Position = New Point3d(0, 0, 0)
            acDBText.TextString = "GM_Statinys ir kitas sav."
            acBlkTblRec.AppendEntity(acDBText)
            GeoMatBlokoTekstoSavybes(acDBText, acTxtSTbl)
            acTrans.AddNewlyCreatedDBObject(acDBText, True)

            acLine = New Autodesk.AutoCAD.DatabaseServices.Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0))
            acBlkTblRec.AppendEntity(acLine)
            GeoMatBlokoLinijosSavybes(acLine)
            acTrans.AddNewlyCreatedDBObject(acLine, True)

            ' These tags repeat the ones in 7_P1, in the same order.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "EIL_NR", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PAVADINIMAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' Unlike the matching attribute in 7_P1, this NR_PLANE definition passes "-" as the
            ' prompt argument instead of an empty string.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "NR_PLANE", "-", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "NR_UNIKALUS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            'patikrinti ar yra bloko aprasymas
            'jei yra, istrinti
            If acBlkTbl.Has("SERVITUTAI_P") = True Then
                ' The SERVITUTAI_P and SERVITUTAI_P1 names follow the same pattern as the blocks
                ' above: both are erased and only the P1 name is recreated.
                acBlkTblRec = acTrans.GetObject(acBlkTbl("SERVITUTAI_P"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If
            If acBlkTbl.Has("SERVITUTAI_P1") = True Then
                acBlkTblRec = acTrans.GetObject(acBlkTbl("SERVITUTAI_P1"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If
            'Sukuriu nauja bloko aprasyma
            acBlkTblRec = New BlockTableRecord
            ' This block keeps EIL_NR and PAVADINIMAS and adds SERV_KODAS and PLOTAS.
            acBlkTblRec.Name = "SERVITUTAI_P1"

            acBlkTbl.UpgradeOpen()
            acBlkTbl.Add(acBlkTblRec)
            acTrans.AddNewlyCreatedDBObject(acBlkTblRec, True)

            acDBText = New DBText()
            acDBText.Position = New Point3d(0, 0, 0)
            acDBText.TextString = "GM_Servitutas"
            acBlkTblRec.AppendEntity(acDBText)
            GeoMatBlokoTekstoSavybes(acDBText, acTxtSTbl)
            acTrans.AddNewlyCreatedDBObject(acDBText, True)

            acLine = New Autodesk.AutoCAD.DatabaseServices.Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0))
            acBlkTblRec.AppendEntity(acLine)
            GeoMatBlokoLinijosSavybes(acLine)
            acTrans.AddNewlyCreatedDBObject(acLine, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "EIL_NR", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' SERV_KODAS sits between EIL_NR and PAVADINIMAS, so its position in enumeration order
            ' differs from the tag order of the building blocks.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "SERV_KODAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PAVADINIMAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' PLOTAS is the last of this block's four attributes.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PLOTAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "-")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)


            'patikrinti ar yra bloko aprasymas
            'jei yra, istrinti
            If acBlkTbl.Has("GRETIMYBE_1") = True Then
                ' Only GRETIMYBE_1 itself is checked and erased before being rebuilt.
                acBlkTblRec = acTrans.GetObject(acBlkTbl("GRETIMYBE_1"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If

            'Sukuriu nauja bloko aprasyma
            acBlkTblRec = New BlockTableRecord
            ' From here on the attribute helper gets an empty string again, as in SKLYPO_ADRESAS.
            acBlkTblRec.Name = "GRETIMYBE_1"

            acBlkTbl.UpgradeOpen()
            acBlkTbl.Add(acBlkTblRec)
            acTrans.AddNewlyCreatedDBObject(acBlkTblRec, True)


            acDBText = New DBText()
            acDBText.Position = New Point3d(0, 0, 0)
            acDBText.TextString = "GM_Gretimybė"
            acBlkTblRec.AppendEntity(acDBText)
            GeoMatBlokoTekstoSavybes(acDBText, acTxtSTbl)
            acTrans.AddNewlyCreatedDBObject(acDBText, True)

            acLine = New Autodesk.AutoCAD.DatabaseServices.Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0))
            acBlkTblRec.AppendEntity(acLine)
            GeoMatBlokoLinijosSavybes(acLine)
            acTrans.AddNewlyCreatedDBObject(acLine, True)

            ' The block has three attributes in this order: GRETIMYBE, KADASTRO_NR, PASTABOS.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "GRETIMYBE", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "KADASTRO_NR", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PASTABOS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            'patikrinti ar yra bloko aprasymas
            'jei yra, istrinti
            If acBlkTbl.Has("DUOMENYS") = True Then
                ' DUOMENYS is the last block cleared and rebuilt. Its steps are the same as for
                ' every block above.
                acBlkTblRec = acTrans.GetObject(acBlkTbl("DUOMENYS"), OpenMode.ForWrite)
                acBlkTblRec.Erase()
            End If

            'Sukuriu nauja bloko aprasyma
            acBlkTblRec = New BlockTableRecord
            ' Thirteen attributes follow, from KADASTRO_NR through PASTABOS.
            acBlkTblRec.Name = "DUOMENYS"

            acBlkTbl.UpgradeOpen()
            acBlkTbl.Add(acBlkTblRec)
            acTrans.AddNewlyCreatedDBObject(acBlkTblRec, True)


            acDBText = New DBText()
            acDBText.Position = New Point3d(0, 0, 0)
            acDBText.TextString = "GM_Duomenys"
            acBlkTblRec.AppendEntity(acDBText)
            GeoMatBlokoTekstoSavybes(acDBText, acTxtSTbl)
            acTrans.AddNewlyCreatedDBObject(acDBText, True)

            acLine = New Autodesk.AutoCAD.DatabaseServices.Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0))
            acBlkTblRec.AppendEntity(acLine)
            GeoMatBlokoLinijosSavybes(acLine)
            acTrans.AddNewlyCreatedDBObject(acLine, True)


            ' KADASTRO_NR also appears in GRETIMYBE_1. Tags are only unique within a single
            ' definition.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "KADASTRO_NR", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "UNIKALUS_NR", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' SKLYPO_PLOTAS here is set up with an empty string, while the explication block's
            ' attribute of the same tag was set up with "-".
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "SKLYPO_PLOTAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "CENTRO_KOORD", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "MASTELIS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "ADRESO_KODAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' Both date tags, DUOMENU_NUST_DATA and PLANO_DATA, start out with an empty
            ' constructor value, like every other attribute in this block.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "DUOMENU_NUST_DATA", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PLANO_DATA", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "NASUMO_BALAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "IMONES_KODAS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PAZYMEJIMO_NR", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' Each attribute is appended and registered before the next one is built, so acAxttDef
            ' can be reused without losing any earlier definition.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "LITPOS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' PASTABOS closes this block, just as it closes GRETIMYBE_1.
            acAxttDef = New AttributeDefinition(New Point3d(0, 0, 0), "", "PASTABOS", "", acTxtSTbl("STANDARD"))
            acBlkTblRec.AppendEntity(acAxttDef)
            GeoMatBlokoAtributoSavybes(acAxttDef, "")
            acTrans.AddNewlyCreatedDBObject(acAxttDef, True)

            ' This single Commit writes every erase and every new definition from this method at
            ' once. If any earlier step throws, none of the eight blocks is changed.
            acTrans.Commit()
        End Using
    End Sub

End Module
