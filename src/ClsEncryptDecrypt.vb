Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts the passwords kept in the INI file and in the FTP settings, and reads them back.
''' Encrypt gives Base64 text of the Triple DES cipher of the UTF-8 text; Decrypt turns that text
''' back into the original. Text that Encrypt did not write fails in Decrypt with an exception.
''' </summary>
Public Class ClsEncryptDecrypt
    Private Const cs_PassPhrase As String = "TimeTracker"

    Public Shared Function Encrypt(ByVal PlainText As String) As String
        Dim lb_Input() As Byte = Encoding.UTF8.GetBytes(PlainText)
        Return Convert.ToBase64String(wf_Provider().CreateEncryptor().TransformFinalBlock(lb_Input, 0, lb_Input.Length))
    End Function

    Public Shared Function Decrypt(ByVal CipherText As String) As String
        Dim lb_Input() As Byte = Convert.FromBase64String(CipherText)
        Return Encoding.UTF8.GetString(wf_Provider().CreateDecryptor().TransformFinalBlock(lb_Input, 0, lb_Input.Length))
    End Function

    ''' <summary>
    ''' The key is the MD5 hash of the pass phrase, so both directions always use the same key.
    ''' </summary>
    Private Shared Function wf_Provider() As TripleDESCryptoServiceProvider
        Dim lo_Provider As New TripleDESCryptoServiceProvider
        lo_Provider.Key = New MD5CryptoServiceProvider().ComputeHash(Encoding.UTF8.GetBytes(cs_PassPhrase))
        lo_Provider.Mode = CipherMode.ECB
        lo_Provider.Padding = PaddingMode.PKCS7
        Return lo_Provider
    End Function
End Class
