Imports System.Security.Cryptography
Imports Autodesk.AutoCAD.Windows
Imports Microsoft.Win32

''' <summary>
''' Form for extending the program's validity period. It builds an encrypted request code from the
''' registry licence data, and applies an extension code entered or loaded into Akodas.
''' </summary>
Public Class Aktyvavimas

    ''' <summary>
    ''' Looks only for the sAppName subkey under Software\programKey in HKCU. P4 is decrypted with
    ''' MKey/MIV and split on "/" into three fields, while P5 and P6 are decrypted whole. If the
    ''' subkey is absent, all five fields stay empty, so the request code then carries only kompoID
    ''' followed by empty slots.
    ''' </summary>
    Private Sub lic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ProgramaK As RegistryKey = Registry.CurrentUser.OpenSubKey("Software", True)
        Dim kk As RegistryKey = ProgramaK.OpenSubKey(MyCommands.programKey)
        Dim SubKeys() As String = kk.GetSubKeyNames() 'rastam ar yra programos raktas
        Dim sLic As String = "", dataLic As String = "", trukme As String = "", Pirma As String = ""
        Dim PrPasibaige As String = ""
        For Each subkey As String In SubKeys 'tikriname visus subraktus
            If subkey.Equals(MyCommands.sAppName, StringComparison.OrdinalIgnoreCase) Then 'jei toks raktas yra, ikeliam duomenis į formą
                Dim cUserSubKey As RegistryKey = kk.OpenSubKey(MyCommands.sAppName, False)
                Dim PP_sUser As String() = Licencijavimas.decrypt(CStr(cUserSubKey.GetValue("P4")), Licencijavimas.MKey, Licencijavimas.MIV).Split(New Char() {"/"c})
                sLic = PP_sUser(0)
                dataLic = PP_sUser(1)
                trukme = PP_sUser(2)
                Pirma = Licencijavimas.decrypt(CStr(cUserSubKey.GetValue("P5")), Licencijavimas.MKey, Licencijavimas.MIV)
                PrPasibaige = Licencijavimas.decrypt(CStr(cUserSubKey.GetValue("P6")), Licencijavimas.MKey, Licencijavimas.MIV)
                Exit For
            End If
        Next
        ProgramaK.Close()
        ' The request code is encrypted with the UKey/UIV pair, not with the MKey/MIV pair used
        ' for the stored values. For example, kompoID "A1" with P4 "A1/2/60", P5 d and P6 90 gives
        ' "A1/A1/2/60/d/90" before encryption.
        Ukodas.Text = Licencijavimas.encrypt(MyCommands.kompoID & "/" & sLic & "/" & dataLic & "/" & trukme & "/" & Pirma & "/" & PrPasibaige, Licencijavimas.UKey, Licencijavimas.UIV)
    End Sub

    Private Sub Atsaukti_Click(sender As Object, e As EventArgs) Handles Atsaukti.Click
        Close()
    End Sub

    ''' <summary>
    ''' The extension code must decrypt with MKey/MIV to at least three "/" fields: computer ID,
    ''' sequence number and days. Any exception inside the Try, such as a bad decrypt, too few
    ''' fields or non-numeric text, is swallowed and leaves pratestas False. The failure message
    ''' then shows and the form stays open.
    ''' </summary>
    Private Sub Pratest_Click(sender As Object, e As EventArgs) Handles Pratest.Click
        Dim ProgramaK As RegistryKey = Registry.CurrentUser.OpenSubKey("Software", True)
        Dim pratestas As Boolean = False
        Dim kk As RegistryKey = ProgramaK.OpenSubKey(MyCommands.programKey)
        Dim SubKeys() As String = kk.GetSubKeyNames() 'rastam ar yra programos raktas
        For Each subkey As String In SubKeys 'tikriname visus subraktus
            If subkey.Equals(MyCommands.sAppName, StringComparison.OrdinalIgnoreCase) Then
                Dim dkRegKey As RegistryKey = kk.OpenSubKey(MyCommands.sAppName, True)
                Try
                    Dim uu As String() = Licencijavimas.decrypt(CStr(dkRegKey.GetValue("P4")), Licencijavimas.MKey, Licencijavimas.MIV).Split(New Char() {"/"c})
                    Dim dd As String() = Licencijavimas.decrypt(Akodas.Text, Licencijavimas.MKey, Licencijavimas.MIV).Split(New Char() {"/"c})
                    ' Because the second field must exceed the stored one, each code can be
                    ' applied only once and codes must come in rising order. "And" does not
                    ' short-circuit, so both CInt conversions run even when the ID differs.
                    If dd(0) = MyCommands.kompoID And CInt(dd(1)) > CInt(uu(1)) Then
                        ' Days add to the stored total. For example, stored "A1/2/60" with code
                        ' "A1/3/30" becomes "A1/3/90".
                        Dim Trukme As Integer = CInt(uu(2)) + CInt(dd(2))
                        dkRegKey.SetValue("P4", Licencijavimas.encrypt(dd(0) & "/" & dd(1) & "/" & Trukme.ToString, Licencijavimas.MKey, Licencijavimas.MIV), RegistryValueKind.String)
                        ' Sequence number "1" marks the first code, so P5 is stamped with today's
                        ' date.
                        If dd(1) = "1" Then
                            Dim ddd As String = Licencijavimas.encrypt(Date.Today, Licencijavimas.MKey, Licencijavimas.MIV)
                            dkRegKey.SetValue("P5", ddd, RegistryValueKind.String)
                        End If
                        ' P6 keeps its own running total, increased by the same number of days as
                        ' P4.
                        Dim Ptrukme As Integer = Licencijavimas.decrypt(CStr(dkRegKey.GetValue("P6")), Licencijavimas.MKey, Licencijavimas.MIV)
                        Ptrukme += CInt(dd(2))
                        dkRegKey.SetValue("P6", Licencijavimas.encrypt(Ptrukme, Licencijavimas.MKey, Licencijavimas.MIV), RegistryValueKind.String)

                        ' P1 is rewritten with today's date under the separate TrialKey/TrialIV
                        ' pair.
                        Dim trialDate As String = Licencijavimas.encrypt(Date.Today, Licencijavimas.TrialKey, Licencijavimas.TrialIV)
                        dkRegKey.SetValue("P1", trialDate, RegistryValueKind.String)

                        MsgBox("Programos '" & MyCommands.sAppName & "' galiojimo laikas pratęstas " & dd(2) & " d. Jei programos galiojimas buvo pasibaigęs, uždarykite ir vėl iš naujo paleiskite jūsų CAD programą", vbOKOnly, "ZKADA")
                        pratestas = True
                    End If
                Catch
                End Try
                ' Leaves after the first matching subkey whether or not the extension succeeded.
                Exit For
            End If
        Next
        ProgramaK.Close()
        If pratestas = False Then MsgBox("Negaliu pratęsti programos " & MyCommands.sAppName & " galiojimo laiko", vbOKOnly, "ZKADA") : Exit Sub
        Call Close()
    End Sub

    Private Sub UKout_Click(sender As Object, e As EventArgs) Handles UKout.Click
        If Ukodas.Text.Length > 0 Then
            ' The default file name joins the computer name, "_UK_" and today's short date.
            Dim ukr As String = My.Computer.Name & "_UK_" & Date.Today.ToShortDateString

            Dim sfd As New SaveFileDialog("Pasirinkite kur išsaugosite", ukr, "txt", "Užklausos kodas", SaveFileDialog.SaveFileDialogFlags.AllowAnyExtension)
            If sfd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim sFilePath As String = sfd.Filename
                Dim FileNum As Integer = FreeFile()
                ' The code is written with the legacy binary file functions, and the file is
                ' always opened for writing only.
                FileOpen(FileNum, sFilePath, OpenMode.Binary, OpenAccess.Write)
                FilePut(FileNum, Ukodas.Text)
                FileClose(FileNum)
            End If
        End If
    End Sub

    Private Sub AKin_Click(sender As Object, e As EventArgs) Handles AKin.Click
        Dim ofd As New OpenFileDialog("Pasirinkite prenumeratos kodo rinkmeną", "", "txt", "Prenumeratos kodas", OpenFileDialog.OpenFileDialogFlags.AllowAnyExtension)
        If ofd.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim sFilePath As String = ofd.Filename

        ' Loading only fills Akodas. The code is applied only when Pratest is clicked.
        Dim fx = My.Computer.FileSystem.ReadAllText(sFilePath)
        Akodas.Text = fx
    End Sub

End Class
