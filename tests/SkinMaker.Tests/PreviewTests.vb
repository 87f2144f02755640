Namespace SkinMaker.Tests
''' <summary>Job 12: the preview window (frmPreview).</summary>
Public Class PreviewTests
    <Fact>
    Public Sub PreviewRunsAndMovesTheSelectedLayer()
        Ui.Run(Sub()
                   ' The skin base is written before start, so the preview has a 200 by 100 size
                   ' to scale from.
                   Ui.WriteWork(New SkinBase With {.SkinImageSizeWidth = 200, .SkinImageSizeHeight = 100}, {}, {}, {}, {})
                   Ui.StartWith("dial")
                   Ui.AddLayer("face")
                   SkinSetting.cboImageID.SelectedItem = "dial"
                   ' The base check label stays hidden once a base size is set.
                   Assert.False(frmPreview.lblBaseCheck.Visible)
                   Dim second As String = frmPreview.lblSecond.Text
                   ' Waiting 1.5 seconds lets the preview clock move past at least one second.
                   Ui.Wait(1500)
                   Assert.NotEqual(second, frmPreview.lblSecond.Text)

                   frmPreview.btnRight.PerformClick()
                   frmPreview.btnDown.PerformClick()
                   ' Each arrow click moves the layer 1 pixel, from 0 to 1 on each axis.
                   Assert.Equal({"1", "1"}, {SkinSetting.txtX.Text, SkinSetting.txtY.Text})
                   ' A 35 pixel drag on the 350 pixel view of a 200 x 100 skin moves the layer 20 each
                   ' way: the view scales both axes by the width.
                   Ui.Raise(frmPreview.picPreview, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0))
                   Ui.Raise(frmPreview.picPreview, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 135, 135, 0))
                   Ui.Raise(frmPreview.picPreview, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 135, 135, 0))
                   ' 1 + 20 = 21 on each axis.
                   Assert.Equal({"21", "21"}, {SkinSetting.txtX.Text, SkinSetting.txtY.Text})
                   ' A move-locked layer stays.
                   Ui.Click(SkinSetting.chkMoveLock)
                   ' With the lock on, the arrow click and the drag below leave the position at
                   ' 21, 21.
                   frmPreview.btnRight.PerformClick()
                   Ui.Raise(frmPreview.picPreview, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0))
                   Ui.Raise(frmPreview.picPreview, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 135, 100, 0))
                   Ui.Raise(frmPreview.picPreview, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 135, 100, 0))
                   Assert.Equal({"21", "21"}, {SkinSetting.txtX.Text, SkinSetting.txtY.Text})

                   ' Setting Value raises no Scroll event, so OnScroll is raised by hand for the
                   ' hour label to update.
                   frmPreview.trcHour.Value = 5
                   Ui.Raise(frmPreview.trcHour, "OnScroll", EventArgs.Empty)
                   Assert.Equal("5時", frmPreview.lblHour.Text)

                   ' Five clicks take the zoom from 7 to 12. The scroll range is the view width at
                   ' 50 pixels per step, less the picture box width.
                   For zoom As Integer = 8 To 12
                       frmPreview.btnZoomIn.PerformClick()
                   Next
                   Assert.Equal(50 * 12 - frmPreview.picPreview.Width, frmPreview.srcH.Maximum)
                   ' Clearing the zoom makes the view fit again, so no horizontal scrolling is
                   ' left.
                   frmPreview.btnZoomClear.PerformClick()
                   Assert.Equal(0, frmPreview.srcH.Maximum)
                   ' Zoom out stops at 1, where a 5 pixel drag on the 50 pixel view moves the layer 20.
                   Ui.Click(SkinSetting.chkMoveLock)
                   For zoom As Integer = 1 To 7
                       ' Seven clicks from 7 would reach 0, but the zoom stops at 1, a 50 pixel
                       ' view.
                       frmPreview.btnZoomOut.PerformClick()
                   Next
                   Ui.Raise(frmPreview.picPreview, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0))
                   Ui.Raise(frmPreview.picPreview, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 105, 100, 0))
                   Ui.Raise(frmPreview.picPreview, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 105, 100, 0))
                   ' 5 pixels times 200 / 50 is 20, so X goes from 21 to 41 and Y stays at 21.
                   Assert.Equal({"41", "21"}, {SkinSetting.txtX.Text, SkinSetting.txtY.Text})
                   frmPreview.btnStopStart.Checked = True
                   ' While checked, the button offers to start again.
                   Assert.Equal("開始", frmPreview.btnStopStart.Text)
                   frmPreview.CheckTopmost.Checked = True
                   Assert.True(frmPreview.TopMost)
               End Sub)
    End Sub
End Class
End Namespace
