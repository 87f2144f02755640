Namespace SkinMaker.Tests
''' <summary>Job 3: the sound dialog (定義 > 音声定義).</summary>
Public Class SoundTests
    ''' <summary>A short silent PCM wave file of this file name.</summary>
    Private Shared Function MakeWav(ByVal name As String) As String
        ' The file is a 44-byte header plus 800 bytes of 8-bit mono sound at 8000 Hz, so 0.1
        ' second. 128 is the silent midpoint for 8-bit PCM.
        Dim path As String = IO.Path.Combine(Environment.CurrentDirectory, name)
        Using w As New IO.BinaryWriter(IO.File.Create(path))
            ' The RIFF size counts the file after its first 8 bytes: 36 bytes of header plus 800
            ' data bytes.
            w.Write("RIFF".ToCharArray()) : w.Write(36 + 800) : w.Write("WAVEfmt ".ToCharArray())
            ' In order: fmt chunk size 16, PCM format 1, one channel, 8000 samples per second,
            ' 8000 bytes per second, block align 1 and 8 bits per sample.
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            w.Write("data".ToCharArray()) : w.Write(800) : w.Write(Enumerable.Repeat(CByte(128), 800).ToArray())
        End Using
        Return path
    End Function

    <Fact>
    Public Sub DroppedWavIsPlayedAndSaved()
        Ui.Run(Sub()
                   Ui.StartWith("dial")
                   ' The extension counts in any case.
                   Dim bell As String = MakeWav("bell.WAV")
                   ' A PNG is not a sound, so the drop leaves it out with the message the queued
                   ' OK answers.
                   Dim text As String = Ui.MakePng("notsound", 2, 2, Color.Red)
                   Ui.Answer(Of frmSoundSetting)(Sub(f)
                                                     Ui.Answer(DialogResult.OK)
                                                     ' The files are dropped on the form itself, not on
                                                     ' its list.
                                                     Ui.Drop(f, bell, text)
                                                     f.lstFileSound.SelectedItem = "bell"
                                                     f.btnSoundPlay.PerformClick()
                                                     f.OK_Button.PerformClick()
                                                 End Sub)
                   SkinSetting.mnuSound.PerformClick()
                   Assert.Equal("一部ファイルが除外されました。", Ui.Seen(1))
                   ' The empty first item lets a layer have no sound.
                   Assert.Equal({"", "bell"}, SkinSetting.cboSoundID.Items.Cast(Of String).ToArray())
                   ' The stored sound holds the dropped file's bytes unchanged.
                   Assert.Equal(IO.File.ReadAllBytes(bell), DirectCast(New AllObject().HashtableLoad("WorkSnd.dat")("bell").Obj, Byte()))
               End Sub)
    End Sub

    <Fact>
    Public Sub SoundInUseIsNotDeleted()
        Ui.Run(Sub()
                   Dim sounds As New Hashtable
                   sounds.Add("bell", New AllObject With {.Obj = New Byte() {1}, .Id = "bell"})
                   sounds.Add("gong", New AllObject With {.Obj = New Byte() {2}, .Id = "gong"})
                   ' Two sounds are saved before start, so the dialog opens with both listed.
                   Call New AllObject().AllObjectSave("WorkSnd", sounds, True, True)
                   Ui.StartWith("dial")
                   Ui.AddLayer("face")
                   SkinSetting.cboSoundID.SelectedItem = "bell"
                   ' Saving stores bell on layer face, which makes bell a sound in use.
                   SkinSetting.saveSetting()
                   ' A delete and then Cancel keeps the sounds.
                   Ui.Answer(Of frmSoundSetting)(Sub(f)
                                                     f.lstFileSound.SelectedItem = "gong"
                                                     f.btnDelete.PerformClick()
                                                     ' Cancel throws away the delete, so gong is still
                                                     ' there afterwards.
                                                     f.Cancel_Button.PerformClick()
                                                 End Sub)
                   SkinSetting.mnuSound.PerformClick()
                   Assert.True(SkinSetting.SkinSnd.ContainsKey("gong"))
                   Ui.Answer(Of frmSoundSetting)(Sub(f)
                                                     ' The OK answers the refusal for bell, which is in
                                                     ' use. gong is deleted with no message.
                                                     Ui.Answer(DialogResult.OK)
                                                     f.lstFileSound.SelectedItem = "bell"
                                                     f.btnDelete.PerformClick()
                                                     f.lstFileSound.SelectedItem = "gong"
                                                     f.btnDelete.PerformClick()
                                                     f.OK_Button.PerformClick()
                                                 End Sub)
                   SkinSetting.mnuSound.PerformClick()
                   ' Seen holds the AddLayer form name and the two dialog openings before this
                   ' refusal.
                   Assert.Equal("レイヤー face にて音声が使用されているため削除できませんでした", Ui.Seen(3))
                   ' Only the sound in use is left in the saved file.
                   Assert.Equal({"bell"}, New AllObject().HashtableLoad("WorkSnd.dat").Keys.Cast(Of String).ToArray())
               End Sub)
    End Sub
End Class
End Namespace
