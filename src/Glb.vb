Imports System.Buffer
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Shared helpers for a Windows Forms app: drive listing, size formatting, password-based
''' decryption and a fixed string builder. GetDrivesList relies on GetVolumeLabelWithTimeout, which
''' reports failure by returning text starting with "Error" instead of throwing. DecryptText derives
''' its AES key from the caller's password and the module-level salt. The public fields hold values
''' that other parts of the program set and read.
''' </summary>
Module Glb
    Public Glb_Developing_Flag As Integer, Glb_BackupSizeIs As Long
    Public Glb_PassIs As String, Glb_FastLogIs As String, Glb_DummyIs As String
    Private ReadOnly Glb_FixedSalt As Byte() = Text.Encoding.UTF8.GetBytes("MyFixedSalt1234")

    ''' <summary>
    ''' Clears the given list box, then adds each drive whose readiness probe succeeds within
    ''' TimeoutMs, in upper case. The parameter is late-bound, so any object with an Items
    ''' collection works.
    ''' </summary>
    Public Function GetDrivesList(TargetListBoxIs)
        Dim TimeoutMs As Integer, VLabel As String

        TimeoutMs = 3000
        TargetListBoxIs.Items.Clear()
        For Each DriveIs As IO.DriveInfo In IO.DriveInfo.GetDrives
            ' Error trapping is scoped to each iteration, so one failing drive is skipped without
            ' stopping the enumeration.
            On Error Resume Next
            VLabel = GetVolumeLabelWithTimeout(DriveIs.Name, TimeoutMs)
            If Left(VLabel, 5) <> "Error" Then TargetListBoxIs.Items.Add(UCase(DriveIs.Name))
            On Error GoTo 0
        Next DriveIs
    End Function

    ''' <summary>
    ''' Runs the slow IsReady check on a worker task so a hung or removable drive cannot block
    ''' longer than timeoutMs.
    ''' </summary>
    Function GetVolumeLabelWithTimeout(driveLetter As String, timeoutMs As Integer) As String
        Using cts As New Threading.CancellationTokenSource()
            Try
                ' Only the first character is used, so "C:\" becomes "C".
                Dim drive As New IO.DriveInfo(Left(driveLetter, 1))
                Dim driveTask = Threading.Tasks.Task.Run(Function()
                                                             Try
                                                                 Return drive.IsReady
                                                             Catch ex As Exception
                                                                 Return False
                                                             End Try
                                                         End Function, cts.Token)
                ' Wait returns False on timeout; the label is read only after the drive reports
                ' ready.
                If driveTask.Wait(timeoutMs) Then
                    If driveTask.Result Then Return drive.VolumeLabel Else Return "Error: Drive Is Not Ready"
                Else
                    cts.Cancel()
                    Return "Error: Ignore Drive - Offline / Timed Out (3 Seconds Exceeded)"
                End If
            Catch ex As AggregateException
                Return "Error: Not Ready" ' When the drive is a USB/SD card and not available such as memory cards on cameras or Docking Stations
            Catch ex As Exception
                Return "Error: Inaccessible"
            End Try
        End Using
    End Function

    Public Function FormatFileSize(byteCount As Long) As String
        Dim sizes() As String = {"Bytes", "KB", "MB", "GB", "TB", "PB"}
        Dim order As Integer = 0
        Dim size As Double = byteCount

        ' For example, 1536 divides once and gives "1.5 KB". Division stops at PB, and negative
        ' values stay in Bytes.
        Do While size >= 1024 And order < sizes.Length - 1
            order += 1
            size = size / 1024
        Loop

        Return String.Format("{0:0.0} {1}", size, sizes(order))
    End Function
    Public Function DecryptText(encryptedText As String, password As String) As String
        Dim fullData As Byte(), salt As Byte(), iv As Byte(), key As Byte(), ciphertext As Byte()
        ' Turns URL-safe Base64 back into standard Base64; spaces are mapped back to "+".
        encryptedText = encryptedText.Replace(" ", "+").Replace("-", "+").Replace("_", "/")
        Dim mod4 As Integer = encryptedText.Length Mod 4
        ' Restores stripped padding, for example 22 characters gets "==" appended.
        If mod4 > 0 Then encryptedText &= New String("="c, 4 - mod4)
        fullData = Convert.FromBase64String(encryptedText)
        ' Extract salt, IV, and ciphertext:
        salt = New Byte(15) {}
        ' The decoded layout is 16 bytes, then a 16-byte IV, then ciphertext; input shorter than
        ' 32 bytes makes these copies throw.
        BlockCopy(fullData, 0, salt, 0, 16)
        iv = New Byte(15) {}
        BlockCopy(fullData, 16, iv, 0, 16)
        Dim ciphertextLength As Integer = fullData.Length - 32
        ciphertext = New Byte(ciphertextLength - 1) {}
        BlockCopy(fullData, 32, ciphertext, 0, ciphertextLength)
        ' Derive key from the provided key + fixed salt using PBKDF2 (50,000 iterations, 256-bit key):
        Using pbkdf2 As New Rfc2898DeriveBytes(password, Glb_FixedSalt, 50000, HashAlgorithmName.SHA256)
            key = pbkdf2.GetBytes(32)
        End Using
        ' Decrypt using AES with the derived key:
        Using aesAlg As Aes = Aes.Create
            aesAlg.Key = key
            aesAlg.IV = iv
            Using decryptor As ICryptoTransform = aesAlg.CreateDecryptor()
                ' Aes defaults to CBC with PKCS7 padding, so a wrong password or damaged data
                ' usually throws CryptographicException here.
                Dim plaintextBytes() As Byte = decryptor.TransformFinalBlock(ciphertext, 0, ciphertext.Length)
                Return Text.Encoding.UTF8.GetString(plaintextBytes)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Builds the same fixed string on every call by stepping through three consecutive character
    ''' codes, appending each character and adding digits before or after it on particular steps.
    ''' </summary>
    Public Function GetDummy()
        Dim IndexIs As Integer
        GetDummy = "" : IndexIs = Asc("a")
        Do
            GetDummy = GetDummy & Chr(IndexIs)
            If IndexIs = Asc("a") Then GetDummy = "9" & GetDummy
            If IndexIs = Asc("a") Then GetDummy = GetDummy & "3"
            If IndexIs = Asc("b") Then GetDummy = GetDummy & "8"
            If IndexIs = Asc("c") Then GetDummy = GetDummy & "3"
            IndexIs = IndexIs + 1
        Loop Until IndexIs > Asc("c")
    End Function
End Module
