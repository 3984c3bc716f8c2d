' Builds an index text from the form's address fields plus a project or cadastral number, and a
' surveyor line, then writes both into every table styled "Lrasturodykle" on the layout named by
' L_RR in the active drawing. All edits run in one transaction, and any exception is shown in a
' message box instead of being rethrown.
Imports System.Data.OleDb
Imports System.Environment
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports TGIRS
Imports Bricscad.Windows
Imports Teigha.Runtime
Imports Teigha.DatabaseServices
Imports Teigha.Geometry
Imports Bricscad.EditorInput
Imports Bricscad.ApplicationServices
Imports Teigha.Colors
Imports Teigha.GraphicsInterface
Imports BricscadDb
Imports BricscadApp
Imports System.Math

Partial Public Class SklypoDuomenys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared layout name whose tables get filled; it is not assigned here.
    ''' </summary>
    Private Shared L_RR As String

    Private Sub Rrodykle()
        Dim rodykle As String = funkcijos.adresas("", R15.Text, R14.Text, R13.Text, R12.Text, R11.Text, R10.Text, ChkBox_YraViensedis.Checked)
        ' R6 takes precedence; R8 is used only when it has exactly 12 characters, otherwise no
        ' number is appended.
        If R6.Text.Length > 0 Then
            rodykle += ", proj. Nr. " & R6.Text
        ElseIf R8.Text.Length = 12 Then
            If NumUpDown_SklypaSkiria.Value > 0 Then
                rodykle += ", proj. Nr. " & R8.Text & "-" & NumUpDown_SklypaSkiria.Value.ToString
            Else
                rodykle += ", kad. Nr. " & funkcijos.kadnr(R8.Text)
            End If
        End If
        Dim matininkas As String = "matininkas " & I10.Text & "                     " & R74.Text

        ' rašto rodyklėje
        Dim db As Database = Bricscad.ApplicationServices.Application.DocumentManager.MdiActiveDocument.Database
        Try
            Using Tr As Transaction = db.TransactionManager.StartTransaction
                Dim BlkId As ObjectId
                BlkId = LayoutManager.Current.GetLayoutId(L_RR)

                ' If no layout has that name, nothing is written, but the empty transaction still
                ' commits.
                If BlkId.IsValid Then
                    Dim Brezinys As Layout
                    Brezinys = Tr.GetObject(BlkId, OpenMode.ForRead)
                    Dim BlkTblRec As BlockTableRecord
                    BlkTblRec = Tr.GetObject(Brezinys.BlockTableRecordId, OpenMode.ForRead)

                    For Each objId As ObjectId In BlkTblRec
                        If objId.ObjectClass.Name = "AcDbTable" Then
                            Dim tab As Table
                            tab = Tr.GetObject(objId, OpenMode.ForRead)
                            If CType(Tr.GetObject(tab.TableStyle, OpenMode.ForRead), TableStyle).Name = "Lrasturodykle" Then
                                ' The table was opened for read, so it must be upgraded before its
                                ' cells can be changed.
                                tab.UpgradeOpen()
                                tab.Cells(1, 0).TextString = rodykle
                                ' Second row from the bottom, e.g. 10 rows gives row index 8; this
                                ' needs at least two rows.
                                tab.Cells.Item(tab.Rows.Count - 2, 0).TextString = matininkas     ' antras nuo apačios
                            End If
                        End If
                    Next
                End If
                Tr.Commit()
            End Using
        Catch ex As System.Exception
            MsgBox("Klaida užpildant raštų rodykles:" & vbLf & ex.ToString, MsgBoxStyle.Critical, "Klaida!")
        End Try
    End Sub
End Class
