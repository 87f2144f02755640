Namespace SkinMaker.Tests
''' <summary>Jobs 9 to 11: digital read-outs, texts and random sets, each from its 定義 menu.</summary>
Public Class DefinitionTests
    <Fact>
    Public Sub DigitalReadOutTakesItsImagesPlacesAndZeroFormat()
        Ui.Run(Sub()
                   ' The OK answer and the name clock are given before the dialog opens; the
                   ' asserts then find a read-out named clock.
                   Ui.StartWith("d0", "d1", "colon", "mon")
                   Ui.Answer(DialogResult.OK)
                   Ui.AnswerName("clock")
                   Ui.Answer(Of frmDigital)(Sub(f)
                                                f.cboImage_0ID.SelectedItem = "d0"
                                                f.cboImage_1ID.SelectedItem = "d1"
                                                f.cboImage_ColonID.SelectedItem = "colon"
                                                f.cboImage_MondayID.SelectedItem = "mon"
                                                ' Unticking the two second places stores them False,
                                                ' while the minute place keeps its default of True.
                                                f.chkSecond1.Checked = False
                                                f.chkSecond2.Checked = False
                                                f.radZeroFormatType1.Checked = True
                                                ' With these choices the preview picture is 43 x 80.
                                                Assert.Equal(New Size(43, 80), f.picImage.Image.Size)
                                                f.OK_Button.PerformClick()
                                            End Sub)
                   SkinSetting.mnuMainDefineDigital.PerformClick()
                   Dim clock As SkinDigital = SkinSetting.hasDigital("clock")
                   ' A digit with no image chosen is stored as an empty string.
                   Assert.Equal({"d0", "d1", "colon", "mon", ""}, {clock.DigitalImage_0ID, clock.DigitalImage_1ID, clock.DigitalImage_ColonID, clock.DigitalImage_MondayID, clock.DigitalImage_2ID})
                   Assert.Equal({False, False, True}, {clock.Display_Second1, clock.Display_Second2, clock.Display_Minute1})
                   Assert.Equal(1, clock.ZeroFormatType)
                   ' The new name is also offered in the main form's digital combo.
                   Assert.Contains("clock", SkinSetting.cboDigitalID.Items.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub TextTakesItsWordsFontAndColour()
        Ui.Run(Sub()
                   Ui.StartWith("dial")
                   Ui.Answer(DialogResult.OK)
                   Ui.AnswerName("hello")
                   Ui.Answer(Of frmText)(Sub(f)
                                             ' The text uses a bare line feed; the stored text is
                                             ' expected with CR LF.
                                             f.txtText.Text = "Good" & vbLf & "day"
                                             ' Two handlers for plain forms, taken in order: the
                                             ' first finds the FontDialog behind the form and
                                             ' picks a bold 20 point serif font, the second the
                                             ' ColorDialog and red; each ends by setting
                                             ' DialogResult to OK.
                                             Ui.Answer(Of Form)(Sub(d)
                                                                    Ui.DialogOf(Of FontDialog)(d).Font = New Font(FontFamily.GenericSerif, 20, FontStyle.Bold)
                                                                    d.DialogResult = DialogResult.OK
                                                                End Sub)
                                             Ui.Answer(Of Form)(Sub(d)
                                                                    Ui.DialogOf(Of ColorDialog)(d).Color = Color.Red
                                                                    d.DialogResult = DialogResult.OK
                                                                End Sub)
                                             ' The font click must come before the colour click,
                                             ' matching the order of the handlers above.
                                             Ui.Steps(f, Sub() f.btnFont.PerformClick(),
                                                      Sub() f.btnColor.PerformClick(),
                                                      Sub()
                                                          ' Choosing a bold font ticks chkBold.
                                                          Assert.True(f.chkBold.Checked)
                                                          f.OK_Button.PerformClick()
                                                      End Sub)
                                         End Sub)
                   SkinSetting.mnuMainDefineText.PerformClick()
                   Dim hello As SkinText = SkinSetting.hasText("hello")
                   Assert.Equal("Good" & vbCrLf & "day", hello.Text)
                   ' Font name, size and style are stored apart, the size as the number 20.
                   Assert.Equal({FontFamily.GenericSerif.Name, "20", "True", "False"}, {hello.FontName, hello.FontSize.ToString, hello.FontBold.ToString, hello.FontItalic.ToString})
                   Assert.Equal(ColorTranslator.ToOle(Color.Red), hello.FontColor)
                   Assert.Contains("hello", SkinSetting.cboTextID.Items.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Public Sub RandomSetTakesItsImagesAndUnit()
        Ui.Run(Sub()
                   Ui.StartWith("r1", "r2", "r3")
                   Ui.Answer(DialogResult.OK)
                   Ui.AnswerName("dice")
                   Ui.Answer(Of frmRandom)(Sub(f)
                                               For Each name As String In {"r1", "r2", "r3"}
                                                   ' Adding r1, r2 and r3, then deleting index 1,
                                                   ' removes r2.
                                                   f.lstImage.SelectedItem = name
                                                   f.btnAdd.PerformClick()
                                               Next
                                               f.lstRandomImage.SelectedIndex = 1
                                               f.btnDel.PerformClick()
                                               ' The index chosen in cboRandom is stored as
                                               ' RandomType, here 3.
                                               f.cboRandom.SelectedIndex = 3
                                               f.OK_Button.PerformClick()
                                           End Sub)
                   SkinSetting.mnuMainDefineRandom.PerformClick()
                   Dim dice As SkinRandom = SkinSetting.hasRandom("dice")
                   Assert.Equal({"r1", "r3"}, dice.RandomImageID)
                   Assert.Equal(3, dice.RandomType)
                   Assert.Contains("dice", SkinSetting.cboRandomID.Items.Cast(Of String))
               End Sub)
    End Sub

    ''' <summary>Types another name in the rename dialog, cancels it, and checks the list keeps the name.</summary>
    Private Shared Sub CancelRename(ByVal rename As ToolStripItem, ByVal list As ListBox, ByVal name As String)
        ' The answer must be set before the click, since the rename opens the name dialog at once.
        Ui.Answer(Of frmName)(Sub(n)
                                  n.txtLayerName.Text = "other"
                                  n.Cancel_Button.PerformClick()
                              End Sub)
        rename.PerformClick()
        Assert.Equal({name}, list.Items.Cast(Of String).ToArray())
    End Sub

    ''' <summary>A cancelled rename keeps the name; the random set dialog cancelled keeps the sets.</summary>
    <Fact>
    Public Sub CancelKeepsNamesAndRandomSets()
        Ui.Run(Sub()
                   ' A work file with one read-out, one text and one random set, so each dialog
                   ' opens listing one name.
                   Ui.WriteWork(New SkinBase, {}, {New SkinDigital With {.DigitalName = "clock"}}, {New SkinText With {.TextName = "hello"}}, {New SkinRandom With {.RandomName = "dice"}})
                   ' Starting with r1 after the work file is written; the dialogs below find the
                   ' three names from it.
                   Ui.StartWith("r1")
                   Ui.Answer(Of frmDigital)(Sub(f)
                                                ' The dialog is closed with OK after the cancelled
                                                ' rename, so the kept name is what gets stored.
                                                CancelRename(f.mnuChn, f.lstDigitalID, "clock")
                                                f.OK_Button.PerformClick()
                                            End Sub)
                   SkinSetting.mnuMainDefineDigital.PerformClick()
                   Ui.Answer(Of frmText)(Sub(f)
                                             CancelRename(f.mnuChn, f.lstTextID, "hello")
                                             f.OK_Button.PerformClick()
                                         End Sub)
                   SkinSetting.mnuMainDefineText.PerformClick()
                   Ui.Answer(Of frmRandom)(Sub(f)
                                               CancelRename(f.mnuChn, f.lstRandomID, "dice")
                                               Ui.AnswerName("more")
                                               ' A set named more is added, then the whole dialog
                                               ' is cancelled; afterwards hasRandom holds only
                                               ' dice.
                                               f.btnAddLayer.PerformClick()
                                               f.Cancel_Button.PerformClick()
                                           End Sub)
                   SkinSetting.mnuMainDefineRandom.PerformClick()
                   Assert.Equal({"dice"}, SkinSetting.hasRandom.Keys.Cast(Of String).ToArray())
               End Sub)
    End Sub
End Class
End Namespace
