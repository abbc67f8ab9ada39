Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Namespace SettingsLib

''' <summary>
''' Pairs a setting's name with its value as text. The value arrives as Object and goes through
''' Convert.ToString, so leaving it out stores "0", and a Nothing object gives an empty string.
''' </summary>
Public Structure SettingObject
    Public Name As String
    Public Value As String

    Public Sub New(ByVal sName As String, Optional ByVal sValue As Object = 0)
        Name = sName
        Value = Convert.ToString(sValue)
    End Sub
End Structure

''' <summary>
''' Encrypts and decrypts strings with the keys given to the constructor and returns Base64 text for
''' every type. Rijndael uses a fixed IV and a key fitted to 32 characters. A type with no case
''' below, such as 0, returns Nothing.
''' </summary>
Public Class cEncryption
    Public Enum Type
        ' Both plain: Exists treats 0 as a key stored without encryption, as the CC keys are.
        None = 0
        CryptoAPI = 0
        TripleDES = 1
        DES = 2
        Rijndael = 3
    End Enum

    ''' <summary>
    ''' These providers last as long as the instance. Each call asks them for a fresh transform with
    ''' the stored key and IV, so no transform state carries over from one call to the next.
    ''' </summary>
    Private TripleDES As New TripleDESCryptoServiceProvider
    Private DES As New DESCryptoServiceProvider
    Private RijndaelM As RijndaelManaged
    Private utf8 As New System.Text.UTF8Encoding()
    Private TripleDES_key() As Byte
    Private TripleDES_iv() As Byte
    Private DES_key() As Byte
    Private DES_iv() As Byte
    ''' <summary>
    ''' Fitted to exactly 32 characters on each Rijndael call. The fitted string is written back
    ''' here, so later calls find it already at 32 and leave it as it is.
    ''' </summary>
    Private Rijndael_key As String

    Sub New(ByVal TripleDES_key() As Byte, ByVal TripleDES_iv() As Byte, ByVal DES_key() As Byte, ByVal DES_iv() As Byte, ByVal Rijndael_key As String)
        Me.TripleDES_key = TripleDES_key
        Me.TripleDES_iv = TripleDES_iv
        Me.DES_key = DES_key
        Me.DES_iv = DES_iv
        Me.Rijndael_key = Rijndael_key
    End Sub

    Public Function Encrypt(ByVal text As String, ByVal EncryptionType As Type) As String

        ' TripleDES and DES encode the text as UTF-8, run it through an encryptor and return
        ' Base64. Decrypt with the same type and keys reverses this.
        Select Case EncryptionType
            Case Type.TripleDES
                Dim TripleDESbytes As Byte() = utf8.GetBytes(text)
                Dim TripleDES_crypto_transform As ICryptoTransform = TripleDES.CreateEncryptor(Me.TripleDES_key, Me.TripleDES_iv)
                Dim TripleDES_encrypted_bytes As Byte() = Me.Transform(TripleDESbytes, TripleDES_crypto_transform)
                Return Convert.ToBase64String(TripleDES_encrypted_bytes)
            Case Type.DES
                Dim DESbytes As Byte() = utf8.GetBytes(text)
                Dim DES_crypto_transform As ICryptoTransform = DES.CreateEncryptor(Me.DES_key, Me.DES_iv)
                Dim DES_encrypted_bytes As Byte() = Me.Transform(DESbytes, DES_crypto_transform)
                Return Convert.ToBase64String(DES_encrypted_bytes)
            Case Type.Rijndael
                Dim RijndaelText As String = text
                ' Decrypt declares the same 16 bytes. The two must stay identical, or anything
                ' encrypted here will not decrypt.
                Dim RijndaelIV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}
                Dim RijndaelbytesBuff() As Byte
                Dim RijndaelMemStream As System.IO.MemoryStream
                Dim RijndaelCrStream As CryptoStream
                Dim RijndaelEncrypted() As Byte
                Dim RijndaelKey() As Byte

                ' Decrypt strips null characters to drop the unused end of its buffer. Removing
                ' them here as well means a round trip returns the same string.
                RijndaelText = StripNullCharacters(RijndaelText)

                RijndaelbytesBuff = utf8.GetBytes(RijndaelText.ToCharArray)
                RijndaelMemStream = New MemoryStream
                Dim Rijndaelbuflen As Integer = Rijndael_key.Length

                ' Example: a 3-character key gets 29 "X" characters to reach 32, and a
                ' 40-character key keeps its first 32. ASCII then gives 32 bytes, a 256-bit key;
                ' any non-ASCII character becomes a question-mark byte.
                If Rijndaelbuflen >= 32 Then
                    Rijndael_key = Strings.Left(Rijndael_key, 32)
                Else 'pad password to 32 characters
                    Dim Pad As Integer = 32 - Rijndaelbuflen
                    Dim strFill As String = StrDup(Pad, "X")
                    Rijndael_key = Rijndael_key & strFill
                End If

                RijndaelKey = System.Text.Encoding.ASCII.GetBytes(Rijndael_key.ToCharArray)
                Dim Rijndael As New RijndaelManaged
                Try
                    ' RijndaelManaged defaults to CBC with PKCS7 padding, so FlushFinalBlock pads
                    ' the last block. For example, 5 bytes of text give 16 cipher bytes (24 Base64
                    ' characters), and 16 bytes give 32.
                    RijndaelCrStream = New CryptoStream(RijndaelMemStream, Rijndael.CreateEncryptor(RijndaelKey, RijndaelIV), CryptoStreamMode.Write)
                    RijndaelCrStream.Write(RijndaelbytesBuff, 0, RijndaelbytesBuff.Length)
                    RijndaelCrStream.FlushFinalBlock()
                    RijndaelEncrypted = RijndaelMemStream.ToArray()
                    RijndaelMemStream.Close()
                    RijndaelCrStream.Close()
                Catch ex As System.Exception
                    ' Rethrown as a plain System.Exception with the same message; the original
                    ' error stays available as InnerException.
                    Throw New System.Exception(ex.Message, ex)
                End Try
                Return Convert.ToBase64String(RijndaelEncrypted)
            Case Else
                Return Nothing
        End Select

    End Function
    Public Function Decrypt(ByVal text As String, ByVal EncryptionType As Type) As String

        ' Each branch first decodes the Base64, which throws FormatException on any text that is
        ' not Base64.
        Select Case EncryptionType
            Case Type.TripleDES
                Dim TripleDES_byte_text As Byte() = Convert.FromBase64String(text)
                Dim TripleDES_crypto_transform As ICryptoTransform = TripleDES.CreateDecryptor(Me.TripleDES_key, Me.TripleDES_iv)
                Dim TripleDES_decrypted_bytes As Byte() = Me.Transform(TripleDES_byte_text, TripleDES_crypto_transform)
                Return (utf8.GetString(TripleDES_decrypted_bytes))
            Case Type.DES
                Dim DES_byte_text As Byte() = Convert.FromBase64String(text)
                Dim DES_crypto_transform As ICryptoTransform = DES.CreateDecryptor(Me.DES_key, Me.DES_iv)
                Dim DES_decrypted_bytes As Byte() = Me.Transform(DES_byte_text, DES_crypto_transform)
                Return (utf8.GetString(DES_decrypted_bytes))
            Case Type.Rijndael
                Dim RijndaelIV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}
                Dim Rijndael As New RijndaelManaged
                Dim RijndaelText As String = String.Empty
                Dim RijndaelMemStream As System.IO.MemoryStream
                Dim RijndaelDecrypted() As Byte
                Dim RijndaelCText() As Byte
                Dim RijndaelCrStream As CryptoStream
                Dim RijndaelKey() As Byte
                RijndaelCText = Convert.FromBase64String(text)

                Dim Rijndaelbuflen As Integer = Rijndael_key.Length

                If Rijndaelbuflen >= 32 Then
                    Rijndael_key = Strings.Left(Rijndael_key, 32)
                Else 'pad password to 32 characters
                    Dim Pad As Integer = 32 - Rijndaelbuflen
                    Dim strFill As String = StrDup(Pad, "X")
                    Rijndael_key = Rijndael_key & strFill
                End If

                RijndaelKey = System.Text.Encoding.ASCII.GetBytes(Rijndael_key.ToCharArray)
                ' ReDim takes the upper bound, so the buffer holds one byte more than the
                ' ciphertext. Padded plaintext is never longer than its ciphertext, and the bytes
                ' left unfilled stay zero.
                ReDim RijndaelDecrypted(RijndaelCText.Length)
                RijndaelMemStream = New System.IO.MemoryStream(RijndaelCText)
                Try
                    RijndaelCrStream = New CryptoStream(RijndaelMemStream, Rijndael.CreateDecryptor(RijndaelKey, RijndaelIV), CryptoStreamMode.Read)
                    RijndaelCrStream.Read(RijndaelDecrypted, 0, RijndaelDecrypted.Length)
                    If Not RijndaelCrStream.HasFlushedFinalBlock Then RijndaelCrStream.FlushFinalBlock()
                    RijndaelMemStream.Close()
                    RijndaelCrStream.Close()
                Catch ex As System.Exception
                    Throw New System.Exception(ex.Message, ex)
                End Try
                ' The zero bytes at the end of the buffer decode to null characters; stripping
                ' them leaves only the plaintext.
                Return StripNullCharacters(utf8.GetString(RijndaelDecrypted))
            Case Else
                Return Nothing
        End Select

    End Function
    ''' <summary>
    ''' Shared by the TripleDES and DES branches of both methods. The transform passed in decides
    ''' whether the bytes are encrypted or decrypted; the streams only carry them.
    ''' </summary>
    Private Function Transform(ByVal input() As Byte, ByVal CryptoTransform As ICryptoTransform) As Byte()
        ' create the necessary streams
        Dim memStream As MemoryStream = New MemoryStream
        Dim cryptStream As CryptoStream = New CryptoStream(memStream, CryptoTransform, Security.Cryptography.CryptoStreamMode.Write)
        ' transform the bytes as requested
        cryptStream.Write(input, 0, input.Length)
        ' Writes the final, padded block into the memory stream; without this call that block
        ' would be missing.
        cryptStream.FlushFinalBlock()
        ' Read the memory stream and convert it back into byte array
        memStream.Position = 0
        ' A VB array declaration gives the upper bound, so Length - 1 makes the array exactly as
        ' long as the stream.
        Dim result(CType(memStream.Length - 1, System.Int32)) As Byte
        memStream.Read(result, 0, result.Length)
        ' close and release the streams
        memStream.Close()
        cryptStream.Close()
        ' hand back the encrypted buffer
        Return result
    End Function
    ''' <summary>
    ''' Removes every null character using 1-based InStr. Example with "a", null, null, "b": a null
    ''' is found at 2 and cut, the second null slides into position 2, the next search finds and
    ''' cuts it, then no more are found and "ab" is returned.
    ''' </summary>
    Private Shared Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        Dim intPosition As Integer
        Dim strStringWithOutNulls As String

        intPosition = 1
        strStringWithOutNulls = vstrStringWithNulls

        Do While intPosition > 0
            ' The search restarts at the same position because cutting a character moves the next
            ' one into its place.
            intPosition = InStr(intPosition, strStringWithOutNulls, vbNullChar)

            If intPosition > 0 Then
                strStringWithOutNulls = Left$(strStringWithOutNulls, intPosition - 1) & _
                                            Right$(strStringWithOutNulls, Len(strStringWithOutNulls) - intPosition)
            End If

            ' When the removed null was the last character, the position is now past the end, so
            ' the loop stops without searching again.
            If intPosition > strStringWithOutNulls.Length Then
                Exit Do
            End If
        Loop

        Return strStringWithOutNulls
    End Function
End Class

End Namespace
