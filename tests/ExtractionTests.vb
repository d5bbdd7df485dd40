Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Zip.Compression
Imports TX_Text_Control_Words

Public Class ExtractionTests
    ''' <summary>
    ''' One temporary folder per run, made by the shared constructor; the tests write into it and
    ''' none removes it.
    ''' </summary>
    Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "extraction" & Environment.TickCount)

    Shared Function Zlib(ByVal Text As String) As Byte()
        Dim Packer As New Deflater()
        Dim Input = Encoding.UTF8.GetBytes(Text)
        ' VB's upper bound makes this Input.Length + 65 bytes, enough room for zlib's header and
        ' checksum around a short text.
        Dim Output(Input.Length + 64) As Byte
        Packer.SetInput(Input)
        Packer.Finish()
        ' Cuts the array to the count Deflate wrote, e.g. 30 bytes leaves indexes 0 to 29.
        ReDim Preserve Output(Packer.Deflate(Output) - 1)
        Return Output
    End Function

    ' A zip holding Name, an HTML text packed with zlib and encrypted as the access points ship it.
    Shared Sub WriteZip(ByVal ZipFile As String, ByVal Name As String, ByVal Html As String)
        Dim Hash = SHA512.Create().ComputeHash(Encoding.ASCII.GetBytes("YOUR_PRIVATE_KEY"))
        ' Key and IV come from one SHA-512 hash: bytes 0 to 31 are the 256-bit key, bytes 32 to 47
        ' the IV.
        Dim Cipher = Rijndael.Create().CreateEncryptor(Hash.Take(32).ToArray(), Hash.Skip(32).Take(16).ToArray())
        Dim Packed = Zlib(Html)
        Dim Entries As New ZipOutputStream(File.Create(ZipFile))
        ' An empty readme.txt entry comes first, so the reader must find the entry by name rather
        ' than take the first.
        Entries.PutNextEntry(New ZipEntry("readme.txt"))
        Entries.PutNextEntry(New ZipEntry(Name))
        ' Packed first, then encrypted, so reading decrypts and then inflates.
        Dim Encrypted = Cipher.TransformFinalBlock(Packed, 0, Packed.Length)
        Entries.Write(Encrypted, 0, Encrypted.Length)
        Entries.Close()
    End Sub

    <Fact>
    Sub ExtractOtherDataWritesTheDecryptedPage()
        WriteZip(Path.Combine(Folder, "notes.Zip"), "ap1.cmp", "<html>Action point 1</html>")
        ' The Windows-style path ...\notes\AP1.htm must be served from notes.Zip beside the
        ' folder, its entry ap1.cmp matched without regard to case.
        ExtractOtherData(Folder.Replace("/", "\") & "\notes\AP1.htm")
        Assert.Equal("<html>Action point 1</html>", File.ReadAllText(Path.Combine(Folder, "notes", "ap1.htm")))
        ' The .cmp taken from the zip is not left behind.
        Assert.False(File.Exists(Path.Combine(Folder, "notes", "ap1.cmp")))
    End Sub

    <Fact>
    Sub ExtractOtherDataLeavesAPlainPageAlone()
        Directory.CreateDirectory(Path.Combine(Folder, "plain"))
        File.WriteAllText(Path.Combine(Folder, "plain", "gn.htm"), "<p>plain</p>")
        ' An existing page is left as it is, with no zip needed.
        ExtractOtherData(Folder.Replace("/", "\") & "\plain\gn.htm")
        Assert.Equal("<p>plain</p>", File.ReadAllText(Path.Combine(Folder, "plain", "gn.htm")))
    End Sub

    <Fact>
    Sub ExtractOtherDataSaysWhenNoPageCouldBeHad()
        Dim Told = False
        Answer("OK", Sub() Told = True)
        ' Neither the page nor nozip.Zip exists, so a message box must come up; Answer clicks its
        ' OK.
        ExtractOtherData(Folder.Replace("/", "\") & "\nozip\gn.htm")
        Assert.True(Told)
    End Sub

    <Fact>
    Sub DecompressFileExtReturnsTheText()
        ' The rupee sign needs several UTF-8 bytes, so the text must be decoded as UTF-8 to match.
        Assert.Equal("<Form>26Q ₹</Form>", decompressFileExt(New MemoryStream(Zlib("<Form>26Q ₹</Form>")), "", "xml"))
    End Sub

    <Fact>
    Sub DecompressFileCopiesAFileThatIsNotCmp()
        Dim Source = Path.Combine(Folder, "source.txt")
        File.WriteAllText(Source, "as it is")
        ' A source not named .cmp is copied as it is, and the missing copies folder is made on the
        ' way.
        DecompressFile(Source, Folder.Replace("/", "\") & "\copies\copy.txt")
        Assert.Equal("as it is", File.ReadAllText(Path.Combine(Folder, "copies", "copy.txt")))
    End Sub

    <Fact>
    Sub UnZipFilesReturnsTheNamedEntry()
        Dim ZipFile = Path.Combine(Folder, "several.Zip")
        Dim Entries As New ZipOutputStream(File.Create(ZipFile))
        For Each Name In {"one.cmp", "two.cmp", "three.cmp"}
            Entries.PutNextEntry(New ZipEntry(Name))
            Entries.Write(Encoding.ASCII.GetBytes(Name), 0, Name.Length)
        Next
        Entries.Close()
        ' Asking for two.htm must return the content of the two.cmp entry, not the first or last
        ' one.
        Dim Entry = UnZipFiles(ZipFile, Folder, "two.htm", "", False)
        Assert.Equal("two.cmp", New StreamReader(Entry).ReadToEnd())
    End Sub

    <Fact>
    Sub CheckNCreateFolderCreatesTheFolderOfAFile()
        ' The last part is taken as a file name, so only its folder is made.
        CheckNCreateFolder(Folder.Replace("/", "\") & "\made\file.htm")
        Assert.True(Directory.Exists(Path.Combine(Folder, "made")))
    End Sub

    <Fact>
    Sub ActionPointWindowDeletesItsFileOnceShown()
        Dim Page = Path.Combine(Folder, "shown.htm")
        File.WriteAllText(Page, "<p>once</p>")
        ' The shared path is set before the window is made; DoEvents lets its showing run before
        ' the check.
        frmActionPoint.sURLActionPoint = Page
        Dim Window As New frmActionPoint
        Window.Show()
        Application.DoEvents()
        Assert.False(File.Exists(Page))
        Window.Dispose()
    End Sub

    ''' <summary>
    ''' Makes Folder before any test writes into it.
    ''' </summary>
    Shared Sub New()
        Directory.CreateDirectory(Folder)
    End Sub
End Class
