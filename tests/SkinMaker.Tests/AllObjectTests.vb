Namespace SkinMaker.Tests
Public Class AllObjectTests
    ''' <summary>
    ''' Two parts of different kinds, a 3 x 2 bitmap and a three-byte array, each filed under a key
    ''' equal to its Id, so one round trip checks both an image and raw bytes.
    ''' </summary>
    Private Shared Function Parts() As Hashtable
        Dim img As New AllObject With {.Obj = New Bitmap(3, 2), .Id = "hand", .AliasName = "hand", .Name = "hand"}
        Dim snd As New AllObject With {.Obj = New Byte() {1, 2, 3}, .Id = "bell", .AliasName = "bell", .Name = "bell"}
        Dim table As New Hashtable
        table.Add("hand", img)
        table.Add("bell", snd)
        Return table
    End Function

    <Fact>
    Public Sub RoundTripWithoutPass()
        Ui.Run(Sub()
                   ' The report returned by AllObjectSave must mention Work.dat, which is the
                   ' given name with .dat added; the load below reads that file.
                   Dim report As String = New AllObject().AllObjectSave("Work", Parts(), True, True)
                   Assert.Contains("Work.dat", report)
                   Dim back As Hashtable = New AllObject().HashtableLoad("Work.dat")
                   Assert.Equal(2, back.Count)
                   Assert.Equal(New Size(3, 2), DirectCast(back("hand").Obj, Bitmap).Size)
                   Assert.Equal(New Byte() {1, 2, 3}, DirectCast(back("bell").Obj, Byte()))
               End Sub)
    End Sub

    <Fact>
    Public Sub PassProtectedFileOpensOnlyWithItsPass()
        Ui.Run(Sub()
                   Dim writer As New AllObject With {.Pass = "_secret_"}
                   writer.AllObjectSave("Skin", Parts(), True, True)
                   ' A file saved with a Pass reads back as an empty table, not an exception, when
                   ' no pass or a different one is given; a missing file gives the same empty
                   ' table.
                   Assert.Empty(New AllObject().HashtableLoad("Skin.dat"))
                   Assert.Empty(New AllObject With {.Pass = "_other_"}.HashtableLoad("Skin.dat"))
                   Assert.Equal(2, New AllObject With {.Pass = "_secret_"}.HashtableLoad("Skin.dat").Count)
                   Assert.Empty(New AllObject().HashtableLoad("Missing.dat"))
               End Sub)
    End Sub
End Class
End Namespace
