Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Reversible scrambling of the passwords kept in the INI file (SQL Server) and in
''' SystemSettingsChild (FTP, SMS). TripleDES with a fixed key; the cipher text is Base64, so it
''' can sit in an INI line or a SQL string literal. Decrypt(Encrypt(x)) gives x back.
''' </summary>
Public Class ClsEncryptDecrypt

    Private Const cs_Phrase As String = "EQMS-Vendor Works-Settings"
    Private Shared ReadOnly wb_IV() As Byte = {69, 81, 77, 83, 50, 48, 48, 56}

    ''' <summary>
    ''' Plain text in, Base64 cipher text out. Nothing is treated as an empty string.
    ''' </summary>
    Public Shared Function Encrypt(ByVal PlainText As String) As String
        Dim lb_Plain() As Byte
        If PlainText Is Nothing Then PlainText = ""
        lb_Plain = Encoding.UTF8.GetBytes(PlainText)
        Using lo_Des As TripleDES = wf_CreateCipher()
            Using lo_Enc As ICryptoTransform = lo_Des.CreateEncryptor()
                Return Convert.ToBase64String(lo_Enc.TransformFinalBlock(lb_Plain, 0, lb_Plain.Length))
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Base64 cipher text in, plain text out. An empty value gives an empty string; text that
    ''' was not made by Encrypt raises an exception for the caller to show.
    ''' </summary>
    Public Shared Function Decrypt(ByVal CipherText As String) As String
        Dim lb_Cipher() As Byte
        If CipherText Is Nothing OrElse CipherText.Trim = "" Then Return ""
        lb_Cipher = Convert.FromBase64String(CipherText.Trim)
        Using lo_Des As TripleDES = wf_CreateCipher()
            Using lo_Dec As ICryptoTransform = lo_Des.CreateDecryptor()
                Return Encoding.UTF8.GetString(lo_Dec.TransformFinalBlock(lb_Cipher, 0, lb_Cipher.Length))
            End Using
        End Using
    End Function

    Private Shared Function wf_CreateCipher() As TripleDES
        Dim lo_Des As TripleDES = TripleDES.Create()
        Using lo_Md5 As MD5 = MD5.Create()
            ' 16 bytes: a two-key TripleDES key.
            lo_Des.Key = lo_Md5.ComputeHash(Encoding.UTF8.GetBytes(cs_Phrase))
        End Using
        lo_Des.IV = wb_IV
        lo_Des.Mode = CipherMode.CBC
        lo_Des.Padding = PaddingMode.PKCS7
        Return lo_Des
    End Function

End Class
