' Stand-in for the separate backup program, which writes Info.Lst beside its *.Ebt indexes and is
' not part of this project. Usage, in the folder of the indexes:
'   mono WriteInfoLst.exe <max size per file> <"1" for no password, else "0"> <password> <folder>
' It writes the four fields, joined by tabs, as the one line that Glb.DecryptText reads: base64 of
' 16 salt bytes (the reader skips them), the 16-byte IV, then the AES ciphertext, with the key
' that DecryptText derives from Glb.GetDummy().
Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Text

Module Program
    Sub Main(args As String())
        Dim FixedSalt As Byte() = GetType(Glb).GetField("Glb_FixedSalt", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim Salt As Byte() = New Byte(15) {}
        RandomNumberGenerator.Create().GetBytes(Salt)
        Using pbkdf2 As New Rfc2898DeriveBytes(CStr(Glb.GetDummy()), FixedSalt, 50000, HashAlgorithmName.SHA256), aesAlg As Aes = Aes.Create
            aesAlg.Key = pbkdf2.GetBytes(32)
            Dim PlainBytes As Byte() = Encoding.UTF8.GetBytes(String.Join(vbTab, args))
            Dim Ciphertext As Byte() = aesAlg.CreateEncryptor().TransformFinalBlock(PlainBytes, 0, PlainBytes.Length)
            File.WriteAllText("Info.Lst", Convert.ToBase64String(Salt.Concat(aesAlg.IV).Concat(Ciphertext).ToArray()))
        End Using
    End Sub
End Module
