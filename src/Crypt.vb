''' <summary>
''' Encrypts a string into a file and decrypts it back with Triple DES, using one key and IV fixed
''' at construction. The constructor stores the ASCII bytes of both strings on a provider. Each
''' public method hands them to a private helper that builds its own encryptor or decryptor, so a
''' file reads back only with the same two strings. Inside the helpers, cryptographic and access
''' errors go to the debug output instead of being raised.
''' </summary>
Public Class Crypt
    Private ReadOnly tDES As New System.Security.Cryptography.TripleDESCryptoServiceProvider
    Public Sub cryptTextFile(ByVal Datei As String, ByVal daten As String)
        EncryptTextToFile(daten, Datei, tDES.Key, tDES.IV)
    End Sub
    Public Function decryptTextFile(Datei As String) As String
        Return DecryptTextFromFile(Datei, tDES.Key, tDES.IV)
    End Function
    Private Sub EncryptTextToFile(ByVal Data As String, ByVal FileName As String, ByVal Key() As Byte, ByVal IV() As Byte)
        Try
            ' Erstelle einen StreamWriter, um zu einer Datei zu schreiben
            Dim fStream As IO.FileStream = IO.File.Open(FileName, IO.FileMode.OpenOrCreate)
            ' Data flows from the writer through the encryptor into the file. The writer closes
            ' first so the final padded block reaches the file before the file closes.
            Dim cStream As New Security.Cryptography.CryptoStream(fStream, New System.Security.Cryptography.TripleDESCryptoServiceProvider().CreateEncryptor(Key, IV), Security.Cryptography.CryptoStreamMode.Write)
            Dim sWriter As New IO.StreamWriter(cStream)
            ' Schreibe alle Zeilen im Text zur Datei
            sWriter.WriteLine(Data)
            ' Schließe die Datei
            sWriter.Close()
            cStream.Close()
            fStream.Close()
        Catch exp As Security.Cryptography.CryptographicException
            System.Diagnostics.Debug.WriteLine("A Cryptographic error occurred: {0}", exp.Message)
        Catch exp2 As UnauthorizedAccessException
            System.Diagnostics.Debug.WriteLine("A file error occurred: {0}", exp2.Message)
        End Try

    End Sub
    Private Function DecryptTextFromFile(ByVal FileName As String, ByVal Key() As Byte, ByVal IV() As Byte) As String
        Dim sDecrData As String
        Try
            ' Erstelle einen StreamReader, um von einer Datei zu lesen
            Using fStream As IO.FileStream = IO.File.Open(FileName, IO.FileMode.OpenOrCreate, IO.FileAccess.Read, IO.FileShare.Read)
                Using cStream As New Security.Cryptography.CryptoStream(fStream, New System.Security.Cryptography.TripleDESCryptoServiceProvider().CreateDecryptor(Key, IV), Security.Cryptography.CryptoStreamMode.Read)
                    Using sReader As New IO.StreamReader(cStream)
                        ' Lese alle Zeilen in der Datei und gebe den Text zurück
                        Dim Text As String = ""
                        ' Lines are joined without separators, so the newline added by WriteLine
                        ' and any inner line breaks are lost from the result.
                        Do Until sReader.EndOfStream
                            Text = Text + sReader.ReadLine
                        Loop
                        Return Text
                    End Using
                End Using
            End Using
        Catch exp As Security.Cryptography.CryptographicException
            System.Diagnostics.Debug.WriteLine("A Cryptographic error occurred: {0}", exp.Message)
            ' Nothing marks a caught failure to the caller. Other exceptions, such as a missing
            ' directory, are not caught and reach the caller.
            sDecrData = Nothing
        Catch exp2 As UnauthorizedAccessException
            System.Diagnostics.Debug.WriteLine("A file error occurred: {0}", exp2.Message)
            sDecrData = Nothing
        End Try
        Return sDecrData
    End Function
    Public Sub New(ByVal sPassword As String, ByVal sInitialisierungvektor As String)
        With tDES
            ' ASCII yields one byte per character, so the password must be 16 or 24 characters
            ' long and the vector 8. Other lengths make these setters throw.
            .Key = System.Text.Encoding.ASCII.GetBytes(sPassword)
            .IV = System.Text.Encoding.ASCII.GetBytes(sInitialisierungvektor)
        End With
    End Sub
End Class
