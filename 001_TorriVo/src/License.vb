Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The licence check that DORVANEXBrowser.verify asks: a key is good for one application name and
''' one user.
''' </summary>
Public Class License

    ''' <summary>
    ''' The key must follow the mask: each "&amp;" of the mask is one character of the alphabet,
    ''' every other mask character stands in the key as it is. Of the alphabet characters, the
    ''' first half is the key's serial and the second half must be the check that the application
    ''' name, the user and the serial give (SHA-256, each byte taken into the alphabet).
    ''' </summary>
    Public Function IsGoodKey(ByVal AppName As String, ByVal UserName As String, ByVal Key As String, ByVal Mask As String, ByVal Alphabet As String) As Boolean
        If String.IsNullOrEmpty(AppName) Or String.IsNullOrEmpty(UserName) Or String.IsNullOrEmpty(Key) Or String.IsNullOrEmpty(Mask) Or String.IsNullOrEmpty(Alphabet) Then
            Return False
        End If

        Key = Key.Trim
        ' An alphabet of capitals takes the key as typed in either case.
        If Alphabet = Alphabet.ToUpper Then Key = Key.ToUpper
        If Key.Length <> Mask.Length Then Return False

        Dim keyChars As New StringBuilder
        For i As Integer = 0 To Mask.Length - 1
            If Mask(i) = "&"c Then
                If Alphabet.IndexOf(Key(i)) < 0 Then Return False
                keyChars.Append(Key(i))
            ElseIf Key(i) <> Mask(i) Then
                Return False
            End If
        Next

        Dim checkLength As Integer = keyChars.Length \ 2
        If checkLength = 0 Then Return False
        Dim serial As String = keyChars.ToString(0, keyChars.Length - checkLength)
        Dim check As String = keyChars.ToString(keyChars.Length - checkLength, checkLength)

        Return check = CheckOf(AppName, UserName, serial, checkLength, Alphabet)
    End Function

    Private Function CheckOf(ByVal AppName As String, ByVal UserName As String, ByVal Serial As String, ByVal Length As Integer, ByVal Alphabet As String) As String
        Dim digest As Byte()
        Using sha As SHA256 = SHA256.Create()
            digest = sha.ComputeHash(Encoding.UTF8.GetBytes(AppName.Trim.ToUpper & "|" & UserName.Trim.ToUpper & "|" & Serial))
        End Using
        Dim check As New StringBuilder
        For i As Integer = 0 To Length - 1
            check.Append(Alphabet(digest(i Mod digest.Length) Mod Alphabet.Length))
        Next
        Return check.ToString
    End Function

End Class
