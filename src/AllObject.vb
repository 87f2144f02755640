Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography

Namespace SkinMaker
''' <summary>
''' One part of a skin: an image (Obj is a Bitmap) or a sound (Obj is a Byte()). The parts are held
''' in a Hashtable and written to, and read back from, a .dat file in the current folder.
''' </summary>
<Serializable()> _
Public Class AllObject
    Public Obj As Object
    Public Top As Integer
    Public Left As Integer
    Public Id As String
    Public AliasName As String
    Public Name As String
    ''' <summary>
    ''' When set, the file is encrypted with a key derived from it, so a load without the same Pass
    ''' finds nothing.
    ''' </summary>
    Public Pass As String

    ''' <summary>
    ''' Writes hasObject to strName & ".dat" and returns a short report of what was written.
    ''' flgOverwrite: True replaces an existing file; False leaves an existing file as it is.
    ''' flgReport: True lists every part in the report; False gives only the file and the count.
    ''' </summary>
    Public Function AllObjectSave(ByVal strName As String, ByVal hasObject As Hashtable, ByVal flgOverwrite As Boolean, ByVal flgReport As Boolean) As String
        Dim strFile As String = strName & ".dat"
        If Not flgOverwrite AndAlso File.Exists(strFile) Then Return "File:" & strFile & " (exists, not written)" & vbCrLf

        Dim fs As New FileStream(strFile, FileMode.Create)
        Dim stm As Stream = fs
        If Pass <> "" Then
            Dim salt(15) As Byte
            RandomNumberGenerator.Create().GetBytes(salt)
            fs.Write(salt, 0, salt.Length)
            stm = New CryptoStream(fs, CreateCipher(salt).CreateEncryptor(), CryptoStreamMode.Write)
        End If
        Dim bf As New BinaryFormatter
        bf.Serialize(stm, hasObject)
        stm.Close()
        fs.Close()

        Dim strReport As String = "File:" & strFile & vbCrLf & "Count:" & hasObject.Count.ToString & vbCrLf
        If flgReport Then
            For Each key As Object In hasObject.Keys
                strReport &= "Id:" & key.ToString & vbCrLf
            Next
        End If
        Return strReport
    End Function

    ''' <summary>
    ''' Reads a table written by AllObjectSave. A missing or unreadable file, or a wrong Pass, gives
    ''' an empty Hashtable.
    ''' </summary>
    Public Function HashtableLoad(ByVal strFile As String) As Hashtable
        If Not File.Exists(strFile) Then Return New Hashtable
        Dim fs As New FileStream(strFile, FileMode.Open, FileAccess.Read)
        Try
            Dim stm As Stream = fs
            If Pass <> "" Then
                Dim salt(15) As Byte
                fs.Read(salt, 0, salt.Length)
                stm = New CryptoStream(fs, CreateCipher(salt).CreateDecryptor(), CryptoStreamMode.Read)
            End If
            Dim bf As New BinaryFormatter
            bf.Binder = New VersionConverter
            Return CType(bf.Deserialize(stm), Hashtable)
        Catch ex As Exception
            Return New Hashtable
        Finally
            fs.Close()
        End Try
    End Function

    Private Function CreateCipher(ByVal salt() As Byte) As SymmetricAlgorithm
        Dim key As New Rfc2898DeriveBytes(Pass, salt, 1000)
        Dim cipher As SymmetricAlgorithm = Aes.Create()
        cipher.Key = key.GetBytes(32)
        cipher.IV = key.GetBytes(16)
        Return cipher
    End Function
End Class
End Namespace
