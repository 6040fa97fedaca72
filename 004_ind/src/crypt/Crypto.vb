Namespace crypt
''' <summary>
''' Every method uses the one key and IV that the constructor derives from the password, so another
''' instance built with the same password can decrypt what this one encrypts. The matching pairs are
''' EncryptData2 with DecryptData2, and enCryptData with DecryptData. Byte arrays and files from
''' enCryptBytes or enCryptFile go back through DecryptDataAsByte, deCryptFile or
''' deCryptFileAsStream. All but EncryptOrDecryptFile hold the whole input in memory.
''' </summary>
Public Class Crypto
    ''' <summary>
    ''' Encrypt and Decrypt share the values of ActionEncrypt and ActionDecrypt, so either name
    ''' matches the same Case in EncryptOrDecryptFile; ActionChoose has no branch of its own there.
    ''' </summary>
    Enum CryptoActionEnum As Integer
        ActionEncrypt = 1
        ActionDecrypt = 2
        ActionChoose = 3
        Encrypt = 1
        Decrypt = 2
    End Enum

    ''' <summary>
    ''' Ordered so that a larger value means a stronger password; CheckStrength never returns more
    ''' than VeryStrong.
    ''' </summary>
    Enum PasswordScore
        Blank = 0 ' None
        VeryWeak = 1 ' Very Dangerous
        Weak = 2 ' Dangerous
        Medium = 3 ' Average
        GOOD = 4 ' Strong
        Strong = 5 ' Really Strong
        VeryStrong = 6 ' Bank Vault
    End Enum

    ''' <summary>
    ''' Built once in the constructor and used only by EncryptData2 and DecryptData2; every other
    ''' method creates a fresh transform from key and IV on each call.
    ''' </summary>
    Private crpEnc As System.Security.Cryptography.ICryptoTransform
    Private crpDec As System.Security.Cryptography.ICryptoTransform
    ''' <summary>
    ''' RedimBytes sizes both to 16 bytes.
    ''' </summary>
    Private key(), IV() As Byte


    ''' <summary>
    ''' Only key and IV are ever set, so the RijndaelManaged defaults (128-bit block, CBC mode,
    ''' PKCS7 padding) hold for every transform this class creates.
    ''' </summary>
    Private rijndael As System.Security.Cryptography.RijndaelManaged
    Sub New(password As String)
        rijndael = New System.Security.Cryptography.RijndaelManaged
        ' A Nothing or empty password is rejected before any key is derived, so every constructed
        ' instance has key and IV filled from real password bytes.
        If password Is Nothing OrElse password = "" Then
            Throw (New Exception(lang.CoreLang.Crypto_PwdEmptyException))
        Else
            RedimBytes(password)
            crpEnc = rijndael.CreateEncryptor(key, IV)
            crpDec = rijndael.CreateDecryptor(key, IV)

        End If
    End Sub
    ''' <summary>
    ''' The password is written with StreamWriter's default UTF-8 encoding, without a byte-order
    ''' mark. The first 16 bytes become the key and the next 16 the IV. For a 20-byte password,
    ''' bytes 0–15 fill the key and bytes 16–19 the start of the IV; the rest stays as ReDim left
    ''' it. Bytes past 32 are never read, so passwords that share their first 32 bytes give
    ''' identical key and IV.
    ''' </summary>
    Private Sub RedimBytes(password As String)
        Dim memstream As New IO.MemoryStream
        Dim streamwriter As New System.IO.StreamWriter(memstream)
        ReDim key(15), IV(15)
        streamwriter.Write(password)
        ' Without Flush the bytes could still sit in the writer's buffer and memstream would read
        ' nothing; Position is reset because writing left it at the end.
        streamwriter.Flush()
        memstream.Position = 0
        memstream.Read(key, 0, key.Length)
        memstream.Read(IV, 0, IV.Length)
        memstream.Close()
        streamwriter.Close()
    End Sub

    ''' <summary>
    ''' Output is the Base64 of the encrypted UTF-8 text, with no line break added, unlike
    ''' enCryptData.
    ''' </summary>
    Public Function EncryptData2(inp As String) As String
        Dim byteoutput As Byte()
        Dim memstream As New System.IO.MemoryStream
        Dim cryptstream As New System.Security.Cryptography.CryptoStream(memstream, crpEnc, System.Security.Cryptography.CryptoStreamMode.Write)
        Dim streamwriter As New System.IO.StreamWriter(cryptstream)
        streamwriter.Write(inp)
        streamwriter.Flush()
        ' FlushFinalBlock writes the padded last block; ToArray must follow it, or the result
        ' lacks that block and cannot be decrypted.
        cryptstream.FlushFinalBlock()
        byteoutput = memstream.ToArray()
        streamwriter.Close()
        cryptstream.Close()
        memstream.Close()
        Return Convert.ToBase64String(byteoutput)
    End Function

    Public Function DecryptData2(inp As String) As String
        Dim outputvalues As Byte() = Convert.FromBase64String(inp)
        Dim memstream As New System.IO.MemoryStream(outputvalues)
        Dim cryptstream As New System.Security.Cryptography.CryptoStream(memstream, crpDec, System.Security.Cryptography.CryptoStreamMode.Read)
        ' A VB bound of n gives n+1 elements, and the plaintext is never longer than the
        ' ciphertext because padding is removed. "hello" encrypts to 16 bytes, giving a 17-byte
        ' buffer of which 5 bytes are filled.
        Dim outputbyte(outputvalues.Length) As Byte
        Dim countbytes As Integer = cryptstream.Read(outputbyte, 0, outputbyte.Length)
        cryptstream.Close()
        memstream.Close()
        ' Only countbytes bytes are decoded, so the unused zero tail of the buffer never reaches
        ' the string.
        Return System.Text.Encoding.UTF8.GetString(outputbyte, 0, countbytes)
    End Function

    ''' <summary>
    ''' Encyrpt a string and return the results as a base 64 string
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Function enCryptData(ByVal string2Encrypt As String) As String
        Dim bytesIn As Byte()

        Dim crpt As System.Security.Cryptography.ICryptoTransform = rijndael.CreateEncryptor(key, IV)
        Dim memStream As New System.IO.MemoryStream
        Dim StreamCrpt As New System.Security.Cryptography.CryptoStream(memStream, crpt, System.Security.Cryptography.CryptoStreamMode.Write)
        Dim StreamWr As New System.IO.StreamWriter(StreamCrpt)
        ' WriteLine appends Environment.NewLine to the plaintext; DecryptData(Byte()) takes that
        ' line break off again.
        StreamWr.WriteLine(string2Encrypt)
        ' Closing the writer also closes the CryptoStream, which writes the final block; ToArray
        ' still returns the data after memStream has been closed.
        StreamWr.Close()
        StreamCrpt.Close()
        'With the encrypted data in the memStream we now need to convert it to a byte[]
        bytesIn = memStream.ToArray
        memStream.Close()

        'Finally, convert our encrypted data in bytes to a printable/usable string
        Return Convert.ToBase64String(bytesIn)
    End Function


    ''' <summary>
    ''' Nothing or empty input gives an empty string instead of an exception; text that is not valid
    ''' Base64 makes Convert throw a FormatException.
    ''' </summary>
    Public Function DecryptData(ByVal string2Decrypt As String) As String
        'convert input string to a byte() and use the byte() overload of DecryptData()
        If string2Decrypt Is Nothing Then Return ""
        If string2Decrypt.Length = 0 Then Return ""

        Return DecryptData(Convert.FromBase64String(string2Decrypt))
    End Function
    ''' <summary>
    ''' Use Rijndael to decrypt a byte array.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Function DecryptData(ByVal cipherTextBytes As Byte()) As String
        Dim ms As New System.IO.MemoryStream(cipherTextBytes)
        Dim crpt As System.Security.Cryptography.ICryptoTransform = rijndael.CreateDecryptor(key, IV)
        Dim cs As New System.Security.Cryptography.CryptoStream(ms, crpt, System.Security.Cryptography.CryptoStreamMode.Read)
        'Our decrypted string result is less than encrypted, so the size is the wrong size of bytes, we need to 
        'stream in to a string. System.IO comes in handy here.
        Dim reader As New System.IO.StreamReader(cs)
        ' StreamReader decodes as UTF-8 by default and reads until the CryptoStream reports the
        ' end of the decrypted data.
        Dim outputString As String = reader.ReadToEnd
        reader.Close()
        cs.Close()
        ms.Close()
        ' Only the line break that enCryptData's WriteLine adds is taken off.
        If outputString.EndsWith(vbCrLf) Then Return outputString.Remove(outputString.Length - 2)
        ' Only one break is removed, so text that itself ended in a line break keeps it: "a" &
        ' vbCrLf is stored with two breaks and comes back with one.
        If outputString.EndsWith(vbLf) Then Return outputString.Remove(outputString.Length - 1)
        Return outputString
    End Function

    ''' <summary>
    ''' Returns the raw decrypted bytes, with no text decoding and no line-break handling, so it
    ''' inverts enCryptBytes exactly.
    ''' </summary>
    Public Function DecryptDataAsByte(cipherBytes As Byte()) As Byte()
        Dim output As Byte()
        Using memstreamo As New System.IO.MemoryStream
            Dim decrypto As System.Security.Cryptography.ICryptoTransform = rijndael.CreateDecryptor(key, IV)
            Using decstream As New System.Security.Cryptography.CryptoStream(memstreamo, decrypto, System.Security.Cryptography.CryptoStreamMode.Write)
                decstream.Write(cipherBytes, 0, cipherBytes.Length)
                ' FlushFinalBlock checks and strips the padding; a wrong password or damaged data
                ' usually raises a CryptographicException here. The output is taken before the
                ' streams close.
                decstream.FlushFinalBlock()
                output = memstreamo.ToArray
                memstreamo.Close()
                decstream.Close()
            End Using
        End Using
        Return output
    End Function

    ''' <summary>
    ''' Without an output name, the result goes to the input path plus ".indecrypt". FileMode.Create
    ''' replaces any existing file of that name.
    ''' </summary>
    Public Sub enCryptFile(InputfileFullName As String, Optional OutputFullFilename As String = "")
        If OutputFullFilename = "" Then
            OutputFullFilename = InputfileFullName & ".indecrypt"
        End If

        Using originalFileStream As New IO.FileStream(InputfileFullName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim crpt As System.Security.Cryptography.ICryptoTransform
            crpt = rijndael.CreateEncryptor(key, IV)
            Using crpStream As New IO.FileStream(OutputFullFilename, IO.FileMode.Create, IO.FileAccess.Write)
                Using cryptoStream As New System.Security.Cryptography.CryptoStream(crpStream, crpt, System.Security.Cryptography.CryptoStreamMode.Write)
                    ' A bound of Length - 1 gives exactly Length elements; an empty file gives an
                    ' empty array, and its ciphertext is one 16-byte padding block.
                    Dim bytes(originalFileStream.Length - 1) As Byte
                    originalFileStream.Read(bytes, 0, bytes.Length)
                    cryptoStream.Write(bytes, 0, bytes.Length)
                    ' Closing the CryptoStream writes the final padded block while the file stream
                    ' under it is still open.
                    cryptoStream.Close()
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' BytesToCypher is never reassigned, despite ByRef. The output grows to the next multiple of
    ''' 16 above the input length: 10 bytes become 16, and 16 bytes become 32.
    ''' </summary>
    Public Function enCryptBytes(ByRef BytesToCypher As Byte()) As Byte()
        Dim output() As Byte

        'Using...End Using will the close and dispose methods be called on our streams as soon as the exit the using block.
        Dim crpt As System.Security.Cryptography.ICryptoTransform
        crpt = rijndael.CreateEncryptor(key, IV)
        Using memStream As New IO.MemoryStream
            Using cryptoStream As New System.Security.Cryptography.CryptoStream(memStream, crpt, System.Security.Cryptography.CryptoStreamMode.Write)
                cryptoStream.Write(BytesToCypher, 0, BytesToCypher.Length)
                cryptoStream.FlushFinalBlock()

                output = memStream.ToArray

                memStream.Close()
                cryptoStream.Close()
            End Using
        End Using
        Return output
    End Function

    ''' <summary>
    ''' The default name uses the same suffix as enCryptFile, so "a.txt.indecrypt" decrypted without
    ''' an output name is written to "a.txt.indecrypt.indecrypt".
    ''' </summary>
    Public Sub deCryptFile(InputfileFullName As String, Optional OutputFullFilename As String = "")
        If OutputFullFilename = "" Then
            OutputFullFilename = InputfileFullName & ".indecrypt"
        End If
        Using originalFileStream As New IO.FileStream(InputfileFullName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim crpt As System.Security.Cryptography.ICryptoTransform = rijndael.CreateDecryptor(key, IV)
            Using crpStream As New IO.FileStream(OutputFullFilename, IO.FileMode.Create, IO.FileAccess.Write)
                Using cryptoStream As New System.Security.Cryptography.CryptoStream(crpStream, crpt, System.Security.Cryptography.CryptoStreamMode.Write)
                    Dim bytes(originalFileStream.Length - 1) As Byte
                    originalFileStream.Read(bytes, 0, bytes.Length)
                    cryptoStream.Write(bytes, 0, bytes.Length)
                    cryptoStream.Close()
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Decrypts the whole file into memory and returns the bytes; nothing is written to disk.
    ''' </summary>
    Public Function deCryptFileAsStream(InputfileFullName As String) As Byte()

        Dim output() As Byte
        Using originalFileStream As New IO.FileStream(InputfileFullName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim bytesIn(originalFileStream.Length - 1) As Byte
            originalFileStream.Read(bytesIn, 0, bytesIn.Length)

            Dim memStreamo As New IO.MemoryStream
            Dim decrypto As System.Security.Cryptography.ICryptoTransform = rijndael.CreateDecryptor(key, IV)
            Using decstream As New System.Security.Cryptography.CryptoStream(memStreamo, decrypto, System.Security.Cryptography.CryptoStreamMode.Write)
                decstream.Write(bytesIn, 0, bytesIn.Length)
                decstream.FlushFinalBlock()
                output = memStreamo.ToArray
                memStreamo.Close()
                decstream.Close()
            End Using
        End Using
        Return output
    End Function


    ''' <summary>
    ''' Streams the input through the cipher in 4096-byte reads, then deletes the input file on
    ''' success. When input and output paths match, it writes a temporary file and renames it to the
    ''' input's name afterwards. On failure the output file is deleted and the error is replaced by
    ''' a localized exception; a failed decryption also raises the password-incorrect event.
    ''' </summary>
    Public Sub EncryptOrDecryptFile(ByVal strInputFile As String, _
     ByVal strOutputFile As String, _
     ByVal Direction As CryptoActionEnum)

        Dim fsInput As System.IO.FileStream = Nothing
        Dim fsEncrypted As System.IO.FileStream = Nothing

        Try

            Const bufferLen As Integer = 4096

            Dim bytesRead As Integer

            Dim filelen As Long
            Dim bytesProcessed As Long

            Dim rij As System.Security.Cryptography.RijndaelManaged
            Dim encStream As System.Security.Cryptography.CryptoStream

            Dim _renameOutputFileAfter As Boolean = False
            ' Writing to the file being read would destroy it, so the output goes to a sibling
            ' path: "doc.txt" is written as "doc.txt." plus fileCryptExtension plus "temp".
            If strInputFile = strOutputFile Then
                strOutputFile = strOutputFile & "." & ind.cte.AppConst.fileCryptExtension & "temp"
                _renameOutputFileAfter = True
            End If

            fsInput = New System.IO.FileStream(strInputFile, IO.FileMode.Open, IO.FileAccess.Read)
            ' OpenOrCreate followed by SetLength(0) truncates any existing output, so no old bytes
            ' remain past the new end.
            fsEncrypted = New System.IO.FileStream(strOutputFile, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
            fsEncrypted.SetLength(0)

            ' The bound of 4096 gives 4097 elements, but each Read asks for at most 4096 bytes.
            Dim buffer(bufferLen) As Byte

            'get file length and initilize variabels
            bytesProcessed = 0
            filelen = fsInput.Length

            encStream = Nothing
            ' The new RijndaelManaged has the same defaults and is given the same key and IV, so
            ' its files match those of enCryptFile and deCryptFile for the same password.
            rij = New System.Security.Cryptography.RijndaelManaged

            'determine if we're encrypting or decrypting 
            Select Case Direction
                Case CryptoActionEnum.ActionEncrypt
                    encStream = New System.Security.Cryptography.CryptoStream(fsEncrypted, _
                        rij.CreateEncryptor(key, IV), System.Security.Cryptography.CryptoStreamMode.Write)
                Case CryptoActionEnum.ActionDecrypt
                    encStream = New System.Security.Cryptography.CryptoStream(fsEncrypted, _
                        rij.CreateDecryptor(key, IV), System.Security.Cryptography.CryptoStreamMode.Write)
                Case Else

            End Select

            'read from the input file, then write to the encrypted or decrypted output file
            While bytesProcessed < filelen
                bytesRead = fsInput.Read(buffer, 0, bufferLen)
                encStream.Write(buffer, 0, bytesRead)
                bytesProcessed = bytesProcessed + bytesRead
            End While

            ' Closing encStream writes the final block when encrypting, or checks the padding when
            ' decrypting. This must happen before the input is deleted or the temporary file
            ' renamed.
            encStream.Close()
            fsInput.Close()
            fsEncrypted.Close()

            If Direction = CryptoActionEnum.ActionEncrypt Then
                Try
                    Dim deleteableFile As New System.IO.FileInfo(strInputFile)

                    deleteableFile.Delete()

                Catch ex1 As IO.IOException
                    ' Both throws here are still inside the outer Try. FileInUseException reaches
                    ' its own Catch clause below, while ex2 falls to the final generic Catch and
                    ' is replaced by the cannot-encrypt exception.
                    Throw (New exceptions.FileInUseException(lang.CoreLang.Crypto_OutputFileInUseByAnotherProcessException, ex1))
                Catch ex2 As Exception
                    Throw ex2
                End Try
                If _renameOutputFileAfter Then
                    ' RenameFile takes a bare file name; the temporary file already sits in the
                    ' input's folder because its path is the input path plus a suffix.
                    My.Computer.FileSystem.RenameFile(strOutputFile, IO.Path.GetFileName(strInputFile))
                End If
            End If

            If Direction = CryptoActionEnum.ActionDecrypt Then
                Dim toDelete As New System.IO.FileInfo(strInputFile)
                ' The name is kept for the rename, which needs only the file name without its
                ' folder.
                Dim fileNameInputFile As String = toDelete.Name
                toDelete.Delete()
                If _renameOutputFileAfter Then
                    My.Computer.FileSystem.RenameFile(strOutputFile, fileNameInputFile)
                End If
            End If

        Catch exio As Exception When Err.Number = 53
            Throw (New IO.FileNotFoundException(lang.CoreLang.Crypto_OutputFileNotFoundDuringEncriptionException))


        Catch exf As exceptions.FileInUseException
            If Direction = CryptoActionEnum.ActionEncrypt Then
                Throw exf
            End If
        Catch excCrp As System.Security.Cryptography.CryptographicException
            ' Both streams are closed first so the partly written output file can be deleted.
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsEncrypted IsNot Nothing Then fsEncrypted.Close()
            If Direction = CryptoActionEnum.ActionDecrypt Then

                Dim toDelete1 As New System.IO.FileInfo(strOutputFile)
                toDelete1.Delete()
                encrypter.AppEventsClass.raisePasswordIncorrectEvent()
                Throw (New exceptions.FileNotDecryptedException(lang.CoreLang.Crypto_EncryptOrDecryptFile_FileNotEncryptedException & vbCr & strInputFile))
            Else
                Dim toDelete1 As New System.IO.FileInfo(strOutputFile)
                toDelete1.Delete()
                Throw (New Exception(lang.CoreLang.Crypto_EncryptOrDecryptFile_FileCanNotEncryptedException))
            End If

        Catch exx As Exception

            ' Any other failure gets the same cleanup; when decrypting it is reported as a wrong
            ' password.
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsEncrypted IsNot Nothing Then fsEncrypted.Close()
            If Direction = CryptoActionEnum.ActionDecrypt Then

                Dim toDelete1 As New System.IO.FileInfo(strOutputFile)
                toDelete1.Delete()
                encrypter.AppEventsClass.raisePasswordIncorrectEvent()
                Throw (New Exception(lang.CoreLang.Crypto_PwdDecryptionException))
            Else
                Dim toDelete1 As New System.IO.FileInfo(strOutputFile)
                toDelete1.Delete()
                Throw (New Exception(lang.CoreLang.Crypto_EncryptOrDecryptFile_FileCanNotEncryptedException))
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Starts at 1 and adds a point for each test passed, with no password of 4 or more characters
    ''' scoring below Weak. The password must not be Nothing, since Length is read first.
    ''' </summary>
    Public Function CheckStrength(ByVal password As String) As PasswordScore
        Dim score As Integer = 1

        If password.Length < 1 Then
            Return PasswordScore.Blank
        ElseIf password.Length < 4 Then
            Return PasswordScore.VeryWeak
        End If

        If password.Length >= 5 Then
            score += 1
        End If
        If password.Length >= 10 Then
            score += 1
        End If
        ' \d and [0-9] both match an ASCII digit, so any digit adds two points.
        If System.Text.RegularExpressions.Regex.IsMatch(password, "\d+") Then
            score += 1
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(password, "[a-z]") Then
            score += 1
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(password, "[0-9]") Then
            score += 1
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(password, "[A-Z]") Then
            score += 1
        End If
        ' Commas inside the brackets are literal members of the set, so a comma matches both this
        ' set and the next and adds two points.
        If System.Text.RegularExpressions.Regex.IsMatch(password, "[.,!,@,#,$,%,^,&]") Then
            score += 1
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(password, "[*,?,_,~,\-,£,(,)]") Then
            score += 1
        End If

        ' "abc12" scores 1 + 1 (length 5) + 2 (digit) + 1 (lowercase) = 5, Strong. "Passw0rd!xyz"
        ' reaches 8 and is capped at VeryStrong.
        Return CType(Math.Min(score, PasswordScore.VeryStrong), PasswordScore)
    End Function
    ''' <summary>
    ''' Each required count is checked with Regex.Matches, and the first shortfall returns False.
    ''' With the defaults, "AB cd 12" passes: it has 8 characters, 2 capitals, 2 lowercase letters,
    ''' 2 digits and 2 spaces.
    ''' </summary>
    Public Shared Function ValidatePasswordQuality(ByVal pwd As String, _
    Optional ByVal minLength As Integer = 8, _
    Optional ByVal numUpper As Integer = 2, _
    Optional ByVal numLower As Integer = 2, _
    Optional ByVal numNumbers As Integer = 2, _
    Optional ByVal numSpecial As Integer = 2) As Boolean
        Dim upper As New System.Text.RegularExpressions.Regex("[A-Z]")
        Dim lower As New System.Text.RegularExpressions.Regex("[a-z]")
        Dim number As New System.Text.RegularExpressions.Regex("[0-9]")
        ' Anything but an ASCII letter or digit counts as special, spaces and accented letters
        ' included.
        Dim special As New System.Text.RegularExpressions.Regex("[^a-zA-Z0-9]")
        ' Len returns 0 for Nothing, so a Nothing password fails here whenever minLength is above
        ' 0.
        If Len(pwd) < minLength Then Return False
        If upper.Matches(pwd).Count < numUpper Then Return False
        If lower.Matches(pwd).Count < numLower Then Return False
        If number.Matches(pwd).Count < numNumbers Then Return False
        If special.Matches(pwd).Count < numSpecial Then Return False
        Return True
    End Function

End Class
End Namespace
