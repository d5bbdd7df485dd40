' Stand-in for the zlib library that Module1 calls, which no registry serves here.
' It hands the inflating to SharpZipLib's Inflater.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip.Compression

Namespace zlib

    ' Write-only: zlib data written to it is inflated into the given stream as it comes.
    Public Class ZOutputStream
        Inherits Stream

        Private Output As Stream
        Private Inflater As New Inflater()

        Public Sub New(ByVal Output As Stream)
            Me.Output = Output
        End Sub

        Public Overrides Sub Write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
            Dim Expanded(4095) As Byte
            Dim Size As Integer
            Inflater.SetInput(buffer, offset, count)
            Do
                Size = Inflater.Inflate(Expanded)
                Output.Write(Expanded, 0, Size)
            Loop While Size > 0
        End Sub

        Public Overrides Sub Flush()
            Output.Flush()
        End Sub

        Public Overrides Sub Close()
            Output.Close()
            MyBase.Close()
        End Sub

        Public Overrides ReadOnly Property CanRead() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property CanSeek() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property CanWrite() As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property Length() As Long
            Get
                Throw New NotSupportedException()
            End Get
        End Property

        Public Overrides Property Position() As Long
            Get
                Throw New NotSupportedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotSupportedException()
            End Set
        End Property

        Public Overrides Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
            Throw New NotSupportedException()
        End Function

        Public Overrides Function Seek(ByVal offset As Long, ByVal origin As SeekOrigin) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides Sub SetLength(ByVal value As Long)
            Throw New NotSupportedException()
        End Sub
    End Class

    Public Class ZStream
        Private Inflater As Inflater

        ''' <summary>
        ''' Only creates or drops an Inflater that nothing reads, and returns no status, unlike
        ''' zlib.NET's ZStream, whose inflateInit returns a status code and prepares the stream for
        ''' inflate calls.
        ''' </summary>
        Public Sub inflateInit()
            Inflater = New Inflater()
        End Sub

        Public Sub inflateEnd()
            Inflater = Nothing
        End Sub
    End Class
End Namespace
