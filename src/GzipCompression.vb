' Packs one or more files into a single archive and unpacks it again. Compress writes a header of
' three Int32 values: signature, format number and entry count. It then writes one entry per input
' file: its name, its original size, its compressed size and its GZip-compressed bytes. Decompress
' reads the same layout back in the same order. Both directions share the three private fields
' below as the format definition, so changing any of them makes existing archives unreadable.
Imports System.IO.Compression
Imports System.IO

Namespace SkinMaker
Class GzipCompression

    ''' <summary>
    ''' Written first as an Int32 and compared on read; a file whose first four bytes differ is
    ''' rejected before anything is extracted.
    ''' </summary>
    Private _KEYWORD_ As Integer = &H6E696B73
    Private _VERSION_ As Integer = &H100

    ''' <summary>
    ''' The header holds three Int32 values in bytes 0-11, and both sides seek here before the
    ''' entries. Bytes 12-31 are therefore a reserved gap, and the first entry always starts at byte
    ''' 32.
    ''' </summary>
    Private _OFFSET_ As Integer = 32

    ''' <summary>
    ''' Appended by Compress only when the archive name has no extension, e.g. "theme" becomes
    ''' "theme.skin" while "theme.dat" is kept as is.
    ''' </summary>
    Private _EXTENSION_ As String = ".skin"

    '''<summary>
    '''1つのファイルを圧縮
    '''</summary>
    '''<param name="fileName">出力するGzips用ファイル名</param>
    '''<param name="filePath">圧縮したいファイルを含むパス</param>
    '''<remarks>アーカイヴ名は任意。圧縮されるファイルは拡張子付きのファイル名。</remarks>
    Public Sub Compress(ByVal fileName As String, ByVal filePath As String)
        ' Wraps the single path in a one-element array so both overloads share one writer; the log
        ' string from the array overload is dropped.
        Dim filePaths(0) As String
        filePaths(0) = filePath

        Compress(fileName, filePaths)
    End Sub

    '''<summary>
    '''指定されたファイル群を圧縮
    '''</summary>
    '''<param name="fileName">出力するGzips用ファイル名を含むパス</param>
    '''<param name="filePaths">圧縮したいファイルへの絶対パス配列</param>
    '''<returns>圧縮されたファイルリスト</returns>
    '''<remarks></remarks>
    Public Function Compress(ByVal fileName As String, _
                             ByVal filePaths() As String) As String

        Dim cnt As Integer = filePaths.Length
        Dim allNames(cnt) As String
        Dim i As Integer

        Dim input As FileStream
        Dim origin As MemoryStream
        Dim filesize As Integer
        Dim output As FileStream
        Dim message As String = ""

        For i = 0 To cnt - 1
            ' Only the file name part is stored, because Decompress recreates every entry directly
            ' inside one target directory.
            allNames(i) = Path.GetFileName(filePaths(i))
        Next

        If Path.GetExtension(fileName) = "" Then
            fileName &= _EXTENSION_
        End If

        output = New FileStream(fileName, FileMode.Create)
        Dim binOutput As New BinaryWriter(output)
        binOutput.Write(_KEYWORD_) '識別シグネチャ
        binOutput.Write(_VERSION_)
        ' The count is written before any entry, and Decompress loops exactly this many times over
        ' the entries.
        binOutput.Write(cnt)

        ' Jumps to the reserved offset; the gap after the 12 header bytes is never written.
        binOutput.Seek(_OFFSET_, SeekOrigin.Begin)

        ' A file that fails to read still leaves the archive closed.
        Try
            For i = 0 To cnt - 1
                message &= "Count:" & i.ToString & vbCrLf
                message &= "FileName:" & allNames(i) & vbCrLf

                ' Each input is read whole into memory, and its size must fit in an Int32 because
                ' of CInt.
                input = New FileStream(filePaths(i), FileMode.Open)
                filesize = CInt(input.Length)
                Dim data(filesize) As Byte
                Dim bytes As Integer = input.Read(data, 0, filesize)
                input.Close()

                ' A short read abandons the archive: the writer is closed, the user is told, and
                ' Nothing is returned instead of the log.
                If bytes <> filesize Then
                    binOutput.Close()
                    output.Close()
                    MsgBox("読み込みに失敗しました")

                    Return Nothing
                End If

                origin = New MemoryStream(filesize)
                ' leaveOpen True keeps origin readable after the GZip stream closes. Closing the
                ' GZip stream flushes the last compressed block, so origin.Length is only read
                ' after Close.
                Dim gzip As New GZipStream(origin, CompressionMode.Compress, True)
                gzip.Write(data, 0, filesize)
                gzip.Close()

                ' Entry layout read back by Decompress: the name as BinaryWriter's length-prefixed
                ' string, the original size, the compressed size, then exactly that many
                ' compressed bytes.
                binOutput.Write(allNames(i))
                binOutput.Write(filesize)
                binOutput.Write(CInt(origin.Length))
                binOutput.Write(origin.ToArray)
                message &= "OriginalSize:" & filesize.ToString & vbCrLf
                message &= "CompressionSize:" & CInt(origin.Length).ToString & vbCrLf

                origin.Close()
            Next
        Finally
            binOutput.Close()
            output.Close()
        End Try

        ' Holds one block per file, e.g. "Count:0", "FileName:a.png", "OriginalSize:1024",
        ' "CompressionSize:600", each ending in CRLF.
        Return message
    End Function

    '''<summary>
    '''Gzipsファイル解凍
    '''</summary>
    '''<param name="gzipsFileName">解凍対象のArcファイル名</param>
    '''<remarks>カレントディレクトリに展開する</remarks>
    Public Sub Decompress(ByVal gzipsFileName As String)
        Dim path As String

        ' Extracts into whatever the process current directory is at the time of the call.
        path = System.IO.Directory.GetCurrentDirectory

        Decompress(gzipsFileName, path)
    End Sub

    '''<summary>
    '''Gzipsファイル解凍
    '''</summary>
    '''<param name="gzipsFileName">解凍対象のArcファイル名</param>
    '''<param name="path">解凍されるディレクトリ</param>
    ''' <remarks></remarks>
    Public Sub Decompress(ByVal gzipsFileName As String, ByVal path As String)
        Dim original As MemoryStream
        Dim filesize As Integer
        Dim entryName As String
        Dim input As FileStream
        Dim output As FileStream

        If Not File.Exists(gzipsFileName) Then
            MsgBox("指定の " & _EXTENSION_ & " ファイルは存在しません")

            Exit Sub
        End If

        Dim newPath As String
        ' A trailing backslash is dropped so one separator can be appended uniformly below, e.g.
        ' "C:\out\" becomes "C:\out".
        If path.EndsWith("\") Then
            newPath = path.Substring(0, path.Length - 1)
        Else
            newPath = path
        End If

        If Not System.IO.Directory.Exists(newPath) Then
            ' A missing path of three characters or fewer, such as a bare drive like "D:", is not
            ' created; the user is told and nothing is extracted.
            If newPath.Length > 3 Then
                System.IO.Directory.CreateDirectory(newPath)
            Else
                MsgBox("指定のディレクトリを作成できません")

                Exit Sub
            End If
        End If

        input = New FileStream(gzipsFileName, FileMode.Open)
        Dim bin As New BinaryReader(input)

        ' The signature is checked before any other field is read; on a mismatch both readers are
        ' closed and no file is written.
        Dim signature As Integer = bin.ReadInt32
        If signature <> _KEYWORD_ Then
            bin.Close()
            input.Close()
            MsgBox("指定のファイルは " & _EXTENSION_ & " ファイルではありません")

            Exit Sub
        End If

        Dim version As Integer = bin.ReadInt32
        Dim fileCount As Integer = bin.ReadInt32

        'バッファーとなるデータよけいな情報の読み飛ばし
        bin.BaseStream.Seek(_OFFSET_, SeekOrigin.Begin)
        Dim i, j, originalSize As Integer
        ' Resolved target directory with a trailing separator. Every entry path must start with it
        ' and be longer than it. Names that resolve elsewhere, such as "..\x.png", or to the
        ' directory itself are skipped.
        Dim entryBase As String = System.IO.Path.GetFullPath(newPath & "\")

        ' A truncated or corrupt archive still leaves both files closed.
        Try
            For i = 0 To fileCount - 1
                ' The stored name is joined to the target and normalised, collapsing any "." or
                ' ".." parts, before the containment check below.
                entryName = System.IO.Path.GetFullPath(newPath & "\" & bin.ReadString)
                originalSize = bin.ReadInt32
                filesize = bin.ReadInt32
                ' All three fields and the payload are consumed before the check. A skipped entry
                ' therefore still leaves the reader at the start of the next one.
                Dim data As Byte() = bin.ReadBytes(filesize)

                If entryName.Length <= entryBase.Length OrElse _
                   Not entryName.StartsWith(entryBase, StringComparison.OrdinalIgnoreCase) Then
                    Continue For
                End If

                original = New MemoryStream(data)
                output = New FileStream(entryName, FileMode.Create)
                Dim decompress As New GZipStream(original, CompressionMode.Decompress)
                ' Copies decompressed bytes one at a time until ReadByte reports end of stream
                ' with -1.
                Do
                    j = decompress.ReadByte
                    If j = -1 Then Exit Do

                    output.WriteByte(CType(j, Byte))
                Loop

                decompress.Close()
                output.Close()
            Next
        Finally
            ' Closes an output file left open when an exception interrupted the copy; closing an
            ' already closed FileStream does nothing further.
            If output IsNot Nothing Then output.Close()
            bin.Close()
            input.Close()
        End Try
    End Sub

End Class
End Namespace
