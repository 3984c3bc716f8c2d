Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' P/Invoke declarations for the shapelib C library (shapefil.h, libshp 1.5): the SHP* and DBF*
''' functions that the shapefile export and import call. The library is named by its Windows
''' file name; under Mono the dllmap in ZKADA.dll.config (beside ZKADA.dll) maps it to libshp.so.2.
''' </summary>
''' <remarks>
''' Text attributes go through byte buffers in the DBF's own code page: the .cpg text when the
''' file has one, otherwise Windows-1257 (the "system ANSI" that shapelib's DBFCreate marks with
''' LDID/87, and the code page the ArcShapeFile export names in its .cpg). A String return would
''' make the marshaller free shapelib's own buffer, so strings are read as IntPtr.
''' </remarks>
Public Class SHPDLL
    Private Const LibName As String = "shapelib.dll"

    ''' <summary>Shape types (SHPT_*), as in the .shp header.</summary>
    Public Enum ShapeType
        NullShape = 0
        Point = 1
        PolyLine = 3
        Polygon = 5
    End Enum

    ''' <summary>shapelib's DBFFieldType.</summary>
    Public Enum DBFFieldType
        FTString = 0
        FTInteger = 1
        FTDouble = 2
        FTLogical = 3
        FTDate = 4
        FTInvalid = 5
    End Enum

    ''' <summary>
    ''' Copy of shapelib's SHPObject struct (libshp 1.5), filled by Marshal.PtrToStructure from
    ''' SHPReadObject's pointer. The arrays stay shapelib's until SHPDestroyObject.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Class SHPObject
        Public nSHPType As ShapeType
        Public nShapeId As Integer
        Public nParts As Integer
        Public paPartStart As IntPtr
        Public paPartType As IntPtr
        Public nVertices As Integer
        Public padfX As IntPtr
        Public padfY As IntPtr
        Public padfZ As IntPtr
        Public padfM As IntPtr
        Public dfXMin As Double
        Public dfYMin As Double
        Public dfZMin As Double
        Public dfMMin As Double
        Public dfXMax As Double
        Public dfYMax As Double
        Public dfZMax As Double
        Public dfMMax As Double
        Public bMeasureIsUsed As Integer
        Public bFastModeReadObject As Integer
    End Class

    ' ---- .shp / .shx ----

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl, EntryPoint:="SHPOpen")>
    Private Shared Function NativeSHPOpen(pszShapeFile As String, pszAccess As String) As IntPtr
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl, EntryPoint:="SHPCreate")>
    Private Shared Function NativeSHPCreate(pszShapeFile As String, nShapeType As ShapeType) As IntPtr
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Sub SHPGetInfo(hSHP As IntPtr, ByRef pnEntities As Integer, ByRef pnShapeType As ShapeType,
                                 <[In], Out> padfMinBound As Double(), <[In], Out> padfMaxBound As Double())
    End Sub

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function SHPReadObject(hSHP As IntPtr, iShape As Integer) As IntPtr
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function SHPWriteObject(hSHP As IntPtr, iShape As Integer, psObject As IntPtr) As Integer
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Sub SHPDestroyObject(psObject As IntPtr)
    End Sub

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function SHPCreateObject(nSHPType As ShapeType, nShapeId As Integer, nParts As Integer,
                                           panPartStart As Integer(), panPartType As Integer(), nVertices As Integer,
                                           padfX As Double(), padfY As Double(), padfZ As Double(), padfM As Double()) As IntPtr
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Sub SHPClose(hSHP As IntPtr)
    End Sub

    ' ---- .dbf ----

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl, EntryPoint:="DBFOpen")>
    Private Shared Function NativeDBFOpen(pszDBFFile As String, pszAccess As String) As IntPtr
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl, EntryPoint:="DBFCreate")>
    Private Shared Function NativeDBFCreate(pszDBFFile As String) As IntPtr
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function DBFGetFieldCount(hDBF As IntPtr) As Integer
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function DBFAddField(hDBF As IntPtr, pszFieldName As String, eType As DBFFieldType,
                                       nWidth As Integer, nDecimals As Integer) As Integer
    End Function

    ''' <summary>pszFieldName needs room for 12 characters (11 and the terminator).</summary>
    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function DBFGetFieldInfo(hDBF As IntPtr, iField As Integer, pszFieldName As StringBuilder,
                                           ByRef pnWidth As Integer, ByRef pnDecimals As Integer) As DBFFieldType
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function DBFIsAttributeNULL(hDBF As IntPtr, iShape As Integer, iField As Integer) As <MarshalAs(UnmanagedType.Bool)> Boolean
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function DBFReadIntegerAttribute(hDBF As IntPtr, iShape As Integer, iField As Integer) As Integer
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function DBFReadDoubleAttribute(hDBF As IntPtr, iShape As Integer, iField As Integer) As Double
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl, EntryPoint:="DBFReadStringAttribute")>
    Private Shared Function NativeReadString(hDBF As IntPtr, iShape As Integer, iField As Integer) As IntPtr
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl, EntryPoint:="DBFReadLogicalAttribute")>
    Private Shared Function NativeReadLogical(hDBF As IntPtr, iShape As Integer, iField As Integer) As IntPtr
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl, EntryPoint:="DBFWriteStringAttribute")>
    Private Shared Function NativeWriteString(hDBF As IntPtr, iShape As Integer, iField As Integer, pszFieldValue As Byte()) As Integer
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function DBFWriteDoubleAttribute(hDBF As IntPtr, iShape As Integer, iField As Integer, dFieldValue As Double) As Integer
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl, EntryPoint:="DBFGetCodePage")>
    Private Shared Function NativeGetCodePage(hDBF As IntPtr) As IntPtr
    End Function

    <DllImport(LibName, CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Sub DBFClose(hDBF As IntPtr)
    End Sub

    ' The code builds its paths with "\": Mono maps them for managed file calls (MONO_IOMAP), not
    ' for the C library, so the four file openers hand it the path with the platform's separator.
    Public Shared Function SHPOpen(pszShapeFile As String, pszAccess As String) As IntPtr
        Return NativeSHPOpen(NativePath(pszShapeFile), pszAccess)
    End Function

    Public Shared Function SHPCreate(pszShapeFile As String, nShapeType As ShapeType) As IntPtr
        Return NativeSHPCreate(NativePath(pszShapeFile), nShapeType)
    End Function

    Public Shared Function DBFOpen(pszDBFFile As String, pszAccess As String) As IntPtr
        Return NativeDBFOpen(NativePath(pszDBFFile), pszAccess)
    End Function

    Public Shared Function DBFCreate(pszDBFFile As String) As IntPtr
        Return NativeDBFCreate(NativePath(pszDBFFile))
    End Function

    Private Shared Function NativePath(path As String) As String
        Return path.Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function

    ''' <summary>The text of a string field, decoded in the DBF's code page.</summary>
    Public Shared Function DBFReadStringAttribute(hDBF As IntPtr, iShape As Integer, iField As Integer) As String
        Return ReadNativeText(NativeReadString(hDBF, iShape, iField), DbfEncoding(hDBF))
    End Function

    ''' <summary>A logical field's character: "T", "F" or "?".</summary>
    Public Shared Function DBFReadLogicalAttribute(hDBF As IntPtr, iShape As Integer, iField As Integer) As String
        Return ReadNativeText(NativeReadLogical(hDBF, iShape, iField), Encoding.ASCII)
    End Function

    ''' <summary>
    ''' A date field (stored as the text yyyyMMdd), read through the string attribute since
    ''' libshp 1.5 has no date reader: the date as the current culture's date text, or "" when
    ''' the field holds no valid date (libshp's NULL test knows only "00000000", so blank
    ''' dates arrive here).
    ''' </summary>
    Public Shared Function DBFReadDateAttribute(hDBF As IntPtr, iShape As Integer, iField As Integer) As String
        Dim text As String = ReadNativeText(NativeReadString(hDBF, iShape, iField), Encoding.ASCII)
        Dim value As Date
        If Date.TryParseExact(text.Trim(), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, value) Then
            Return CStr(value)
        End If
        Return ""
    End Function

    ''' <summary>Writes text in the DBF's code page; shapelib cuts it to the field width.</summary>
    Public Shared Function DBFWriteStringAttribute(hDBF As IntPtr, iShape As Integer, iField As Integer, pszFieldValue As String) As Integer
        Dim bytes As Byte() = DbfEncoding(hDBF).GetBytes(If(pszFieldValue, "") & ChrW(0))
        Return NativeWriteString(hDBF, iShape, iField, bytes)
    End Function

    Private Shared Function ReadNativeText(p As IntPtr, enc As Encoding) As String
        If p = IntPtr.Zero Then Return ""
        Dim length As Integer = 0
        While Marshal.ReadByte(p, length) <> 0
            length += 1
        End While
        Dim bytes(length - 1) As Byte
        Marshal.Copy(p, bytes, 0, length)
        Return enc.GetString(bytes)
    End Function

    ''' <summary>
    ''' The DBF's code page as shapelib reports it: the .cpg text ("1257", "UTF-8", ...) or
    ''' "LDID/n" from the header. LDID values and unknown names fall back to Windows-1257.
    ''' </summary>
    Private Shared Function DbfEncoding(hDBF As IntPtr) As Encoding
        Dim p As IntPtr = NativeGetCodePage(hDBF)
        Dim codePage As String = If(p = IntPtr.Zero, "", ReadNativeText(p, Encoding.ASCII).Trim())
        If codePage.Length > 0 AndAlso Not codePage.StartsWith("LDID/", StringComparison.OrdinalIgnoreCase) Then
            Try
                Dim number As Integer
                If Integer.TryParse(codePage, number) Then Return Encoding.GetEncoding(number)
                Return Encoding.GetEncoding(codePage)
            Catch ex As ArgumentException
            Catch ex As NotSupportedException
            End Try
        End If
        Return Encoding.GetEncoding(1257)
    End Function
End Class
