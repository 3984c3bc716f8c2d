' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.Windows): the file dialogs. As AutoCAD does
' with FILEDIA set to 0, they ask for the file name on the command line; an empty line cancels.
Imports System.Windows.Forms
Imports AcadStandIn

Namespace Autodesk.AutoCAD.Windows

    Public Class OpenFileDialog
        <Flags>
        Public Enum OpenFileDialogFlags
            DefaultIsFolder = 1
            ForceDefaultFolder = 2
            DoNotTransferRemoteFiles = 4
            AllowAnyExtension = 8
            AllowMultiple = 32
            NoUrls = 64
            AllowFoldersOnly = 128
            SearchPath = 256
        End Enum
        Private ReadOnly title As String, ext As String
        Public ReadOnly Property Filename As String = ""
        ''' <summary>
        ''' This stub ignores defaultName, dialogName and flags, unlike AutoCAD's dialog, which
        ''' honours them.
        ''' </summary>
        Public Sub New(title As String, defaultName As String, extension As String, dialogName As String, flags As OpenFileDialogFlags)
            Me.title = title : ext = extension
        End Sub
        Public Function ShowDialog() As DialogResult
            Dim s = Session.AskFileName(title, ext)
            If s Is Nothing Then Return DialogResult.Cancel
            _Filename = s
            Return DialogResult.OK
        End Function
    End Class

    Public Class SaveFileDialog
        <Flags>
        Public Enum SaveFileDialogFlags
            DefaultIsFolder = 1
            ForceDefaultFolder = 2
            DoNotTransferRemoteFiles = 4
            AllowAnyExtension = 8
            NoUrls = 64
            NoFtpSites = 128
        End Enum
        Private ReadOnly title As String, ext As String, dflt As String
        Public ReadOnly Property Filename As String = ""
        ''' <summary>
        ''' Here too flags and dialogName are ignored; the default name only shows in the prompt.
        ''' </summary>
        Public Sub New(title As String, defaultName As String, extension As String, dialogName As String, flags As SaveFileDialogFlags)
            Me.title = title : ext = extension : dflt = defaultName
        End Sub
        Public Function ShowDialog() As DialogResult
            Dim s = Session.AskFileName(title & If(String.IsNullOrEmpty(dflt), "", " <" & dflt & ">"), ext)
            If s Is Nothing Then Return DialogResult.Cancel
            _Filename = s
            Return DialogResult.OK
        End Function
    End Class

End Namespace
