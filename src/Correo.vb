Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encodes the settings, company RIF and old passwords: AES with the program's fixed key, random IV
''' in front, the whole in Base64 (plain ASCII, no quote or backslash).
''' </summary>
Public Class Correo
    Private Shared ReadOnly Clave As Byte() = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes("Gym.Correo.Cadenas.v1"))

    Public Function EncriptarCadena(ByVal cadena As String) As String
        If String.IsNullOrEmpty(cadena) Then Return ""
        Using aes As Aes = Aes.Create()
            aes.Key = Clave
            aes.GenerateIV()
            Dim datos As Byte() = Encoding.UTF8.GetBytes(cadena)
            Dim cifra As Byte() = aes.CreateEncryptor().TransformFinalBlock(datos, 0, datos.Length)
            Dim todo(aes.IV.Length + cifra.Length - 1) As Byte
            aes.IV.CopyTo(todo, 0)
            cifra.CopyTo(todo, aes.IV.Length)
            Return Convert.ToBase64String(todo)
        End Using
    End Function

    ''' <summary>Returns "" when the text is empty or was not made by EncriptarCadena.</summary>
    Public Function DesEncriptarCadena(ByVal cadena As String) As String
        If String.IsNullOrEmpty(cadena) Then Return ""
        Try
            Dim todo As Byte() = Convert.FromBase64String(cadena.Trim)
            If todo.Length < 32 Then Return ""
            Using aes As Aes = Aes.Create()
                aes.Key = Clave
                Dim iv(15) As Byte
                Array.Copy(todo, iv, 16)
                aes.IV = iv
                Dim datos As Byte() = aes.CreateDecryptor().TransformFinalBlock(todo, 16, todo.Length - 16)
                Return Encoding.UTF8.GetString(datos)
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>Drops control characters and broken surrogates so the text encodes cleanly as UTF-8.</summary>
    Public Function CleanStringForUTF8(ByVal cadena As String) As String
        If cadena Is Nothing Then Return ""
        Dim sb As New StringBuilder
        For i As Integer = 0 To cadena.Length - 1
            Dim c As Char = cadena(i)
            If Char.IsHighSurrogate(c) AndAlso i + 1 < cadena.Length AndAlso Char.IsLowSurrogate(cadena(i + 1)) Then
                sb.Append(c).Append(cadena(i + 1))
                i += 1
            ElseIf Not Char.IsControl(c) AndAlso Not Char.IsSurrogate(c) Then
                sb.Append(c)
            End If
        Next
        Return sb.ToString.Normalize(NormalizationForm.FormC).Trim
    End Function
End Class
