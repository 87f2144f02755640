Namespace SkinMaker.Tests
''' <summary>Jobs 1 and 13: start in a work folder, give images, add a layer, save and start again.</summary>
Public Class StartTests
    <Fact>
    Public Sub NewFolderAsksForImagesThenSavedWorkIsReadBack()
        ' Run returns the folder it worked in. The second run reuses it, so the saved work is read
        ' back from the same place.
        Dim folder As String = Ui.Run(Sub()
                                          Dim dial As String = Ui.MakePng("dial", 120, 120, Color.Red)
                                          Dim hand As String = Ui.MakePng("hand", 10, 50, Color.Blue)
                                          ' This OK answers the prompt shown in a new folder with
                                          ' no images, before the image dialog opens.
                                          Ui.Answer(DialogResult.OK)
                                          Ui.Answer(Of frmConvertImage)(Sub(f)
                                                                            Ui.Drop(f.lstFileImage, dial, hand)
                                                                            f.btnConvert.PerformClick()
                                                                        End Sub)
                                          ' Showing the main form starts the work. The queued
                                          ' answers and the image dialog handler are used up here.
                                          SkinSetting.Show()
                                          Assert.True(frmPreview.Visible)
                                          Assert.StartsWith("Ver.", SkinSetting.LabelVersion.Text)
                                          Ui.Answer(Of frmName)(Sub(f)
                                                                    f.txtLayerName.Text = "face"
                                                                    f.OK_Button.PerformClick()
                                                                End Sub)
                                          SkinSetting.btnAddLayer.PerformClick()
                                          SkinSetting.lstLayer.SelectedIndex = 0
                                          SkinSetting.cboImageID.SelectedItem = "dial"
                                          SkinSetting.mnuMainFileSave.PerformClick()
                                          ' Saving clears the change flag, and the edit on the
                                          ' next line sets it again.
                                          Assert.False(SkinSetting.flgChange)
                                          SkinSetting.txtX.Text = "5"
                                          Assert.True(SkinSetting.flgChange)
                                      End Sub)
        ' The save wrote Work.xml into the folder.
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "Work.xml")))
        ' No answers are queued this time, because the folder already has its images and work.
        Ui.Run(Sub()
                   SkinSetting.Show()
                   Assert.Equal({"face"}, SkinSetting.lstLayer.Items.Cast(Of String).ToArray())
                   Assert.Equal("dial", DirectCast(SkinSetting.hasSkin("face"), SkinStructure).LayerImageID)
                   ' hand is used by no layer, yet it is still offered after the restart.
                   Assert.Contains("hand", SkinSetting.cboImageID.Items.Cast(Of String))
               End Sub, folder)
    End Sub
End Class
End Namespace
