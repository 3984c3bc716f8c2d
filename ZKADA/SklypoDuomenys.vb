' A Windows Forms form that keeps its working values and layer names in Shared fields, so all
' instances of the form share one copy that outlives any single form. The constructor only builds
' the controls, and Dispose releases the component container before handing over to the base form.
Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The Shared numeric, text and flag values start at 0, an empty string and False once per
    ''' application run, not per form. Values left by an earlier form are still there when the next
    ''' one opens.
    ''' </summary>
    Private Shared Zona_SKL As Single = 0 ' sklypo zona duomenu bazeje
    Private Shared paha As Single = 0 ' sklypui paskaiciuota zona
    Private Shared RvSpv As String = "" ' koreguojama ar spartinimo vietos
    Private Shared savivaldybesID As Integer = 0 ' pasirinktos savivaldybes ID (R15)
    Private Shared pasikeitesavivaldybe As Boolean = False ' savivaldybe pakeista formoje
    Private Shared DuomMast As Integer = 0 ' mastelis, irasytas sklypo duomenyse

    ' Sluoksniu pavadinimai
    Private Shared L_PP As String = "00_PP"
    ''' <summary>
    ''' These are Shared fields, not Const, so every instance reads the same layer name, and a
    ''' change made anywhere in the class applies to all instances.
    ''' </summary>
    Private Shared L_SP1 As String = "02_SP1"
    Private Shared L_SP2 As String = "02_SP2"
    Private Shared L_SP3 As String = "02_SP3"
    Private Shared L_SUT As String = "03_SUT"
    Private Shared L_SUT_P1 As String = "03_SUT_P1"
    Private Shared L_SUT_P2 As String = "03_SUT_P2"
    Private Shared L_KD1 As String = "04_KD(1)"
    Private Shared L_KD2 As String = "04_KD(2)"
    Private Shared L_RA1 As String = "05_RA(1)"
    Private Shared L_RA2 As String = "05_RA(2)"
    Private Shared L_KS As String = "06_KS"
    Private Shared L_KZ As String = "07_KZ"
    Private Shared L_ZSP As String = "07_ZSP"  'zemes sklypo pazymejimas 2018-06-14
    Private Shared L_KVpvz As String = "08_KVpvz"  '2023-06-21
    Private Shared L_T As String = "01_T"
    Private Shared L_RR As String = "01_RR"
    Private Shared L_KV As String = "08_KV"
    Private Shared L_FRpvz As String = "08_FRpvz"  '2023-06-21
    Private Shared L_FR As String = "08_FR" ' Bazineje zemejlapio sluoksnis
    Private Shared L_Vpvz As String = "08_Vpvz" '2023-06-21
    Private Shared L_V As String = "08_V"
    Private Shared L_NB As String = "09_NB" '2017-03-23
    Private Shared L_NV6 As String = "09_NV6"
    Private Shared L_NV9 As String = "09_NV9"
    Private Shared L_NV12 As String = "09_NV12"
    Private Shared L_AR As String = "10_AR"
    Private Shared L_SZNS As String = "11_SZNS"  '2024 04 19
    Private Shared L_CD As String = "12_CD"
    Private Shared L_TK As String = "13_TK"
    Private Shared L_SS As String = "13_SS"
    Private Shared L_SCH As String = "13_SCH"
    Private Shared L_IP As String = "14_IP"
    Private Shared L_SST As String = "15_SST"
    Private Shared L_PPTPD As String = "14_PPT"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose call, where disposing is True,
            ' and only when it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
