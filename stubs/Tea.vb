' Stand-in for the Tea and XTea classes that Form1 calls in ICSharpCode.SharpZipLib, where no
' SharpZipLib version has them: the TEA and XTEA block ciphers over 8-byte blocks, with a
' 128-bit key made from the password's MD5 hash. A text is encrypted as its UTF-8 bytes,
' padded to whole blocks (the last byte tells how many were added), and returned as Base64.
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.ICSharpCode.SharpZipLib
    Public Class Tea
        Protected Const Delta As Long = &H9E3779B9L
        Protected Const Mask As Long = &HFFFFFFFFL

        Public Function EncryptString(ByVal data As String, ByVal key As String) As String
            Dim plain() As Byte = Encoding.UTF8.GetBytes(data)
            Dim padding As Integer = 8 - plain.Length Mod 8
            Dim buffer(plain.Length + padding - 1) As Byte
            Array.Copy(plain, buffer, plain.Length)
            For i As Integer = plain.Length To buffer.Length - 1
                buffer(i) = CByte(padding)
            Next
            Crypt(buffer, key, True)
            Return Convert.ToBase64String(buffer)
        End Function

        Public Function Decrypt(ByVal data As String, ByVal key As String) As String
            Dim buffer() As Byte = Convert.FromBase64String(data)
            Crypt(buffer, key, False)
            Dim padding As Integer = buffer(buffer.Length - 1)
            If padding < 1 Or padding > 8 Then Throw New CryptographicException("Wrong password")
            Return Encoding.UTF8.GetString(buffer, 0, buffer.Length - padding)
        End Function

        Private Sub Crypt(ByVal buffer() As Byte, ByVal key As String, ByVal encrypt As Boolean)
            Dim hash() As Byte = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(key))
            Dim k(3) As Long
            For i As Integer = 0 To 3
                k(i) = BitConverter.ToUInt32(hash, i * 4)
            Next
            Dim v(1) As Long
            For offset As Integer = 0 To buffer.Length - 8 Step 8
                v(0) = BitConverter.ToUInt32(buffer, offset)
                v(1) = BitConverter.ToUInt32(buffer, offset + 4)
                If encrypt Then EncipherBlock(v, k) Else DecipherBlock(v, k)
                BitConverter.GetBytes(CUInt(v(0))).CopyTo(buffer, offset)
                BitConverter.GetBytes(CUInt(v(1))).CopyTo(buffer, offset + 4)
            Next
        End Sub

        ' 32 cycles of TEA on the two halves of a block; every value is kept to 32 bits.
        Protected Overridable Sub EncipherBlock(ByVal v() As Long, ByVal k() As Long)
            Dim sum As Long = 0
            For i As Integer = 1 To 32
                sum = (sum + Delta) And Mask
                v(0) = (v(0) + ((((v(1) << 4) + k(0)) Xor (v(1) + sum) Xor ((v(1) >> 5) + k(1))) And Mask)) And Mask
                v(1) = (v(1) + ((((v(0) << 4) + k(2)) Xor (v(0) + sum) Xor ((v(0) >> 5) + k(3))) And Mask)) And Mask
            Next
        End Sub

        Protected Overridable Sub DecipherBlock(ByVal v() As Long, ByVal k() As Long)
            Dim sum As Long = (Delta * 32) And Mask
            For i As Integer = 1 To 32
                v(1) = (v(1) - ((((v(0) << 4) + k(2)) Xor (v(0) + sum) Xor ((v(0) >> 5) + k(3))) And Mask)) And Mask
                v(0) = (v(0) - ((((v(1) << 4) + k(0)) Xor (v(1) + sum) Xor ((v(1) >> 5) + k(1))) And Mask)) And Mask
                sum = (sum - Delta) And Mask
            Next
        End Sub
    End Class

    Public Class XTea
        Inherits Tea

        ' 32 cycles of XTEA, whose key schedule takes the key word by the running sum.
        Protected Overrides Sub EncipherBlock(ByVal v() As Long, ByVal k() As Long)
            Dim sum As Long = 0
            For i As Integer = 1 To 32
                v(0) = (v(0) + (((((v(1) << 4) Xor (v(1) >> 5)) + v(1)) Xor (sum + k(sum And 3))) And Mask)) And Mask
                sum = (sum + Delta) And Mask
                v(1) = (v(1) + (((((v(0) << 4) Xor (v(0) >> 5)) + v(0)) Xor (sum + k((sum >> 11) And 3))) And Mask)) And Mask
            Next
        End Sub

        Protected Overrides Sub DecipherBlock(ByVal v() As Long, ByVal k() As Long)
            Dim sum As Long = (Delta * 32) And Mask
            For i As Integer = 1 To 32
                v(1) = (v(1) - (((((v(0) << 4) Xor (v(0) >> 5)) + v(0)) Xor (sum + k((sum >> 11) And 3))) And Mask)) And Mask
                sum = (sum - Delta) And Mask
                v(0) = (v(0) - (((((v(1) << 4) Xor (v(1) >> 5)) + v(1)) Xor (sum + k(sum And 3))) And Mask)) And Mask
            Next
        End Sub
    End Class
End Namespace
