Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text

Public Class MXCrypto
	Implements IDisposable

	Private ReadOnly TripleDes As New TripleDESCryptoServiceProvider

	Public Sub New(Key As String)
		' Initialize the crypto provider.
		TripleDes.Key = TruncateHash(Key, TripleDes.KeySize \ 8)
		TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		TripleDes.Dispose()
	End Sub

	Private Shared Function TruncateHash(ByVal Key As String, ByVal Length As Integer) As Byte()

		Dim KeyByte As Byte()
		Using SHA1 As New SHA1CryptoServiceProvider

			' Hash the key.
			KeyByte = Encoding.Unicode.GetBytes(Key)
			KeyByte = SHA1.ComputeHash(KeyByte)

			' Truncate or pad the hash.
			ReDim Preserve KeyByte(Length - 1)
			Return KeyByte
		End Using

	End Function

	Public Function EncryptData(PlainText As String) As String
		' Convert the plaintext string to a byte array. 
		Dim PlainByte As Byte()

		If PlainText = "" Then
			Return ""
		End If
		PlainByte = Encoding.Unicode.GetBytes(PlainText)

		' Open a memory stream to hold the encrypted data.
		Dim msEncrypt = New MemoryStream()

		' Open a CryptoStream.
		Dim EncStream As New CryptoStream(msEncrypt, TripleDes.CreateEncryptor(),
			CryptoStreamMode.Write)

		' Encrypt the data.
		EncStream.Write(PlainByte, 0, PlainByte.Length)
		EncStream.FlushFinalBlock()

		' Return the encrypted data in string form.
		Return Convert.ToBase64String(msEncrypt.ToArray)

	End Function

	Public Function DecryptData(EncryptedText As String) As String
		' Convert the ciphertext string to a byte array. 
		Dim EncryptedByte As Byte()

		If EncryptedText = "" Then
			Return ""
		End If
		EncryptedByte = Convert.FromBase64String(EncryptedText)

		' Open a memory stream to hold the decrypted data.
		Dim msDecrypt = New MemoryStream()

		' Open a CryptoStream.
		Dim DecStream As New CryptoStream(msDecrypt, TripleDes.CreateDecryptor(),
			CryptoStreamMode.Write)

		' Decrypt the data.
		DecStream.Write(EncryptedByte, 0, EncryptedByte.Length)
		DecStream.FlushFinalBlock()

		' Return decrypted data in string form.
		Return Encoding.Unicode.GetString(msDecrypt.ToArray)

	End Function

End Class
