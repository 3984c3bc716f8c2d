' Stands in for AutoCAD's .NET API (Autodesk.AutoCAD.ApplicationServices and its Core): the
' application, its documents, document locks and events, system variables and dialogs.
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports AcadStandIn

Namespace Autodesk.AutoCAD.ApplicationServices

    Public Class DocumentLock
        Inherits DisposableWrapper
    End Class

    Public Class Document
        Private ReadOnly db As Database, ed As Editor
        Friend Sub New(database As Database, name As String)
            db = database : Me.Name = name
            ed = New Editor(Me)
        End Sub
        Public ReadOnly Property Database As Database
            Get
                Return db
            End Get
        End Property
        Public ReadOnly Property Editor As Editor
            Get
                Return ed
            End Get
        End Property
        Public Property Name As String
        Public Function LockDocument() As DocumentLock
            ' Nothing is locked in this stub. The returned lock holds no state, and disposing it
            ' releases nothing. In AutoCAD the document stays locked for writing until the lock is
            ' disposed.
            Return New DocumentLock
        End Function
        ' The string is run as typed input once the current command ends ("._pline " starts PLINE).
        Public Sub SendStringToExecute(command As String, activate As Boolean, wrapUpInactiveDoc As Boolean, echoCommand As Boolean)
            ' The activate, wrapUpInactiveDoc and echoCommand arguments are ignored here, so the
            ' document is not activated and the input is not echoed. AutoCAD does both when those
            ' arguments are True.
            Session.QueueInput(command)
        End Sub
    End Class

    Public Class DocumentCollectionEventArgs
        Inherits EventArgs
        Public ReadOnly Property Document As Document
        Friend Sub New(doc As Document)
            Document = doc
        End Sub
    End Class

    Public Delegate Sub DocumentCollectionEventHandler(sender As Object, e As DocumentCollectionEventArgs)

    Public Class DocumentCollection
        Implements IEnumerable
        Private ReadOnly docs As New List(Of Document)
        Private active As Document
        Public Event DocumentActivated As DocumentCollectionEventHandler

        ' Setting it activates an open document.
        Public Property MdiActiveDocument As Document
            Get
                Return active
            End Get
            Set(value As Document)
                If Not docs.Contains(value) Then Throw New ArgumentException("the document is not open")
                active = value
                HostApplicationServices.WorkingDatabase = value.Database
                RaiseEvent DocumentActivated(Me, New DocumentCollectionEventArgs(value))
            End Set
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return docs.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return docs.ToList().GetEnumerator()
        End Function
        ' Adds a document for the database and makes it the active one.
        Friend Function AddAndActivate(db As Database, name As String) As Document
            Dim d As New Document(db, name)
            docs.Add(d)
            active = d
            HostApplicationServices.WorkingDatabase = db
            RaiseEvent DocumentActivated(Me, New DocumentCollectionEventArgs(d))
            Return d
        End Function
        Friend Sub Close(d As Document)
            docs.Remove(d)
            If active Is d Then active = docs.LastOrDefault()
            HostApplicationServices.WorkingDatabase = active?.Database
        End Sub
    End Class

    Public NotInheritable Class Application
        Private Sub New()
        End Sub
        Friend Shared ReadOnly Docs As New DocumentCollection
        Public Shared ReadOnly Property DocumentManager As DocumentCollection
            Get
                Return Docs
            End Get
        End Property
        Public Shared Function ShowModalDialog(formToShow As Form) As DialogResult
            Return formToShow.ShowDialog()
        End Function
        Public Shared Sub ShowModelessDialog(formToShow As Form)
            formToShow.Show()
        End Sub
        Public Shared Sub ShowAlertDialog(message As String)
            Core.Application.ShowAlertDialog(message)
        End Sub
        Public Shared Function GetSystemVariable(name As String) As Object
            Return Core.Application.GetSystemVariable(name)
        End Function
        Public Shared Sub SetSystemVariable(name As String, value As Object)
            Core.Application.SetSystemVariable(name, value)
        End Sub
    End Class

End Namespace

Namespace Autodesk.AutoCAD.ApplicationServices.Core

    Public NotInheritable Class Application
        Private Sub New()
        End Sub
        Public Shared ReadOnly Property DocumentManager As DocumentCollection
            Get
                Return ApplicationServices.Application.Docs
            End Get
        End Property
        ' Prints the alert on standard output and goes on.
        Public Shared Sub ShowAlertDialog(message As String)
            Console.WriteLine()
            Console.WriteLine("[alert] " & message)
        End Sub
        Public Shared Function GetSystemVariable(name As String) As Object
            Return Session.GetVariable(name)
        End Function
        Public Shared Sub SetSystemVariable(name As String, value As Object)
            Session.SetVariable(name, value)
        End Sub
    End Class

End Namespace
