''' <summary>
''' Derives a short digit string from text, or from a username joined to a password, once at
''' construction, and GetHash returns it; the digits come from an MD5 digest of the text's UTF-16
''' bytes, summed as running totals and then thinned.
''' </summary>
Friend Class Checksum

    Private hash As String

    Friend Sub New(Username As String, Password As String)
        ' Joined with no separator, so "ab" with "c" hashes the same as "a" with "bc".
        hash = ComputeHash(Username & Password)
    End Sub
    Friend Sub New(Plaintext As String)
        hash = ComputeHash(Plaintext)
    End Sub
    Private Function ComputeHash(Plaintext As String) As String
        Dim sbText As New System.Text.StringBuilder
        Dim iTotal As Long
        Dim iOne As Integer
        Dim sHex As String
        Dim sHex2 As String
        Dim bytes As Byte()
        Dim UE As New System.Text.UnicodeEncoding
        Dim MD5 As Security.Cryptography.MD5CryptoServiceProvider
        Dim RND As Random
        sHex = Nothing
        sHex2 = Nothing
        iTotal = 0
        sbText = New System.Text.StringBuilder
        UE = New System.Text.UnicodeEncoding
        MD5 = New Security.Cryptography.MD5CryptoServiceProvider()
        RND = New Random
        bytes = MD5.ComputeHash(UE.GetBytes(Plaintext))
        For iOne = 0 To bytes.Length - 1
            sHex = bytes(iOne).ToString()
            ' b Xor (b Mod 2) clears an odd byte's lowest bit; bytes 7 then 200 add 6 then 200,
            ' appending "6" then "206".
            iTotal = iTotal + (Convert.ToInt32(sHex) Xor (bytes(iOne) Mod 2))
            sbText.Append(iTotal.ToString())
        Next
        ' Keeps characters 0, 3, 6 and so on of the joined totals, so "6206" yields "66".
        For iOne = 0 To sbText.ToString.Length - 1 Step 3
            sHex2 = sHex2 & sbText(iOne).ToString()
        Next
        sbText = Nothing
        Return sHex2
    End Function
    Friend Function GetHash() As String
        Return hash
    End Function
End Class
