Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The machine code and the symmetric encryption of the licence values kept in the registry.
''' Each pair of key and IV is used for its own values: MKey/MIV for P3-P6, TrialKey/TrialIV for
''' P1 and P2, UKey/UIV for the request code that the user sends.
''' </summary>
Module Licencijavimas

    ''' <summary>
    ''' A short code of this computer: a hash of the machine name, the user name, the OS platform
    ''' and the MAC addresses of the network adapters (sorted, so their order does not matter).
    ''' It uses no WMI, so it also works under Mono.
    ''' </summary>
    Public Function machineID() As String
        Dim dalys As New List(Of String)
        dalys.Add(Environment.MachineName)
        dalys.Add(Environment.UserName)
        dalys.Add(Environment.OSVersion.Platform.ToString)

        Dim macs As New List(Of String)
        For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                Dim mac As String = nic.GetPhysicalAddress().ToString
                If mac.Length > 0 AndAlso mac.Trim("0"c).Length > 0 AndAlso Not macs.Contains(mac) Then macs.Add(mac)
            End If
        Next
        macs.Sort(StringComparer.Ordinal)
        dalys.AddRange(macs)

        Using sha As SHA256 = SHA256.Create()
            Dim h() As Byte = sha.ComputeHash(Encoding.UTF8.GetBytes(String.Join("|", dalys)))
            ' The first 8 bytes as 16 hex digits, e.g. "3F0A9C21B7E45D08".
            Return BitConverter.ToString(h, 0, 8).Replace("-", "")
        End Using
    End Function

    ''' <summary>
    ''' Encrypts the text (UTF-8) with AES and returns it as Base64.
    ''' </summary>
    Public Function encrypt(ByVal text As String, ByVal key As Byte(), ByVal iv As Byte()) As String
        Using aesAlg As Aes = Aes.Create()
            Using enc As ICryptoTransform = aesAlg.CreateEncryptor(key, iv)
                Dim duom() As Byte = Encoding.UTF8.GetBytes(text)
                Return Convert.ToBase64String(enc.TransformFinalBlock(duom, 0, duom.Length))
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Decrypts Base64 text made by encrypt with the same key and IV. Text that is not Base64, or
    ''' was made with another key, throws.
    ''' </summary>
    Public Function decrypt(ByVal text As String, ByVal key As Byte(), ByVal iv As Byte()) As String
        Using aesAlg As Aes = Aes.Create()
            Using dec As ICryptoTransform = aesAlg.CreateDecryptor(key, iv)
                Dim duom() As Byte = Convert.FromBase64String(text)
                Return Encoding.UTF8.GetString(dec.TransformFinalBlock(duom, 0, duom.Length))
            End Using
        End Using
    End Function

    Public Function MKey() As Byte()
        Return New Byte() {&H46, &H65, &HA3, &H8B, &H9E, &H68, &H41, &H7F, &HAF, &H78, &HAC, &H69, &H6, &H33, &HE4, &H53,
                           &H62, &H73, &HB9, &HFD, &HED, &HAD, &H53, &H6B, &HD0, &H4C, &H2B, &HA0, &H9E, &H2D, &H30, &H7F}
    End Function

    Public Function MIV() As Byte()
        Return New Byte() {&HDB, &HED, &H6B, &HEB, &H38, &H1B, &HF9, &HE7, &HD9, &H43, &HE5, &H56, &H4, &HAE, &H21, &HBD}
    End Function

    Public Function TrialKey() As Byte()
        Return New Byte() {&H7E, &H4A, &HAA, &H76, &H2, &H15, &H8A, &H4B, &H36, &H7D, &H74, &H85, &H32, &H3D, &H1, &H89,
                           &H54, &H70, &HD7, &HD6, &HCF, &HF2, &HC8, &H9F, &HE6, &H3E, &HDD, &H69, &H18, &H4D, &HE, &HE4}
    End Function

    Public Function TrialIV() As Byte()
        Return New Byte() {&HFA, &H61, &H19, &HB4, &HB8, &HD3, &H3E, &HAA, &H24, &H89, &H9A, &H81, &H45, &HD7, &HB6, &HAF}
    End Function

    Public Function UKey() As Byte()
        Return New Byte() {&H39, &HD4, &HC4, &HF7, &HB5, &H6, &HE6, &H9A, &HFE, &HE5, &H2A, &H77, &HA5, &HEE, &H74, &H99,
                           &H75, &H76, &H72, &HCC, &HBE, &HC4, &H9, &H5D, &H5F, &H31, &H91, &H1F, &H50, &HC2, &H3E, &H17}
    End Function

    Public Function UIV() As Byte()
        Return New Byte() {&H9E, &H70, &HC9, &HF7, &H4C, &HF3, &HD5, &H9E, &H16, &H84, &H3B, &H8, &HD, &HF5, &H32, &HE0}
    End Function

End Module
