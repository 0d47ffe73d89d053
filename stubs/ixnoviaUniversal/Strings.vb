' Stand-in for the maker's library ixnoviaUniversal: string encryption and version texts.
Imports System.Security.Cryptography
Imports System.Text

Public Class Strings
    ' Key of the bridging codes; DecryptStringSimple reads them, nothing here makes one.
    Private Shared ReadOnly SimpleKey As Byte() = Encoding.ASCII.GetBytes("ixnovia-Bridging")

    ''' <summary>
    ''' AES with the given key and a random IV; the IV and the cipher text come back as Base64.
    ''' </summary>
    Public Shared Function EncryptString(ByVal Key As Byte(), ByVal Text As String) As String
        If String.IsNullOrEmpty(Text) Then Return ""
        Using Aes As Aes = Aes.Create()
            Aes.Key = Key
            Aes.GenerateIV()
            Dim Plain As Byte() = Encoding.UTF8.GetBytes(Text)
            Dim Cipher As Byte() = Aes.CreateEncryptor().TransformFinalBlock(Plain, 0, Plain.Length)
            Return Convert.ToBase64String(Aes.IV.Concat(Cipher).ToArray())
        End Using
    End Function

    ''' <summary>
    ''' Reverses EncryptString; a text that is no such encryption throws.
    ''' </summary>
    Public Shared Function DecryptString(ByVal Key As Byte(), ByVal Text As String) As String
        If String.IsNullOrEmpty(Text) Then Return ""
        Dim Data As Byte() = Convert.FromBase64String(Text)
        If Data.Length < 32 OrElse Data.Length Mod 16 <> 0 Then Throw New CryptographicException("Der Text ist nicht verschlüsselt.")
        Using Aes As Aes = Aes.Create()
            Aes.Key = Key
            Aes.IV = Data.Take(16).ToArray()
            Dim Plain As Byte() = Aes.CreateDecryptor().TransformFinalBlock(Data, 16, Data.Length - 16)
            Return New UTF8Encoding(False, True).GetString(Plain)
        End Using
    End Function

    Public Shared Function DecryptStringSimple(ByVal Text As String) As String
        If String.IsNullOrEmpty(Text) Then Throw New ArgumentException("Es wurde kein Code angegeben.")
        Return DecryptString(SimpleKey, Text)
    End Function
End Class

Public Class Versioning
    Public Shared Function ConvertStringToVersion(ByVal Text As String) As Version
        Return Version.Parse(Text.Trim)
    End Function

    Public Shared Function ConvertVersionToString(ByVal Value As Version) As String
        Return Value.ToString
    End Function
End Class
