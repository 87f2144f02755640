Namespace SkinMaker.Tests
''' <summary>Job 2: the image dialog (定義 > 画像ファイル定義).</summary>
Public Class ImageTests
    <Fact>
    Public Sub DroppedImagesAreListedExportedAndSaved()
        Ui.Run(Sub()
                   Ui.StartWith("dial")
                   ' The extension counts in any case.
                   Dim hand As String = IO.Path.ChangeExtension(Ui.MakePng("hand", 10, 50, Color.Blue), "PNG")
                   ' The file made by MakePng is renamed to the upper-case name, so only the PNG
                   ' file reaches the drop.
                   IO.File.Move(IO.Path.ChangeExtension(hand, "png"), hand)
                   ' The file has no extension, so the dialog leaves it out and shows the
                   ' exclusion message that the queued OK answers.
                   Dim notes As String = IO.Path.Combine(Environment.CurrentDirectory, "notes")
                   IO.File.WriteAllText(notes, "x")
                   Ui.Answer(Of frmConvertImage)(Sub(f)
                                                     Ui.Answer(DialogResult.OK)
                                                     ' notes comes first in the drop, so one drop holds a
                                                     ' file that is refused and a file that is taken.
                                                     Ui.Drop(f.lstFileImage, notes, hand)
                                                     ' The list holds names without their extension.
                                                     ' Selecting one fills the size labels from the
                                                     ' image: 10 by 50, as made above.
                                                     f.lstFileImage.SelectedItem = "hand"
                                                     Assert.Equal("10Pixel", f.lblWidth.Text)
                                                     Assert.Equal("50Pixel", f.lblHeight.Text)
                                                     ' Yes answers the question about making the Export
                                                     ' folder, so the export click writes every listed
                                                     ' image.
                                                     Ui.Answer(DialogResult.Yes)
                                                     f.btnExport.PerformClick()
                                                     ' Converting closes the dialog and keeps the listed
                                                     ' images, which the asserts after the menu click
                                                     ' read back.
                                                     f.btnConvert.PerformClick()
                                                 End Sub)
                   ' The click opens the dialog, and the handler given above runs against it once
                   ' it shows.
                   SkinSetting.mnuMainDefineImage.PerformClick()
                   ' Seen keeps the order of events: the form name when the dialog opens, then the
                   ' exclusion message from the drop, then the export question.
                   Assert.Equal({"frmConvertImage", "一部ファイルが除外されました。", "Export ディレクトリを作って、全ファイルを出力してもよろしいですか？"}, Ui.Seen)
                   ' The exported file keeps the 10 by 50 size of the dropped image, under the
                   ' name in lower case.
                   Assert.Equal(New Size(10, 50), Image.FromFile(IO.Path.Combine("Export", "hand.png")).Size)
                   Assert.Contains("hand", SkinSetting.cboImageID.Items.Cast(Of String))
                   ' Work.dat is keyed by the image name without its extension.
                   Assert.True(New AllObject().HashtableLoad("Work.dat").ContainsKey("hand"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReservedNamesAreRefused()
        Ui.Run(Sub()
                   Ui.StartWith("dial")
                   ' The same name is chosen as a layer's image ID for a digital layer in
                   ' PropertyTests, so an image with this name is refused.
                   Dim reserved As String = Ui.MakePng("時刻", 5, 5, Color.Red)
                   Ui.Answer(Of frmConvertImage)(Sub(f)
                                                     Ui.Answer(DialogResult.OK)
                                                     Ui.Drop(f.lstFileImage, reserved)
                                                     ' The refusal happens at drop time, so the name
                                                     ' never enters the list.
                                                     Assert.DoesNotContain("時刻", f.lstFileImage.Items.Cast(Of String))
                                                     f.btnConvert.PerformClick()
                                                 End Sub)
                   SkinSetting.mnuMainDefineImage.PerformClick()
                   ' Index 0 is the form name, so the refusal message is the first message after
                   ' the dialog opens.
                   Assert.StartsWith("ファイル 時刻.png には、禁止ファイル名", Ui.Seen(1))
               End Sub)
    End Sub

    ''' <summary>An image in use by a layer, an animation, a digital or a random set stays.</summary>
    <Fact>
    Public Sub ImageInUseIsNotDeleted()
        Ui.Run(Sub()
                   ' dial is used by the layer below, hand by an animation, digit by a digital's 7
                   ' image and rand by a random set. free is used by nothing.
                   Ui.StartWith("dial", "hand", "digit", "rand", "free")
                   Ui.AddLayer("face")
                   SkinSetting.cboImageID.SelectedItem = "dial"
                   SkinSetting.hasAnime.Add("spin", New SkinAnimation With {.AnimationName = "spin", .AnimationImageID = {"hand"}})
                   SkinSetting.hasDigital.Add("clock", New SkinDigital With {.DigitalName = "clock", .DigitalImage_7ID = "digit"})
                   SkinSetting.hasRandom.Add("dice", New SkinRandom With {.RandomName = "dice", .RandomImageID = {"rand"}})
                   Ui.Answer(Of frmConvertImage)(Sub(f)
                                                     For Each name As String In {"dial", "hand", "digit", "rand", "free"}
                                                         ' Each image in use brings up one refusal message,
                                                         ' which needs one queued OK. free is deleted with no
                                                         ' message.
                                                         If name <> "free" Then Ui.Answer(DialogResult.OK)
                                                         f.lstFileImage.SelectedItem = name
                                                         f.btnImageDel.PerformClick()
                                                     Next
                                                     ' Sorting by ordinal makes the check independent of
                                                     ' list order. Dummy stays in the list, and only free
                                                     ' is gone.
                                                     Assert.Equal({"Dummy", "dial", "digit", "hand", "rand"}, f.lstFileImage.Items.Cast(Of String).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray())
                                                     f.btnConvert.PerformClick()
                                                 End Sub)
                   SkinSetting.mnuMainDefineImage.PerformClick()
                   ' One refusal for each of the four images in use.
                   Assert.Equal(4, Ui.Seen.Where(Function(m) m.EndsWith("削除できませんでした")).Count())
                   ' After converting, the deleted image is gone from the main form's image table
                   ' too.
                   Assert.False(SkinSetting.SkinImg.ContainsKey("free"))
               End Sub)
    End Sub
End Class
End Namespace
