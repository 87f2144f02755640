Namespace SkinMaker.Tests
''' <summary>Job 6: a layer's properties, kept per layer and listed in the change history.</summary>
Public Class PropertyTests
    <Fact>
    Public Sub PropertiesAreStoredPerLayerAndRecordedInHistory()
        Ui.Run(Sub()
                   ' One animation, digital, text and random set are written before start, so
                   ' their combo boxes can offer spin, clock, hello and dice.
                   Ui.WriteWork(New SkinBase With {.SkinImageSizeWidth = 120, .SkinImageSizeHeight = 120}, {New SkinAnimation With {.AnimationName = "spin", .AnimationImageID = {"dial"}}},
                                {New SkinDigital With {.DigitalName = "clock"}}, {New SkinText With {.TextName = "hello"}},
                                {New SkinRandom With {.RandomName = "dice", .RandomImageID = {"dial"}}})
                   Dim sounds As New Hashtable
                   sounds.Add("bell", New AllObject With {.Obj = New Byte() {1}, .Id = "bell"})
                   ' The sound is saved before start, so cboSoundID lists bell.
                   Call New AllObject().AllObjectSave("WorkSnd", sounds, True, True)
                   Ui.StartWith("dial", "hand")
                   Ui.AddLayer("face")
                   With SkinSetting
                       .cboImageID.SelectedItem = "hand"
                       .txtX.Text = "5"
                       ' A negative offset is accepted and stored as -7.
                       .txtY.Text = "-7"
                       ' The combo box index is stored as the time type value 4.
                       .cboTimeType.SelectedIndex = 4
                       .txtTimeRoll.Text = "30"
                       .chkReverse.Checked = True
                       ' The slide values are stored in LayerSlideX and LayerSlide.
                       .txtSlideX.Text = "2"
                       .txtSlideY.Text = "3"
                       .chkSynchronize.Checked = True
                       .cboAnimationID.SelectedItem = "spin"
                       .cboAnimationType.SelectedItem = "繰り返し"
                       .cboSoundID.SelectedItem = "bell"
                       .cboSoundType.SelectedItem = "１分に一度"
                       ' This box sets LayerStartRefresh, which is checked as True below.
                       .chkEndRefresh.Checked = True
                       ' The box is left unchecked, and LayerInvisible is expected to be True
                       ' below.
                       .chkInvisible.Checked = False
                       ' The all-lock box stores LayerLock as 2.
                       Ui.Click(.chkAllLock)
                       ' History items read as field / old value >> new value. X was 0, and the
                       ' animation type starts at 一度だけ（開始時）.
                       Assert.Contains(.mnuChangeHistory.MenuItems.Cast(Of MenuItem), Function(m) m.Text = "位置(X) / 0 >> 5")
                       Assert.Contains(.mnuChangeHistory.MenuItems.Cast(Of MenuItem), Function(m) m.Text = "アニメーション種別 / 一度だけ（開始時） >> 繰り返し")
                   End With
                   Ui.AddLayer("digits")
                   ' This image ID needs no image file; it goes with the digital set chosen next.
                   ' テキスト does the same for text layers.
                   SkinSetting.cboImageID.SelectedItem = "時刻"
                   SkinSetting.cboDigitalID.SelectedItem = "clock"
                   SkinSetting.chkDigitalConstraint.Checked = True
                   Ui.AddLayer("words")
                   SkinSetting.cboImageID.SelectedItem = "テキスト"
                   SkinSetting.cboTextID.SelectedItem = "hello"
                   Ui.AddLayer("dice")
                   SkinSetting.cboRandomID.SelectedItem = "dice"
                   ' Selecting face last reloads its stored values into the controls, which the
                   ' final assert reads.
                   SkinSetting.lstLayer.SelectedItem = "face"

                   Dim face As SkinStructure = SkinSetting.hasSkin("face")
                   Assert.Equal({"hand", "spin", "bell"}, {face.LayerImageID, face.LayerAnimeID, face.LayerSoundID})
                   ' Animation and sound types are stored as the SCHEDULED_TIME values of the
                   ' chosen items.
                   Assert.Equal({5, -7, 4, 30, 2, 3, CInt(SCHEDULED_TIME.repeat), CInt(SCHEDULED_TIME.once_every_1_minutes), 2},
                                {face.LayerX, face.LayerY, face.LayerTimeType, face.LayerTimeRoll, face.LayerSlideX, face.LayerSlide, face.LayerAnimeType, face.LayerSoundType, face.LayerLock})
                   Assert.Equal({True, True, True, True}, {face.LayerTimeReverse, face.LayerSynchronize, face.LayerStartRefresh, face.LayerInvisible})
                   Dim digits As SkinStructure = SkinSetting.hasSkin("digits")
                   Assert.Equal({"時刻", "clock"}, {digits.LayerImageID, digits.LayerDigitalID})
                   Assert.True(digits.LayerDigitalConstraint)
                   Assert.Equal("hello", DirectCast(SkinSetting.hasSkin("words"), SkinStructure).LayerTextID)
                   Assert.Equal("dice", DirectCast(SkinSetting.hasSkin("dice"), SkinStructure).LayerRandomID)
                   ' The loaded layer shows its values again.
                   Assert.Equal({"hand", "5", "繰り返し"}, {SkinSetting.cboImageID.Text, SkinSetting.txtX.Text, SkinSetting.cboAnimationType.Text})
               End Sub)
    End Sub
End Class
End Namespace
