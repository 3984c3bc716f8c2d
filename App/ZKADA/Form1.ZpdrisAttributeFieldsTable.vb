Imports System.Data.SqlClient
Namespace ZKADA
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks that the ZPDRIS_atributiniai_laukai table loads into ZKada_DbDataSet and creates it
    ''' if loading throws, then loads it again. No rows are written here: the table's rows come
    ''' with the database, so the Update after this call sends nothing.
    ''' </summary>
    Private Sub Atnaujinti_ZPDRIS_atributiniai_laukai_lentele(ByVal constr As String)
        ' Starts as True and becomes False only when loading the existing table throws.
        Dim lentele_yra As Boolean = True
        Try
            If constr.Length > 0 Then
                Me.ZPDRIS_atributiniai_laukaiTableAdapter.Connection.ConnectionString = constr
            Else
                ' The CREATE TABLE below then opens the same database the adapter reads.
                constr = Me.ZPDRIS_atributiniai_laukaiTableAdapter.Connection.ConnectionString
            End If
            Me.ZPDRIS_atributiniai_laukaiTableAdapter.Fill(Me.ZKada_DbDataSet.ZPDRIS_atributiniai_laukai)
        Catch
            lentele_yra = False
        End Try

        If lentele_yra = False Then
            ' The columns are the ones the table adapter reads and writes.
            Dim sqlCreateTable As String = "CREATE TABLE [dbo].[ZPDRIS_atributiniai_laukai] (" & vbCrLf &
                "    [ID]              INT            NOT NULL," & vbCrLf &
                "    [Sluoksnio_ID]    INT            NULL," & vbCrLf &
                "    [Pavadinimas]     NVARCHAR (20)  NULL," & vbCrLf &
                "    [Tipo_ID]         INT            NULL," & vbCrLf &
                "    [Ilgis]           INT            NULL," & vbCrLf &
                "    [Tikslumas]       INT            NULL," & vbCrLf &
                "    [Klasifikatorius] NVARCHAR (20)  NULL," & vbCrLf &
                "    [Kelios_reiksmes] BIT            NULL," & vbCrLf &
                "    [Privalomas]      BIT            NULL," & vbCrLf &
                "    [Aprasymas]       NVARCHAR (200) NULL," & vbCrLf &
                "    PRIMARY KEY CLUSTERED ([ID] ASC)" & vbCrLf &
                ")"
            Try
                Using dbConnection As New SqlConnection(constr)
                    dbConnection.Open()
                    Dim sqlCreateTableCmd As New SqlCommand(sqlCreateTable, dbConnection)
                    sqlCreateTableCmd.CommandType = CommandType.Text
                    ' This throws if the table exists but the Fill above failed for another reason.
                    sqlCreateTableCmd.ExecuteNonQuery()
                End Using
                Me.ZPDRIS_atributiniai_laukaiTableAdapter.Connection.ConnectionString = constr
                Me.ZPDRIS_atributiniai_laukaiTableAdapter.Fill(Me.ZKada_DbDataSet.ZPDRIS_atributiniai_laukai)
            Catch e As Exception
                MsgBox("Įvyko klaida sukuriant arba užpildant 'ZPDRIS_atributiniai_laukai' lentelę: " & vbLf & e.Message, MsgBoxStyle.Critical, "Klaida")
            End Try
        End If

    End Sub

End Class
End Namespace
