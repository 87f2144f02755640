Namespace SkinMaker.Tests
''' <summary>Jobs 13 to 15 and 17: saving, the .skin export, the gadget folder and the archive format.</summary>
Public Class FileTests
    ''' <summary>
    ''' Writes a work file for a 100 x 100 skin with password pw and a sound file holding bell, then
    ''' starts with images dial and hand and a layer face using dial and bell; no layer uses hand.
    ''' </summary>
    Private Shared Sub StartSkin(ByVal name As String)
        Ui.WriteWork(New SkinBase With {.SkinName = name, .SkinPass = "pw", .SkinImageSizeWidth = 100, .SkinImageSizeHeight = 100}, {}, {}, {}, {})
        Dim sounds As New Hashtable From {{"bell", New AllObject With {.Obj = New Byte() {7, 7, 7}, .Id = "bell"}}}
        ' AllObjectSave adds .dat to the name, as the round-trip test checks.
        Call New AllObject().AllObjectSave("WorkSnd", sounds, True, True)
        Ui.StartWith("dial", "hand")
        Ui.AddLayer("face")
        SkinSetting.cboImageID.SelectedItem = "dial"
        SkinSetting.cboSoundID.SelectedItem = "bell"
    End Sub

    <Fact>
    Public Sub AutosaveWritesBackupAndClosingAsksToSave()
        Ui.Run(Sub()
                   StartSkin("Sky")
                   ' The random set is put straight into hasRandom; the backup must still contain
                   ' it.
                   SkinSetting.hasRandom.Add("dice", New SkinRandom With {.RandomName = "dice"})
                   ' A 100 ms autosave interval and a 400 ms wait give the timer time to write
                   ' Backup.xml.
                   SkinSetting.tmrAutoSave.Interval = 100
                   Ui.Wait(400)
                   Dim backup As Skin = New Skin().SettingRead("Backup.xml")
                   Assert.Equal("face", backup.Skins.Single().LayerID)
                   Assert.Equal("dice", backup.Random.Single().RandomName)
                   ' Cancel on the close prompt keeps the form open; Yes then saves, and Work.xml
                   ' holds layer face.
                   Ui.Answer(DialogResult.Cancel)
                   SkinSetting.Close()
                   Assert.True(SkinSetting.Visible)
                   Ui.Answer(DialogResult.Yes)
                   SkinSetting.Close()
                   ' Every message after the first must begin with the same unsaved-changes
                   ' warning.
                   Assert.All(Ui.Seen.Skip(1), Sub(m) Assert.StartsWith("変更内容が保存されていません。", m))
                   Assert.Equal("face", New Skin().SettingRead("Work.xml").Skins.Single().LayerID)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportPacksPassProtectedPartsIntoSkinFile()
        Ui.Run(Sub()
                   StartSkin("Sky")
                   Ui.Answer(DialogResult.OK)
                   SkinSetting.mnuMainFileExport.PerformClick()
                   Assert.Equal("スキンファイルが正常に書き出されました。", Ui.Seen.Last())
                   ' The pieces packed into the .skin are deleted afterwards, and so is the export
                   ' folder.
                   Assert.False(IO.File.Exists("Skin.dat") OrElse IO.File.Exists("Skin.xml") OrElse IO.Directory.Exists("WorkExport"))
                   Call New GzipCompression().Decompress("Sky.skin", IO.Path.GetFullPath("out"))
                   ' The archive holds the parts, the settings and the sounds, under fixed names.
                   Assert.Equal({"Skin.dat", "Skin.xml", "Sound.dat"}, IO.Directory.GetFiles("out").Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
                   ' The parts open only with the pass "_pw_", the skin's password pw between
                   ' underscores; without it the table is empty.
                   Assert.Empty(New AllObject().HashtableLoad(IO.Path.Combine("out", "Skin.dat")))
                   Dim parts As Hashtable = New AllObject With {.Pass = "_pw_"}.HashtableLoad(IO.Path.Combine("out", "Skin.dat"))
                   Assert.Equal(New Size(20, 40), DirectCast(parts("dial").Obj, Bitmap).Size)
                   ' No layer uses hand, so it is left out of the export.
                   Assert.False(parts.ContainsKey("hand"))
                   Assert.Equal(New Byte() {7, 7, 7}, New AllObject With {.Pass = "_pw_"}.HashtableLoad(IO.Path.Combine("out", "Sound.dat"))("bell").Obj)
                   Assert.Equal("dial", New Skin().SettingRead(IO.Path.Combine("out", "Skin.xml")).Skins.Single().LayerImageID)
               End Sub)
    End Sub

    ''' <summary>No skin name, or a layer with only one end of its period, writes no .skin.</summary>
    <Fact>
    Public Sub ExportIsRefusedWithoutNameOrWithHalfAPeriod()
        Ui.Run(Sub()
                   ' The empty name is refused first; after naming the skin, a start hour with no
                   ' end on layer face is refused too.
                   StartSkin("")
                   Ui.Answer(DialogResult.OK)
                   SkinSetting.mnuMainFileExport.PerformClick()
                   SkinSetting.strBase.SkinName = "Sky"
                   SkinSetting.LayerTimeStart = 6
                   Ui.Answer(DialogResult.OK)
                   SkinSetting.mnuMainFileExport.PerformClick()
                   ' The two refusals are the second and third messages seen.
                   Assert.Equal("スキン名称が設定されていないため、出力できません", Ui.Seen(1))
                   Assert.StartsWith("レイヤー face の有効表示期限の入力が不正です", Ui.Seen(2))
                   ' Neither attempt may leave a .skin file behind.
                   Assert.Empty(IO.Directory.GetFiles(".", "*.skin"))
               End Sub)
    End Sub

    <Fact>
    Public Sub GadgetExportWritesImagesSoundsAndSkinXmlIntoAFolder()
        Ui.Run(Sub()
                   StartSkin("Sky")
                   ' Yes answers the export prompt; the folder is named after the skin.
                   Ui.Answer(DialogResult.Yes)
                   SkinSetting.mnuGadgetFileExport.PerformClick()
                   ' Unlike the .skin export, hand is written here as a PNG although no layer uses
                   ' it; sounds are written as their raw bytes under a .wav name.
                   Assert.Equal(New Size(20, 40), Image.FromFile(IO.Path.Combine("Sky", "hand.png")).Size)
                   Assert.Equal(New Byte() {7, 7, 7}, IO.File.ReadAllBytes(IO.Path.Combine("Sky", "bell.wav")))
                   Assert.Equal("face", New Skin().SettingRead(IO.Path.Combine("Sky", "Skin.xml")).Skins.Single().LayerID)
               End Sub)
    End Sub

    <Fact>
    Public Sub ArchiveUnpacksWhatItPacked()
        Ui.Run(Sub()
                   IO.File.WriteAllText("a.txt", "alpha")
                   ' 3000 bytes cycling through 0 to 6 must come back byte for byte.
                   IO.File.WriteAllBytes("b.bin", Enumerable.Range(0, 3000).Select(Function(i) CByte(i Mod 7)).ToArray())
                   ' Compress adds .skin to the given name.
                   Call New GzipCompression().Compress("pack", {"a.txt", "b.bin"})
                   Call New GzipCompression().Decompress("pack.skin", IO.Path.GetFullPath("out"))
                   Assert.Equal("alpha", IO.File.ReadAllText(IO.Path.Combine("out", "a.txt")))
                   Assert.Equal(IO.File.ReadAllBytes("b.bin"), IO.File.ReadAllBytes(IO.Path.Combine("out", "b.bin")))
               End Sub)
    End Sub

    ''' <summary>An entry whose name climbs out of the target folder is skipped; the next one is written.</summary>
    <Fact>
    Public Sub ArchiveEntryLeavingTheTargetIsNotWritten()
        Ui.Run(Sub()
                   Using w As New IO.BinaryWriter(IO.File.Create("evil.skin"))
                       ' A header of three Int32 values, ending with 2 for the two entries that
                       ' follow; entries start at offset 32.
                       w.Write(&H6E696B73) : w.Write(&H100) : w.Write(2)
                       w.Seek(32, IO.SeekOrigin.Begin)
                       For Each name As String In {"..\escaped.txt", "kept.txt"}
                           Dim packed As New IO.MemoryStream
                           ' leaveOpen keeps the MemoryStream usable, since disposing the
                           ' GZipStream writes the gzip trailer and the stream's Length is read
                           ' afterwards.
                           Using gz As New IO.Compression.GZipStream(packed, IO.Compression.CompressionMode.Compress, True)
                               gz.Write({65, 66}, 0, 2)
                           End Using
                           ' Each entry is a length-prefixed name, the unpacked length, the packed
                           ' length and the packed bytes.
                           w.Write(name) : w.Write(2) : w.Write(CInt(packed.Length)) : w.Write(packed.ToArray())
                       Next
                   End Using
                   ' ..\escaped.txt would land in the folder in, beside target; it must be skipped
                   ' while kept.txt is still written.
                   Call New GzipCompression().Decompress("evil.skin", IO.Path.GetFullPath(IO.Path.Combine("in", "target")))
                   Assert.False(IO.File.Exists(IO.Path.Combine("in", "escaped.txt")))
                   Assert.Equal("AB", IO.File.ReadAllText(IO.Path.Combine("in", "target", "kept.txt")))
               End Sub)
    End Sub

    ''' <summary>Files of version 1.0 synchronise the hour hands (time types 4 and 7); an unreadable file gives an empty Skin.</summary>
    <Fact>
    Public Sub SettingReadUpgradesOldFilesAndSurvivesBrokenOnes()
        Ui.Run(Sub()
                   Dim old As New Skin With {.Base = New SkinBase, .Skins = {New SkinStructure With {.LayerTimeType = 4}, New SkinStructure With {.LayerTimeType = 7}, New SkinStructure With {.LayerTimeType = 5}}}
                   old.SettingWrite("old.xml")
                   ' SettingWrite puts SkinVersion 3.0 into the file; swapping it for 1.0 makes an
                   ' old file with the same content.
                   IO.File.WriteAllText("old.xml", IO.File.ReadAllText("old.xml").Replace("<SkinVersion>3.0</SkinVersion>", "<SkinVersion>1.0</SkinVersion>"))
                   ' Written again, unchanged, as a current-version file for comparison.
                   old.SettingWrite("new.xml")
                   ' Only the old file sets LayerSynchronize, and only on types 4 and 7.
                   Assert.Equal({True, True, False}, New Skin().SettingRead("old.xml").Skins.Select(Function(s) s.LayerSynchronize).ToArray())
                   Assert.Equal({False, False, False}, New Skin().SettingRead("new.xml").Skins.Select(Function(s) s.LayerSynchronize).ToArray())
                   IO.File.WriteAllText("broken.xml", "<Skin><Skins>")
                   ' Unparsable XML must not throw: Skins stays Nothing and SkinVersion reads 1.0.
                   Dim broken As Skin = New Skin().SettingRead("broken.xml")
                   Assert.Null(broken.Skins)
                   Assert.Equal("1.0", broken.SkinVersion)
               End Sub)
    End Sub

    ''' <summary>A layer saved with 0 to 24 hours loads as having no hour window.</summary>
    <Fact>
    Public Sub WholeDayLoadsAsUnset()
        Ui.Run(Sub()
                   Dim work As New Skin With {.Base = New SkinBase, .Animation = {}, .Digital = {}, .Random = {},
                                              .Skins = {New SkinStructure With {.LayerID = "day", .LayerTimeStart = 0, .LayerTimeEnd = 24}, New SkinStructure With {.LayerID = "night", .LayerTimeStart = 0, .LayerTimeEnd = 6}}}
                   ' Written straight as Work.xml, which the start below then loads.
                   work.SettingWrite("Work.xml")
                   Ui.StartWith("dial")
                   Dim day As SkinStructure = SkinSetting.hasSkin("day")
                   Dim night As SkinStructure = SkinSetting.hasSkin("night")
                   ' 0 to 24 comes back as -1 to -1, while a narrower window such as 0 to 6 is
                   ' kept.
                   Assert.Equal({-1, -1, 0, 6}, {day.LayerTimeStart, day.LayerTimeEnd, night.LayerTimeStart, night.LayerTimeEnd})
               End Sub)
    End Sub
End Class
End Namespace
