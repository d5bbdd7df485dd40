Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO
Imports System.Security.Cryptography

Module Module1

    Public FormModified As Integer
    Public SelectTCol As Integer
    Public SelectTRow As Integer
    Public selectTTableId As Integer

    Public bmodel As Boolean

    Public ApplicationStartupPath As String = ""

    Public Sub CheckNCreateFolder(ByVal strFileName As String)
        If InStr(strFileName, ".") > 0 AndAlso InStrRev(strFileName, "\") > 0 Then
            strFileName = Mid(strFileName, 1, InStrRev(strFileName, "\") - 1)
            If Not Directory.Exists(strFileName) Then
                Directory.CreateDirectory(strFileName)
            End If
        End If
    End Sub

    Public Sub ExtractOtherData(ByVal filepath As String)

        If filepath.ToLower().Contains(".htm") Then
            filepath = filepath.ToLower().Replace(".htm", ".cmp")

        End If
        Dim RealIV() As Byte
        Dim RealKey() As Byte
        Dim CS As CryptoStream
        Dim iData As Integer
        Try
            Dim StrPrivateKey As String = "YOUR_PRIVATE_KEY"
            Dim StrPassword As String = ""
            Dim DecryptedStream As MemoryStream
            Dim Encrypt_Algo As RijndaelManaged

            Dim MyMemoryStream As MemoryStream = Module1.UnZipFiles((filepath.Substring(0, filepath.LastIndexOf("\")) & ".Zip"), filepath.Substring(0, filepath.LastIndexOf("\")), filepath.Trim().Substring(filepath.LastIndexOf("\") + 1, filepath.Length - (filepath.LastIndexOf("\") + 1)), StrPassword, False)

            Encrypt_Algo = New RijndaelManaged()

            'call the functions to create and return a key and IV
            RealKey = CreateKey(StrPrivateKey)
            RealIV = CreateIV(StrPrivateKey)

            CS = New CryptoStream(MyMemoryStream, Encrypt_Algo.CreateDecryptor(RealKey, RealIV), CryptoStreamMode.Read)
            DecryptedStream = New MemoryStream()

            'read in the decrypted data and store it in the memory stream
            While ((InlineAssignHelper(iData, CS.ReadByte())) <> -1)
                DecryptedStream.WriteByte(CType(iData, Byte))
            End While

            ' close the stream
            CS.Close()
            MyMemoryStream.Close()
            If (System.IO.File.Exists(filepath.ToLower().Replace(".cmp", ".htm"))) Then
                System.IO.File.SetAttributes(filepath.ToLower().Replace(".cmp", ".htm"), IO.FileAttributes.Normal)
                System.IO.File.Delete(filepath.ToLower().Replace(".cmp", ".htm"))
            End If
            If (System.IO.File.Exists(filepath)) Then
                System.IO.File.SetAttributes(filepath, IO.FileAttributes.Normal)
                System.IO.File.Delete(filepath)
            End If
            Dim fs As New FileStream(filepath.ToLower().Replace(".tx", ".cmp"), FileMode.CreateNew) ' Create file stream 

            DecryptedStream.WriteTo(fs) ' Writes memory stream contents to the file stream '

            ' Close both streams 
            DecryptedStream.Close()
            fs.Close()

            DecompressFile(filepath, filepath.ToLower().Replace(".cmp", ".htm"))
            File.Delete(filepath)
        Catch ex As Exception
            ' A page already in place, shipped without a .Zip, is used as it is; else the page is missing.
            If Not File.Exists(filepath.ToLower().Replace(".cmp", ".htm")) Then MsgBox("Error extracting " & filepath.ToLower().Replace(".cmp", ".htm") & ": " & ex.Message)
        End Try
    End Sub

    'function to decompress the archive and write it out to a memory stream and return the stream
    Public Function decompressFileExt(ByVal MyStream As MemoryStream, ByVal inFile As String, ByVal outFile As String) As String

        Dim expandedData As String = ""
        'create the memory stream to store the compressed data
        Dim expandedStream As Stream = New MemoryStream

        ' create the output stream for the archive
        Dim strmReader As StreamReader
        If outFile = "xml" Then
            strmReader = New StreamReader(expandedStream, System.Text.Encoding.UTF8)
        Else
            strmReader = New StreamReader(expandedStream, System.Text.Encoding.Default)
        End If
        Dim vOutput As zlib.ZOutputStream = New zlib.ZOutputStream(expandedStream)

        Try
            ' extract the zip stream into the output stream 
            CopyStream(MyStream, vOutput)

            expandedStream.Position = 0

            expandedData = strmReader.ReadToEnd()
            decompressFileExt = expandedData
        Catch ex As Exception
            Throw ex
        Finally
            vOutput.Close()
        End Try

    End Function

    Public Sub CopyStream(ByVal input As MemoryStream, ByVal output As Stream)
        Dim count As Integer

        ' create the buffer used to add to the stream
        Dim data(1999) As Byte

        Dim bufferStream As New zlib.ZStream()

        bufferStream.inflateInit()


        input.Position = 0
        Do While (InlineAssignHelper(count, input.Read(data, 0, 2000)) > 0)
            'write to the output stream 
            Try
                output.Write(data, 0, count)
            Catch ex As Exception
                bufferStream.inflateEnd()
                bufferStream.inflateInit()
                Throw
            End Try
        Loop

        ' flush the output stream
        output.Flush()


    End Sub

    Public Sub DecompressFile(ByVal inFileDecom As String, ByVal outFileDecom As String)
        inFileDecom = inFileDecom.ToLower().Replace(".htm", ".cmp")

        If inFileDecom.ToLower().Contains(".cmp") Then
            Dim outputFolder As String = String.Empty
            outputFolder = outFileDecom.Substring(0, outFileDecom.LastIndexOf("\"c))
            If Not Directory.Exists(outputFolder) Then
                Directory.CreateDirectory(outputFolder)
            End If
            Dim destinationFile As New FileStream(outFileDecom, FileMode.Create) 'for the destination file

            Dim vOutput As New zlib.ZOutputStream(destinationFile)

            Dim Infile As New FileStream(inFileDecom, FileMode.Open) 'for the source file to copy

            Try
                'copy infile stream to outfile
                CopyStream(Infile, vOutput, inFileDecom)
            Catch ex As Exception
            Finally
                'close the streams
                destinationFile.Close()
                Infile.Close()
            End Try
        Else
            Dim outputFolder As String = String.Empty

            outputFolder = outFileDecom.Substring(0, outFileDecom.LastIndexOf("\"c))
            If Not Directory.Exists(outputFolder) Then
                Directory.CreateDirectory(outputFolder)
            End If
            File.Copy(inFileDecom, outFileDecom, True)
        End If
    End Sub

    Public Sub CopyStream(ByVal input As Stream, ByVal output As Stream, ByVal inFileName As String)
        ' create the buffer used to read in from the input stream
        Dim data(999) As Byte
        Dim count As Integer
        Try
            'read from the input stream and write to the output until no bytes are returned
            Do While (InlineAssignHelper(count, input.Read(data, 0, 1000)) > 0)
                ' write to the output stream 
                output.Write(data, 0, count)
            Loop
            ' flush to the output stream
            output.Flush()
            ' close the output stream
            output.Dispose()
        Catch ex As Exception
            Dim data1() As Byte = New Byte(499) {}
            Dim count1 As Integer
            Try
                While ((InlineAssignHelper(count1, input.Read(data1, 0, 500))) > 0)
                    output.Write(data1, 0, count1)
                End While
                output.Flush()
            Catch e1 As Exception
            End Try
        End Try
    End Sub

#Region "CreateKey Function"
    Private Function CreateKey(ByVal strPassword As String) As Byte()
        'convert the password string into a character array
        Dim chrData() As Char = strPassword.ToCharArray
        ' create a byte array to hold the password characters 
        Dim bData(chrData.GetUpperBound(0)) As Byte
        Dim MaxLength As Integer
        Dim ValidKey As Byte()
        Dim tempKey As Byte()
        Dim KeyLength As Integer

        MaxLength = chrData.GetUpperBound(0)

        'loop through the characters and copy to the byte array
        For ctr As Integer = 0 To MaxLength
            bData(ctr) = Convert.ToByte(Convert.ToInt32(chrData(ctr)))
        Next

        'create a Hash object from the System.Security.Cryptography namespace
        Dim SHA512 As New Security.Cryptography.SHA512Managed
        'call the ComputeHash function, passing in the password bytes
        'the ComputeHash function will hash the password
        tempKey = SHA512.ComputeHash(bData)

        'The Advanced Encryption Standard (AES) Rijndael algorithm in the .NET Framework requires a key size of 
        'either 128, 192 or 256 bits. ComputeHash always returns a 512 bit hash. We take the first 32 bytes ( 256 bits )

        'Redim the tempbyte array to 32 bytes ( 256 bits )
        ReDim ValidKey(31)

        'loop around and build the valid key byte array
        For KeyLength = 0 To 31
            ValidKey(KeyLength) = tempKey(KeyLength)
        Next

        'return the key
        Return ValidKey
    End Function
#End Region

#Region "CreateIV Function"
    Private Function CreateIV(ByVal strPassword As String) As Byte()
        'convert the password string into a character array
        Dim chrData() As Char = strPassword.ToCharArray
        ' create a byte array to hold the password characters 
        Dim bData(chrData.GetUpperBound(0)) As Byte
        Dim MaxLength As Integer
        Dim ValidIV As Byte()
        Dim tempKey As Byte()
        Dim IVLength As Integer

        MaxLength = chrData.GetUpperBound(0)

        'loop through the characters and copy to the byte array
        For ctr As Integer = 0 To MaxLength
            bData(ctr) = Convert.ToByte(Convert.ToInt32(chrData(ctr)))
        Next

        'create a Hash object from the System.Security.Cryptography namespace
        Dim SHA512 As New Security.Cryptography.SHA512Managed
        'call the ComputeHash function, passing in the password bytes
        'the ComputeHash function will hash the password
        tempKey = SHA512.ComputeHash(bData)

        'The IV size must be 128 bits, take 16 bytes ( 128 bits ) from the hash, starting at byte 32, for the IV

        'Redim the tempbyte array to 16 bytes ( 128 bits )
        ReDim ValidIV(15)

        'loop around and build the valid IV byte array
        For IVLength = 32 To 47
            ValidIV(IVLength - 32) = tempKey(IVLength)
        Next

        'return the IV
        Return ValidIV
    End Function
#End Region

    Public Function UnZipFiles(ByVal zipPathAndFile As String, ByVal outputFolder As String, ByVal strFileToUnzip As String, ByVal password As String, ByVal deleteZipFile As Boolean) As MemoryStream
        Dim s As ZipInputStream
        Dim theEntry As ZipEntry
        Dim MyMemoryStream As New MemoryStream()

        '    create a ZipInputStream to read the bytes from the zip file 
        s = New ZipInputStream(System.IO.File.OpenRead(zipPathAndFile))

        ' if the password is assigned set the password to decrypt the file 
        If ((Not password Is Nothing) AndAlso (password <> String.Empty)) Then
            s.Password = password
        End If

        ' *	loop through each file in the archive 
        Do While ((InlineAssignHelper(theEntry, s.GetNextEntry())) IsNot Nothing)
            If theEntry.Name.ToUpper() = strFileToUnzip.ToUpper().Replace(".HTM", ".CMP") Then
                Dim fileName As String = Path.GetFileName(theEntry.Name)

                ' *	extract the matching file 
                If (fileName <> String.Empty) AndAlso (theEntry.Name.IndexOf(".ini") < 0) Then
                    Dim fullPath As String = outputFolder & "\" & theEntry.Name

                    fullPath = fullPath.Replace("\ ", "\")
                    Dim fullDirPath As String = Path.GetDirectoryName(fullPath)

                    If Not Directory.Exists(fullDirPath) Then
                        Directory.CreateDirectory(fullDirPath)
                    End If

                    ' *	in buffer the compressed data from the zip to the out stream 
                    Dim size As Integer = 2048
                    Dim data(2047) As Byte
                    Do
                        size = s.Read(data, 0, data.Length)
                        If size > 0 Then
                            MyMemoryStream.Write(data, 0, size)
                        Else
                            Exit Do
                        End If
                    Loop
                    MyMemoryStream.Position = 0
                End If
                s.Close()
                Exit Do
            End If

        Loop
        s.Close()
        Return MyMemoryStream
    End Function

    Private Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return value
    End Function
End Module
