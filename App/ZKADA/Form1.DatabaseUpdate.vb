' On form load, reads per-user registry values to learn which of two CAD plugin installs are
' present and where each plugin folder is. For each install whose database file exists, it
' attaches that file to the stored connection string and runs DB_atnaujinimas. DB_atnaujinimas
' updates each table in a fixed order, calling a routine and then the matching table adapter's
' Update. Any exception shows a message and closes the form, and the Finally block closes both
' registry keys.
Imports System.Data.SqlClient
Imports System.Data
Imports Microsoft.Win32
Namespace ZKADA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these two fields holds the plugin folder read from the registry, and later the full
    ''' database file path. It stays Nothing when that CAD is not marked installed.
    ''' </summary>
    Dim BCkelias As String
    Dim ACkelias As String

    ''' <summary>
    ''' A path relative to HKEY_CURRENT_USER\Software, opened below.
    ''' </summary>
    Public Shared programKey As String = "FentatorTelvoria\ZKada"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim softwareKey As RegistryKey = Nothing
        Dim key As RegistryKey = Nothing
        Try
            softwareKey = Registry.CurrentUser.OpenSubKey("Software", True)
            ' OpenSubKey returns Nothing when the subkey is missing, so the GetValue call after it
            ' throws and control goes to the Catch.
            key = softwareKey.OpenSubKey(programKey)

            Dim AcadInstalled As Boolean
            ' GetValue returns Object, which is converted implicitly; a missing value is Nothing,
            ' which converts to False.
            AcadInstalled = key.GetValue("AcadInstalled")

            Dim BcadInstalled As Boolean
            BcadInstalled = key.GetValue("BcadInstalled")

            If AcadInstalled = True Then
                ACkelias = key.GetValue("AcadPluginInstallDir")
            End If
            If BcadInstalled = True Then
                BCkelias = key.GetValue("BcadPluginInstallDir")
            End If

            ' AutoCAD DB atnaujinimas
            If Not IsNothing(ACkelias) Then
                ' The file name is appended with no separator, so the stored folder must end in a
                ' backslash; for example, "C:\Plugin\" gives "C:\Plugin\ZKada_DB2.mdf".
                ACkelias = ACkelias + "ZKada_DB2.mdf"
            End If

            If Not IsNothing(BCkelias) Then
                BCkelias = BCkelias + "ZKada_DB2.mdf"
            End If

            ' File.Exists returns False for Nothing, so an install that is not marked installed is
            ' skipped here.
            If System.IO.File.Exists(ACkelias) Then
                ' The builder keeps every other setting of the stored connection string and
                ' replaces only AttachDBFilename.
                constr = New SqlConnectionStringBuilder(ZKADA.My.MySettings.Default.ZKada_DbConnectionString) With {.AttachDBFilename = ACkelias}.ConnectionString
                DB_atnaujinimas(constr)
            End If

            ' When both installs exist, the AutoCAD file is updated first, then this one.
            If System.IO.File.Exists(BCkelias) Then
                constr = New SqlConnectionStringBuilder(ZKADA.My.MySettings.Default.ZKada_DbConnectionString) With {.AttachDBFilename = BCkelias}.ConnectionString
                DB_atnaujinimas(constr)
            End If

        Catch ex As Exception
            MsgBox("Nepavyko atnaujinti programos 'ZKada' duomenų lentelių" + vbLf + ex.Message, vbCritical, "Klaida")
            ' A failure in the first database stops the whole load, so the second database is not
            ' updated.
            Me.Close()
        Finally
            If key IsNot Nothing Then key.Close()
            If softwareKey IsNot Nothing Then softwareKey.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Each step writes its table through the adapter before the next step starts, and no
    ''' transaction is used. An exception stops the remaining steps and reaches the caller's Catch.
    ''' </summary>
    Private Sub DB_atnaujinimas(constr1 As String)

        Budas_TableUpdate(constr1)
        Me.BudasTableAdapter.Update(Me.ZKada_DbDataSet.budas)

        Apribojimas_TableUpdate(constr1)
        Me.ApribojimasTableAdapter.Update(Me.ZKada_DbDataSet.apribojimas)

        ZPDRIS_klasifikatoriai_TableUpdate(constr1)
        Me.ZPDRIS_klasifikatoriaiTableAdapter.Update(Me.ZKada_DbDataSet.ZPDRIS_klasifikatoriai)

        PridetiUzpildyti_SZNS_sluoksniai_lentele(constr1)
        Me.SZNS_sluoksniaiTableAdapter.Update(Me.ZKada_DbDataSet.SZNS_sluoksniai)

        PridetiUzpildyti_SZNS_klasifikatoriai_lentele(constr1)
        Me.SZNS_klasifikatoriaiTableAdapter.Update(Me.ZKada_DbDataSet.SZNS_klasifikatoriai)

        PridetiUzpildyti_SZNS_atributiniai_laukai_lentele(constr1)
        Me.SZNS_atributiniai_laukaiTableAdapter.Update(Me.ZKada_DbDataSet.SZNS_atributiniai_laukai)

        Call Atnaujinti_ZPDRIS_sluoksniai_Lentele(constr1)
        Me.ZPDRIS_sluoksniaiTableAdapter.Update(Me.ZKada_DbDataSet.ZPDRIS_sluoksniai)

        Call Atnaujinti_ZPDRIS_atributiniai_laukai_lentele(constr1)
        Me.ZPDRIS_atributiniai_laukaiTableAdapter.Update(Me.ZKada_DbDataSet.ZPDRIS_atributiniai_laukai)

        ' This is the last step, so a failure here leaves every earlier table already written.
        Add_ZPDRIS_EO_savybes_TABLE(constr1)
        Me.ZPDRIS_EO_savybesTableAdapter.Update(Me.ZKada_DbDataSet.ZPDRIS_EO_savybes)
    End Sub
 
End Class
End Namespace
