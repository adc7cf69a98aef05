' Reads a resource stream with a four-byte header, then DES-decrypts and Deflate-inflates the rest
' as the header asks, and returns the bytes. The first header byte, bit-inverted, selects the
' steps: bit &H2 decrypts, bit &H8 inflates, and with neither the remaining bytes are returned as
' read. Output goes into two shared MemoryStream caches. Decompress therefore runs the work under
' a lock on objLock, and runs it unlocked only if taking the lock raises HostProtectionException.
Imports Platinum
Imports System.IO
Imports System.Security.Cryptography

Namespace Global.A
    ''' <summary>
    ''' For decryption and decompression of resource streams
    ''' </summary>
    Friend Class ResourceDecompressor
        ''' <summary>
        ''' Runs once before first use and is the only place the ReadOnly shared fields can be set.
        ''' The capacity sentinels MaxValue and MinValue are what DecompressCore compares against to
        ''' mean no known size.
        ''' </summary>
        Shared Sub New()
            'Streams that are used n times across calls
            stmDecryptCache = Nothing
            stmDecompressCache = Nothing
            intDecryptCapacity = Int32.MaxValue
            intDecompressCapacity = Int32.MinValue
            stmDecryptCache = New IO.MemoryStream(0)
            stmDecompressCache = New IO.MemoryStream(0)

            objLock = New Object
        End Sub

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns the text of FullName before the first comma, so "Alpha, Culture=neutral" gives
        ''' "Alpha"; a name with no comma comes back whole.
        ''' </summary>
        Private Shared Function GetAssemblyName(ByVal objAssembly As [Reflection].Assembly) As String
            Dim strA As String = objAssembly.FullName
            Dim intResult As Int32 = strA.IndexOf(","c)
            If intResult >= 0 Then strA = strA.Substring(0, intResult)
            Return strA
        End Function

        Private Shared Function GetPublicKeyToken(ByVal objAssembly As [Reflection].Assembly) As Byte()
            Try
                Dim strIn As String = objAssembly.FullName
                ' Only this casing and all-lowercase are found; any other casing gives Nothing.
                Dim intIndex As Int32 = strIn.IndexOf("PublicKeyToken=")
                If intIndex < 0 Then
                    intIndex = strIn.IndexOf("publickeytoken=")
                End If
                If intIndex < 0 Then Return Nothing
                ' Skips the 15 characters of "PublicKeyToken=" so intIndex points at the value.
                intIndex += 15

                ' An unsigned assembly shows "null" here, so no token is returned.
                If strIn(intIndex) = "n"c OrElse strIn(intIndex) = "N"c Then Return Nothing

                ' A token is 16 hex digits; a shorter tail makes Substring throw, and the Catch
                ' returns Nothing.
                Dim strKey As String = strIn.Substring(intIndex, 16)

                Dim lngTokenValue As Int64 = Int64.Parse(strKey, Globalization.NumberStyles.HexNumber)

                Dim buffPublicKeyToken As Byte() = BitConverter.GetBytes(lngTokenValue)

                ' convert little-endian to big-endian
                Array.Reverse(buffPublicKeyToken)

                Return buffPublicKeyToken

            Catch
            End Try

            Return Nothing
        End Function

        ''' <summary>
        ''' The lock covers the whole call because every call resets and refills the same two
        ''' caches.
        ''' </summary>
        Friend Shared Function DecompressSynchronized(ByVal stmInput As [IO].Stream) As Byte()
            SyncLock objLock
                Return DecompressCore(97L, stmInput)
            End SyncLock
        End Function

        Friend Shared Function Decompress(ByVal lngVersion As Long, ByVal stmInput As [IO].Stream) As Byte()
            Try
                Return DecompressSynchronized(stmInput)
            Catch ex As System.Security.HostProtectionException
                Return DecompressCore(97L, stmInput)
            End Try
        End Function


        Friend Shared Function DecompressCore(ByVal lngVersion As Long, ByVal stmInput As [IO].Stream) As Byte()

            Dim stmResult As System.IO.Stream = stmInput
            Dim stmCmp As IO.MemoryStream = Nothing

            Dim intCdVersion As UInt16 = stmInput.ReadByte()

            ' Not flips all 16 bits, but only low bits are tested: a header byte &HF5 becomes
            ' &HFF0A, which sets &H2 and &H8, so the data is decrypted and then inflated.
            intCdVersion = Not (intCdVersion)

            Dim i As Integer
            For i = 1 To 4 - 1
                Dim intB As Integer = stmInput.ReadByte()
            Next

            If (intCdVersion And &H2) <> 0 Then
                ' Decrypting the data
                Dim objDESCsp As New DESCryptoServiceProvider()

                ' After the header come an 8-byte IV and an 8-byte key, the sizes DES requires.
                Dim rgbIV As Byte() = New Byte(7) {}
                stmInput.Read(rgbIV, 0, 8)
                objDESCsp.IV = rgbIV

                Dim rgbKey As Byte() = New Byte(7) {}

                Dim intRead As Int32 = stmInput.Read(rgbKey, 0, 8)

                Dim b As Boolean = True
                For Each by As Byte In rgbKey
                    If by <> 0 Then b = False : Exit For
                Next

                ' A key field of eight zero bytes is replaced by the executing assembly's
                ' eight-byte public key token.
                If b Then rgbKey = GetPublicKeyToken(System.Reflection.Assembly.GetExecutingAssembly())

                objDESCsp.Key = rgbKey

                ' We will cache the MemoryStream between calls
                If stmDecryptCache Is Nothing Then
                    If intDecryptCapacity = Int32.MaxValue Then
                        ' Don't know the exact capacity: try to set a reasonable value
                        stmDecryptCache.Capacity = stmInput.Length
                    Else
                        ' Capacity is known
                        stmDecryptCache.Capacity = intDecryptCapacity
                    End If
                End If
                stmDecryptCache.Position = 0

                Dim objDecryptor As System.Security.Cryptography.ICryptoTransform = objDESCsp.CreateDecryptor
                Dim intBlockSize As Int32 = objDecryptor.InputBlockSize
                Dim intOutSize As Int32 = objDecryptor.OutputBlockSize

                Dim bytData(intOutSize - 1) As Byte

                Dim bytTmp(intBlockSize - 1) As Byte


                ' Every block but the last goes through TransformBlock, which may hold data back,
                ' so only the returned count is written. With 8-byte blocks and 24 bytes left, two
                ' blocks are transformed and the loop stops when the position plus 8 equals the
                ' length.
                Dim lngPosition As Int32 = stmInput.Position

                'Decrypt with no padding (padding is processed by the last block)
                Do While lngPosition + intBlockSize < stmInput.Length
                    Dim intRead2 As Int32 = stmInput.Read(bytTmp, 0, intBlockSize)

                    Dim intDecryptBytes As Int32 = objDecryptor.TransformBlock(bytTmp, 0, intBlockSize, bytData, 0)

                    stmDecryptCache.Write(bytData, 0, intDecryptBytes)
                    lngPosition += intBlockSize
                Loop

                Dim intRead3 As Int32 = stmInput.Read(bytTmp, 0, CType(stmInput.Length - lngPosition, Int32))

                ' The last block goes through TransformFinalBlock, which flushes held-back data
                ' and removes the padding.
                Dim bytFinal As Byte() = objDecryptor.TransformFinalBlock(bytTmp, 0, CType(stmInput.Length - lngPosition, Int32))
                stmDecryptCache.Write(bytFinal, 0, bytFinal.Length)

                ' The rewound decrypted cache feeds the inflate step, or is returned as is when
                ' bit &H8 is clear.
                stmCmp = stmDecryptCache
                stmCmp.Position = 0
                stmResult = stmCmp

            End If

            If (intCdVersion And &H8) <> 0 Then
                Try
                    If stmDecompressCache Is Nothing Then
                        If intDecompressCapacity = Int32.MinValue Then
                            ' Don't know the exact capacity: try to set a reasonable value
                            stmDecompressCache.Capacity = CType(stmResult.Length, Int32) * 2
                        Else
                            ' Capacity is known
                            stmDecompressCache.Capacity = intDecompressCapacity
                        End If
                    End If
                    stmDecompressCache.Position = 0

                    Dim cmpZInputStream As New System.IO.Compression.DeflateStream(stmResult, System.IO.Compression.CompressionMode.Decompress)


                    Dim intBuffLength As Int32 = 1000
                    Dim bytBuffer As Byte() = New Byte(intBuffLength - 1) {}

                    Dim intBytesRead As Int32
                    Do
                        ' Reads in 1000-byte chunks and stops after the first chunk shorter than
                        ' that.
                        intBytesRead = cmpZInputStream.Read(bytBuffer, 0, intBuffLength)
                        If intBytesRead > 0 Then stmDecompressCache.Write(bytBuffer, 0, intBytesRead)
                    Loop While intBytesRead >= intBuffLength

                    ' Reached only if inflation throws nothing; an exception is swallowed, and
                    ' stmCmp keeps the decrypted stream or Nothing.
                    stmCmp = stmDecompressCache
                Catch
                End Try
            End If

            If stmCmp IsNot Nothing Then Return stmCmp.ToArray()

            ' The stream is not encrypted & not compressed
            Dim byt(CType(stmInput.Length - stmInput.Position, Int32) - 1) As Byte
            ' With neither step, the bytes after the header are returned, so a 100-byte stream
            ' gives 96 bytes.
            Dim intRead4 As Int32 = stmInput.Read(byt, 0, byt.Length)

            Return byt
        End Function

#Region "Fields"
        Private Shared ReadOnly objLock As Object
        Private Shared ReadOnly intDecryptCapacity As Int32
        Private Shared ReadOnly intDecompressCapacity As Int32

        Private Shared ReadOnly stmDecryptCache As IO.MemoryStream
        Private Shared ReadOnly stmDecompressCache As IO.MemoryStream
        Private Shared ReadOnly bytVersion As Byte
#End Region
    End Class


End Namespace
