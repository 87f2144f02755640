Namespace SkinMaker.Tests
''' <summary>Job 16: the view menu (表示).</summary>
Public Class ViewTests
    <Fact>
    Public Sub ViewMenuSwitchesTooltipsTopmostWideListAndPreview()
        ' Ui.Run fails the test if any dialog opens beyond the name dialog that AddLayer answers,
        ' so no menu item here may show a message box.
        Ui.Run(Sub()
                   Ui.StartWith("dial")
                   Ui.AddLayer("face")
                   ' A function, not an array, so each call reads all nine tooltips' Active flags
                   ' afresh after the menu click.
                   Dim tips = Function() {SkinSetting.setToolTip.Active, frmConvertImage.PixToolTip.Active, frmBase.BasicToolTip.Active, frmAnimation.AnimeToolTip.Active,
                                          frmDigital.DigitalToolTip.Active, frmSetTime.TimeToolTip.Active, frmText.TextToolTip.Active, frmRandom.RandomToolTip.Active, frmPreview.preToolTip.Active}
                   ' Every tooltip must first match the menu's check state, then all must flip
                   ' together on one click.
                   Dim shown As Boolean = SkinSetting.mnuToolTip.Checked
                   Assert.All(tips(), Sub(active) Assert.Equal(shown, active))
                   SkinSetting.mnuToolTip.PerformClick()
                   Assert.All(tips(), Sub(active) Assert.Equal(Not shown, active))

                   SkinSetting.mnuTopmost.PerformClick()
                   Assert.True(SkinSetting.TopMost)
                   SkinSetting.mnuLayerListOpen.PerformClick()
                   ' Raise calls the protected On... methods directly, so the widening is checked
                   ' without a real mouse.
                   Ui.Raise(SkinSetting.lstLayer, "OnMouseEnter", EventArgs.Empty)
                   Assert.Equal(400, SkinSetting.grpLayer.Width)
                   Ui.Raise(SkinSetting.lstLayer, "OnMouseLeave", EventArgs.Empty)
                   Assert.Equal(170, SkinSetting.grpLayer.Width)

                   ' Click toggles the move-lock check box, and the preview must keep that lock
                   ' when it is closed and reopened.
                   Ui.Click(SkinSetting.chkMoveLock)
                   SkinSetting.mnuPreview.PerformClick()
                   Assert.False(frmPreview.Visible)
                   SkinSetting.mnuPreview.PerformClick()
                   Assert.True(frmPreview.Visible)
                   ' The new preview draws the selected layer and keeps its lock.
                   Assert.Equal("face", frmPreview.TemporaryLayer.LayerID)
                   Assert.True(frmPreview.LayerLock)
               End Sub)
    End Sub
End Class
End Namespace
