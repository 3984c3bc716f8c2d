' Stands in for the ArcShapeFile .NET library (its shape and field type codes), with only the
' members that the plug-in calls.

Namespace ArcShapeFile

    ''' <summary>
    ''' Shapefile shape types, numbered as in the .shp header. The writer names Polygon; the reader
    ''' compares with the st* names.
    ''' </summary>
    Public Enum eShapeType
        stPOINT = 1
        stPOLYLINE = 3
        stPOLYGON = 5
        Polygon = 5
        stPOLYGONZ = 15
    End Enum

    ''' <summary>
    ''' Field type codes as the database keeps them in SZNS_atributiniai_laukai.Tipo_ID, with the
    ''' dBASE field each one gives (width/decimals when the caller passes none):
    ''' 3 N(5,0), 4 N(10,0), 6 L(1), 7 N(19,11), 8 D(8), 10 C(10), 19 F(19,11).
    ''' Read back, numeric fields with decimals and F fields report ftDOUBLE, whole-number N fields
    ''' report ftINTEGER (width up to 5) or ftLONG.
    ''' </summary>
    Public Enum eFieldType
        ftINTEGER = 3
        ftLONG = 4
        ftLOGICAL = 6
        ftDOUBLE = 7
        ftDATE = 8
        ftSTRING = 10
        ftFLOAT = 19
    End Enum

End Namespace
