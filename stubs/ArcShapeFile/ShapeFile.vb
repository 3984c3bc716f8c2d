' Stands in for the ArcShapeFile .NET library (the ShapeFile class), with only the members that
' the plug-in calls. The .shp, .shx and .dbf are written and read by
' NetTopologySuite.IO.Esri.Shapefile.

Imports System.IO
Imports System.Text
Imports NetTopologySuite.Algorithm
Imports NetTopologySuite.Geometries
Imports EsriShapefile = NetTopologySuite.IO.Esri.Shapefile
Imports EsriShapeType = NetTopologySuite.IO.Esri.ShapeType
Imports NetTopologySuite.IO.Esri.Shapefiles.Readers
Imports NetTopologySuite.IO.Esri.Shapefiles.Writers

Namespace ArcShapeFile

    ''' <summary>
    ''' One shapefile, either written record by record (Open with a shape type, Fields.Add,
    ''' WriteFieldDefs, then per record Vertices/Fields values and WriteShape) or read (Open with
    ''' a Boolean, then RecordCount, Vertices, Parts, Fields and MoveNext).
    ''' </summary>
    ''' <remarks>
    ''' Writing keeps every record written so far and rewrites the .shp, .shx and .dbf on each
    ''' WriteFieldDefs and WriteShape, so the files on disk are whole after each call and the
    ''' caller needs no Close. Reading loads every record on Open; Vertices, Parts and the
    ''' field values are those of the current record.
    ''' </remarks>
    Public Class ShapeFile
        Implements IDisposable

        ' DBF text is in the Baltic Windows code page: one byte per Lithuanian letter, so a text
        ' field's width is its length in letters, as the database gives it. The .cpg names it.
        Private Shared ReadOnly DbfEncoding As Encoding = Encoding.GetEncoding(1257)
        Private Const CodePageText As String = "1257"

        ' EPSG:3346, LKS94 / Lithuania TM, as the .prj names it.
        Private Const Lks94Wkt As String = "PROJCS[""LKS_1994_Lithuania_TM"",GEOGCS[""GCS_LKS_1994"",DATUM[""D_Lithuania_1994"",SPHEROID[""GRS_1980"",6378137.0,298.257222101]],PRIMEM[""Greenwich"",0.0],UNIT[""Degree"",0.0174532925199433]],PROJECTION[""Transverse_Mercator""],PARAMETER[""False_Easting"",500000.0],PARAMETER[""False_Northing"",0.0],PARAMETER[""Central_Meridian"",24.0],PARAMETER[""Scale_Factor"",0.9998],PARAMETER[""Latitude_Of_Origin"",0.0],UNIT[""Meter"",1.0]]"

        Private Shared ReadOnly Factory As New GeometryFactory()

        Private Class Record
            Public Parts As New List(Of Coordinate())
            Public Values As Object()
        End Class

        Private shpPath As String
        Private kind As eShapeType
        Private ReadOnly records As New List(Of Record)
        Private current As Integer
        Private ReadOnly myFields As New Fields
        Private ReadOnly myVertices As New Vertices

        ''' <summary>
        ''' When True, Open for writing first removes the files of an earlier shapefile of that
        ''' name.
        ''' </summary>
        Public Property CreateEmpty As Boolean

        Public ReadOnly Property Fields As Fields
            Get
                Return myFields
            End Get
        End Property

        Public ReadOnly Property Vertices As Vertices
            Get
                Return myVertices
            End Get
        End Property

        ''' <summary>
        ''' The parts of the current record, each with its first and last vertex index.
        ''' </summary>
        Public ReadOnly Property Parts As List(Of Part)
            Get
                Return myVertices.Parts()
            End Get
        End Property

        Public ReadOnly Property ShapeType As eShapeType
            Get
                Return kind
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Return records.Count
            End Get
        End Property

        ''' <summary>
        ''' Starts a new shapefile to write. Only polygon shapefiles are written here.
        ''' </summary>
        Public Sub Open(path As String, shapeType As eShapeType)
            If shapeType <> eShapeType.Polygon Then
                Throw New NotSupportedException("Only polygon shapefiles are written.")
            End If
            If CreateEmpty Then
                For Each ext In {".shp", ".shx", ".dbf", ".prj", ".cpg"}
                    File.Delete(IO.Path.ChangeExtension(path, ext))
                Next
            ElseIf File.Exists(path) Then
                Throw New NotSupportedException("Adding records to an existing shapefile is not supported; set CreateEmpty.")
            End If
            shpPath = path
            kind = shapeType
        End Sub

        ''' <summary>
        ''' Opens an existing shapefile to read and makes its first record current. The files
        ''' are read whole here, so nothing is written back whatever openReadOnly says.
        ''' </summary>
        Public Sub Open(path As String, openReadOnly As Boolean)
            shpPath = path
            ' Text is decoded as the .cpg says; a file without one is taken as Windows-1257, as
            ' written here (the plug-in's SHPDLL reads DBF text the same way).
            Dim options As New ShapefileReaderOptions()
            If Not File.Exists(IO.Path.ChangeExtension(path, ".cpg")) Then options.Encoding = DbfEncoding
            Using reader = EsriShapefile.OpenRead(path, options)
                kind = CType(CInt(reader.ShapeType), eShapeType)
                For Each f In reader.Fields
                    myFields.AddRead(f)
                Next
                While reader.Read()
                    Dim rec As New Record
                    AddParts(reader.Geometry, rec.Parts)
                    ReDim rec.Values(reader.Fields.Count - 1)
                    For i As Integer = 0 To reader.Fields.Count - 1
                        rec.Values(i) = reader.Fields(i).Value
                    Next
                    records.Add(rec)
                End While
            End Using
            current = 0
            LoadCurrent()
        End Sub

        ''' <summary>
        ''' Makes the next record current. Past the last one, Vertices and Parts are empty and
        ''' every field value is Nothing.
        ''' </summary>
        Public Sub MoveNext()
            current += 1
            LoadCurrent()
        End Sub

        ''' <summary>
        ''' Writes the field definitions: the shapefile now exists, with no records.
        ''' </summary>
        Public Sub WriteFieldDefs()
            WriteFiles()
        End Sub

        ''' <summary>
        ''' Adds a record made of the current Vertices and field values, then clears both for
        ''' the next record. Polygon parts are sorted into outer rings and holes by nesting: a
        ''' part inside an odd number of other parts is a hole of the smallest one around it.
        ''' </summary>
        Public Sub WriteShape()
            Dim rec As New Record
            For Each p In myVertices.Parts()
                Dim coords(p.Ends - p.Begins) As Coordinate
                For i As Integer = p.Begins To p.Ends
                    coords(i - p.Begins) = New Coordinate(myVertices(i).X_Cord, myVertices(i).Y_Cord)
                Next
                rec.Parts.Add(coords)
            Next
            ReDim rec.Values(myFields.Count - 1)
            For i As Integer = 0 To myFields.Count - 1
                rec.Values(i) = myFields(i).DbfValue(myFields(i).Value)
            Next
            records.Add(rec)
            WriteFiles()
            myVertices.Clear()
            myFields.ClearValues()
        End Sub

        Public Sub WriteCodePageFile()
            File.WriteAllText(IO.Path.ChangeExtension(shpPath, ".cpg"), CodePageText)
        End Sub

        ''' <summary>
        ''' Writes the .prj for the given EPSG code; 3346 (LKS94 / Lithuania TM) is the one known.
        ''' </summary>
        Public Sub WriteProjection(epsg As Integer)
            If epsg <> 3346 Then Throw New NotSupportedException("No projection text for EPSG:" & epsg.ToString)
            File.WriteAllText(IO.Path.ChangeExtension(shpPath, ".prj"), Lks94Wkt)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            records.Clear()
            myVertices.Clear()
        End Sub

        Private Sub LoadCurrent()
            myVertices.Clear()
            If current < records.Count Then
                Dim rec = records(current)
                For Each part In rec.Parts
                    myVertices.NewPart()
                    For Each c In part
                        myVertices.Add(c.X, c.Y)
                    Next
                Next
                For i As Integer = 0 To myFields.Count - 1
                    myFields(i).Value = rec.Values(i)
                Next
            Else
                myFields.ClearValues()
            End If
        End Sub

        Private Shared Sub AddParts(g As Geometry, parts As List(Of Coordinate()))
            If g Is Nothing OrElse g.IsEmpty Then Return
            If TypeOf g Is Polygon Then
                Dim pg = DirectCast(g, Polygon)
                parts.Add(pg.ExteriorRing.Coordinates)
                For Each hole In pg.InteriorRings
                    parts.Add(hole.Coordinates)
                Next
            ElseIf TypeOf g Is GeometryCollection Then
                For i As Integer = 0 To g.NumGeometries - 1
                    AddParts(g.GetGeometryN(i), parts)
                Next
            Else
                parts.Add(g.Coordinates)
            End If
        End Sub

        Private Sub WriteFiles()
            Dim dbfFields = New List(Of NetTopologySuite.IO.Esri.Dbf.Fields.DbfField)
            For i As Integer = 0 To myFields.Count - 1
                dbfFields.Add(myFields(i).ToDbfField())
            Next
            Dim options As New ShapefileWriterOptions(EsriShapeType.Polygon, dbfFields.ToArray())
            options.Encoding = DbfEncoding
            Using shp As New FileStream(IO.Path.ChangeExtension(shpPath, ".shp"), FileMode.Create),
                  shx As New FileStream(IO.Path.ChangeExtension(shpPath, ".shx"), FileMode.Create),
                  dbf As New FileStream(IO.Path.ChangeExtension(shpPath, ".dbf"), FileMode.Create)
                Using writer = EsriShapefile.OpenWrite(shp, shx, dbf, Nothing, options)
                    For Each rec In records
                        writer.Geometry = PolygonOf(rec.Parts)
                        For i As Integer = 0 To writer.Fields.Count - 1
                            writer.Fields(i).Value = rec.Values(i)
                        Next
                        writer.Write()
                    Next
                End Using
            End Using
        End Sub

        Private Shared Function PolygonOf(parts As List(Of Coordinate())) As MultiPolygon
            Dim rings As New List(Of LinearRing)
            For Each coords In parts
                If coords.Length = 0 Then Continue For
                Dim ring = coords
                If Not ring(0).Equals2D(ring(ring.Length - 1)) Then
                    ring = coords.Concat({ring(0).Copy()}).ToArray()
                End If
                rings.Add(Factory.CreateLinearRing(ring))
            Next

            Dim n = rings.Count
            Dim areas(n - 1) As Double
            Dim filled(n - 1) As Polygon
            For i As Integer = 0 To n - 1
                areas(i) = Math.Abs(Area.OfRing(rings(i).CoordinateSequence))
                filled(i) = Factory.CreatePolygon(rings(i))
            Next
            ' depth: how many other rings hold this one; parent: the smallest of them.
            Dim depth(n - 1) As Integer
            Dim parent(n - 1) As Integer
            For i As Integer = 0 To n - 1
                parent(i) = -1
                Dim inner As Point = filled(i).InteriorPoint
                For j As Integer = 0 To n - 1
                    If j <> i AndAlso areas(j) > areas(i) AndAlso filled(j).Contains(inner) Then
                        depth(i) += 1
                        If parent(i) = -1 OrElse areas(j) < areas(parent(i)) Then parent(i) = j
                    End If
                Next
            Next

            Dim polygons As New List(Of Polygon)
            For i As Integer = 0 To n - 1
                If depth(i) Mod 2 = 0 Then
                    Dim holes As New List(Of LinearRing)
                    For k As Integer = 0 To n - 1
                        If depth(k) Mod 2 = 1 AndAlso parent(k) = i Then holes.Add(rings(k))
                    Next
                    polygons.Add(Factory.CreatePolygon(rings(i), holes.ToArray()))
                End If
            Next
            Return Factory.CreateMultiPolygon(polygons.ToArray())
        End Function
    End Class

End Namespace
