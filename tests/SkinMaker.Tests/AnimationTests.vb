Namespace SkinMaker.Tests
''' <summary>Job 8: animations (定義 > アニメーション定義) with their preview.</summary>
Public Class AnimationTests
    ''' <summary>
    ''' Clearing first leaves only the named image selected, so btnAdd appends exactly that one
    ''' frame to the animation shown.
    ''' </summary>
    Private Shared Sub AddFrame(ByVal f As frmAnimation, ByVal image As String)
        f.lstImage.ClearSelected()
        f.lstImage.SelectedItem = image
        f.btnAdd.PerformClick()
    End Sub

    <Fact>
    Public Sub FramesAndOffsetsAreEditedWithPreview()
        Ui.Run(Sub()
                   ' Three images to build frames from; the answers OK and wave are given before
                   ' the dialog opens, and wave is the name the later rename checks find.
                   Ui.StartWith("f1", "f2", "f3")
                   Ui.Answer(DialogResult.OK)
                   Ui.AnswerName("wave")
                   Ui.Answer(Of frmAnimation)(Sub(f)
                                                  ' The lambdas passed to Steps are separate stages;
                                                  ' the checks in one rely on what the clicks of the
                                                  ' stage before it did.
                                                  Ui.Steps(f, Sub()
                                                                  AddFrame(f, "f1")
                                                                  AddFrame(f, "f2")
                                                                  AddFrame(f, "f3")
                                                                  ' The frames are f1, f2, f3; deleting index 1 leaves
                                                                  ' f1, f3, and index 1 is then f3, which one step
                                                                  ' right and one up leave at (1, -1) in MovePoint.
                                                                  f.lstAnimationImage.SelectedIndex = 1
                                                                  f.btnDel.PerformClick()
                                                                  f.lstAnimationImage.SelectedIndex = 1
                                                                  f.btnAllRight.PerformClick()
                                                                  f.btnAllUp.PerformClick()
                                                                  ' Clearing before selecting frame 0 leaves it the
                                                                  ' only selected frame, so the offsets typed next go
                                                                  ' to it alone; the test expects X 4 and Y 3 to be
                                                                  ' stored as (4, -3).
                                                                  f.lstAnimationImage.ClearSelected()
                                                                  f.lstAnimationImage.SelectedIndex = 0
                                                                  f.txtX.Text = "4"
                                                                  f.txtY.Text = "3"
                                                                  frmAnimationPreviewOption.radPreviewType3.Checked = True
                                                              End Sub,
                                                              Sub()
                                                                  Assert.True(frmAnimationPreviewOption.Visible)
                                                                  ' Setting Value does not raise the TrackBar's Scroll
                                                                  ' event, so OnScroll is raised by hand; a speed of
                                                                  ' 10 must give a timer interval of 100 ms.
                                                                  frmAnimationPreviewOption.trcPreviewSpeed.Value = 10
                                                                  Ui.Raise(frmAnimationPreviewOption.trcPreviewSpeed, "OnScroll", EventArgs.Empty)
                                                                  ' The wait lets the preview timer tick, so the
                                                                  ' picture box has an image to check.
                                                                  Ui.Wait(300)
                                                                  Assert.NotNull(frmAnimationPreview.picAnimationImage.Image)
                                                                  Assert.Equal(100, frmAnimationPreview.tmrAnimation.Interval)
                                                                  ' A rename cancelled in the name dialog keeps the name.
                                                                  Ui.Answer(Of frmName)(Sub(n)
                                                                                            n.txtLayerName.Text = "gone"
                                                                                            n.Cancel_Button.PerformClick()
                                                                                        End Sub)
                                                                  ' The Cancel answer is set before mnuChn opens the
                                                                  ' name dialog; afterwards the list still selects
                                                                  ' wave.
                                                                  f.mnuChn.PerformClick()
                                                                  Assert.Equal("wave", f.lstAnimationID.SelectedItem)
                                                                  ' A rename answered with a name does apply: wave
                                                                  ' becomes wave2.
                                                                  Ui.AnswerName("wave2")
                                                                  f.mnuChn.PerformClick()
                                                                  ' A second animation, spare, given the single frame
                                                                  ' f2.
                                                                  Ui.AnswerName("spare")
                                                                  f.btnAddLayer.PerformClick()
                                                                  AddFrame(f, "f2")
                                                              End Sub,
                                                              Sub()
                                                                  ' From the second of two frames to an animation of one frame.
                                                                  f.lstAnimationID.SelectedItem = "wave2"
                                                                  ' Index 1 exists in wave2's two frames but not in
                                                                  ' spare's one; switching must reload the frame list
                                                                  ' rather than carry the old selection over.
                                                                  f.lstAnimationImage.SelectedIndex = 1
                                                                  f.lstAnimationID.SelectedItem = "spare"
                                                                  Assert.Equal({"f2"}, f.lstAnimationImage.Items.Cast(Of String).ToArray())
                                                                  ' Yes answers the delete confirmation, so spare is
                                                                  ' removed.
                                                                  Ui.Answer(DialogResult.Yes)
                                                                  f.btnDeleteLayer.PerformClick()
                                                              End Sub,
                                                              Sub()
                                                                  ' The animation left is shown, with its own frames.
                                                                  Assert.Equal("wave2", f.lstAnimationID.SelectedItem)
                                                                  Assert.Equal({"f1", "f3"}, f.lstAnimationImage.Items.Cast(Of String).ToArray())
                                                              End Sub,
                                                              Sub() f.OK_Button.PerformClick())
                                              End Sub)
                   ' The menu click opens the animation dialog; the handler set up above drives it
                   ' until OK closes it.
                   SkinSetting.mnuMainDefineAnime.PerformClick()
                   ' Closing the animation dialog also hides the preview option form.
                   Assert.False(frmAnimationPreviewOption.Visible)
                   Assert.Equal({"wave2"}, SkinSetting.hasAnime.Keys.Cast(Of String).ToArray())
                   Dim wave As SkinAnimation = SkinSetting.hasAnime("wave2")
                   Assert.Equal({"f1", "f3"}, wave.AnimationImageID)
                   Assert.Equal({New Point(4, -3), New Point(1, -1)}, wave.MovePoint)
                   ' The combo of animation IDs keeps an empty first entry ahead of the names.
                   Assert.Equal({"", "wave2"}, SkinSetting.cboAnimationID.Items.Cast(Of String).ToArray())
               End Sub)
    End Sub
End Class
End Namespace
