Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Friend NotInheritable Class RijndaelCipher
	Private pass_phrase As String
	Private salt_value As String
	Private hashalgorithm As String
	Private passworditerations As String
	Private initvector As String
	Private keysize As String

	Public Sub New()
	End Sub

#Region " PROPERTIES "
	Public Function FirstValue2() As String
		Return Me.pass_phrase
	End Function
	Public Sub FirstValue2(ByVal value As String)
		Me.pass_phrase = value
	End Sub

	Public Function SecondValue2() As String
		Return Me.salt_value
	End Function
	Public Sub SecondValue2(ByVal value As String)
		Me.salt_value = value
	End Sub

	Public Function ThirdValue2() As String
		Return Me.hashalgorithm
	End Function
	Public Sub ThirdValue2(ByVal value As String)
		Me.hashalgorithm = value
	End Sub

	Public Function FourthValue2() As String
		Return Me.passworditerations
	End Function
	Public Sub FourthValue2(ByVal value As String)
		Me.passworditerations = value
	End Sub

	Public Function FifthValue2() As String
		Return Me.initvector
	End Function
	Public Sub FifthValue2(ByVal value As String)
		Me.initvector = value
	End Sub

	Public Function SixthValue2() As String
		Return Me.keysize
	End Function
	Public Sub SixthValue2(ByVal value As String)
		Me.keysize = value
	End Sub
#End Region

#Region " MAIN METHODS "
	Friend Function Decrypt(ByVal cipher_text As String, ByVal pass_phrase As String) As String
		Dim decrypted_value_byte As Byte()
		Dim sym_key As RijndaelManaged
		Dim cipher_text_bytes As Byte() = Convert.FromBase64String(cipher_text)
		Dim crypto_stream As CryptoStream
		Dim memory_stream As MemoryStream
		Dim key_bytes As Byte() = Encoding.ASCII.GetBytes(pass_phrase)

		sym_key = New RijndaelManaged()
		sym_key.Mode = CipherMode.ECB
		sym_key.Padding = PaddingMode.PKCS7

		Dim byte_count As Integer
		Dim decryptor As ICryptoTransform = sym_key.CreateDecryptor(key_bytes, Nothing)

		memory_stream = New MemoryStream(cipher_text_bytes)
		crypto_stream = New CryptoStream(memory_stream, decryptor, CryptoStreamMode.Read)
		ReDim decrypted_value_byte(cipher_text_bytes.Length - 1)
		byte_count = crypto_stream.Read(decrypted_value_byte, 0, decrypted_value_byte.Length)

		memory_stream.Close()
		crypto_stream.Close()

		Return Encoding.UTF8.GetString(decrypted_value_byte, 0, byte_count)
	End Function
	Public Function Encrypt(ByVal plain_text As String, ByVal pass_phrase As String) As String
		Dim utf8_encoder = New UTF8Encoding()
		Dim key_bytes As Byte() = utf8_encoder.GetBytes(pass_phrase)
		Dim rijndael_managed As New RijndaelManaged
		rijndael_managed.Key = key_bytes
		rijndael_managed.Mode = CipherMode.ECB
		rijndael_managed.Padding = PaddingMode.PKCS7
		Dim rijndael_transform As RijndaelManaged = rijndael_managed
		Dim text_bytes As Byte() = utf8_encoder.GetBytes(plain_text)
		rijndael_transform.CreateEncryptor()
		Dim encrypted_bytes() As Byte
		Try
			encrypted_bytes = rijndael_transform.CreateEncryptor().TransformFinalBlock(text_bytes, 0, text_bytes.Length)
		Finally
			rijndael_transform.Clear()
		End Try
		Return System.Convert.ToBase64String(encrypted_bytes)
	End Function
#End Region
End Class
