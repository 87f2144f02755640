Namespace SkinMaker.Tests
''' <summary>Job 5: layers from the main menu, the context menu and the buttons.</summary>
Public Class LayerTests
    ''' <summary>
    ''' Items are read in display order, so the top layer comes first.
    ''' </summary>
    Private Shared Function Names() As String()
        Return SkinSetting.lstLayer.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub LayersAreAddedRenamedCopiedMovedAndDeleted()
        Ui.Run(Sub()
                   Ui.StartWith("dial")
                   Ui.AddLayer("a")
                   SkinSetting.cboImageID.SelectedItem = "dial"
                   ' The queued name answers the naming dialog. The new layer goes to the top,
                   ' above a.
                   Ui.AnswerName("b")
                   SkinSetting.mnuMainLayerAdd.PerformClick()
                   Assert.Equal({"b", "a"}, Names())

                   SkinSetting.lstLayer.SelectedItem = "b"
                   ' The rename dialog opens with the current name filled in.
                   Ui.Answer(Of frmName)(Sub(f)
                                             Assert.Equal("b", f.txtLayerName.Text)
                                             f.txtLayerName.Text = "b2"
                                             f.OK_Button.PerformClick()
                                         End Sub)
                   SkinSetting.mnuChn.PerformClick()
                   Assert.Equal({"b2", "a"}, Names())
                   ' A rename moves the entry to the new key and updates LayerID inside it, so the
                   ' key and the ID stay equal.
                   Assert.Equal("b2", DirectCast(SkinSetting.hasSkin("b2"), SkinStructure).LayerID)
                   Assert.False(SkinSetting.hasSkin.ContainsKey("b"))

                   SkinSetting.lstLayer.SelectedItem = "a"
                   ' Copy holds the selected layer until paste. Paste asks for a new name and
                   ' inserts the copy above the selected layer.
                   SkinSetting.mnuLayerCopy.PerformClick()
                   Ui.AnswerName("a2")
                   SkinSetting.mnuMainLayerPaste.PerformClick()
                   Assert.Equal({"b2", "a2", "a"}, Names())
                   Dim pasted As SkinStructure = SkinSetting.hasSkin("a2")
                   ' The copy keeps the image of the copied layer.
                   Assert.Equal({"a2", "dial"}, {pasted.LayerID, pasted.LayerImageID})

                   SkinSetting.lstLayer.SelectedItem = "a"
                   ' Up swaps a with a2 above it, and the selection moves with a. Down then swaps
                   ' them back.
                   SkinSetting.btnUp.PerformClick()
                   Assert.Equal({"b2", "a", "a2"}, Names())
                   SkinSetting.btnDown.PerformClick()
                   Assert.Equal({"b2", "a2", "a"}, Names())

                   ' The row shows the layer's image as a 10 x 20 thumbnail right of the icons.
                   Assert.Equal(Color.Teal.ToArgb(), Ui.DrawRow(SkinSetting.lstLayer, 2).GetPixel(39, 10).ToArgb())

                   ' In a text box, Delete and Ctrl+X go to the text, not to the delete and end menu items.
                   SkinSetting.ActiveControl = SkinSetting.txtX
                   For Each key As Keys In {Keys.Delete, Keys.Control Or Keys.X}
                       ' &H100 is the key-down window message. Masking with KeyCode drops the
                       ' Control flag from wParam, while the full key value goes to ProcessCmdKey.
                       Dim msg As Message = Message.Create(SkinSetting.txtX.Handle, &H100, New IntPtr(key And Keys.KeyCode), IntPtr.Zero)
                       ' ProcessCmdKey is protected on Form, so it is called by reflection. False
                       ' means the form did not treat the key as a menu shortcut.
                       Assert.False(GetType(Form).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(SkinSetting, {msg, key}))
                   Next
                   ' The unchanged list shows that neither key deleted or removed a layer.
                   Assert.Equal({"b2", "a2", "a"}, Names())

                   For Each name As String In {"b2", "a2", "a"}
                       ' Yes answers each delete confirmation. a2 uses the menu and the others use
                       ' the button, so both paths are covered.
                       Ui.Answer(DialogResult.Yes)
                       SkinSetting.lstLayer.SelectedItem = name
                       If name = "a2" Then SkinSetting.mnuMainLayerDelete.PerformClick() Else SkinSetting.btnDeleteLayer.PerformClick()
                   Next
                   Assert.Empty(Names())
                   ' Deleting removes the layer's entry from hasSkin as well as from the list.
                   Assert.Equal(0, SkinSetting.hasSkin.Count)
                   ' With no layer left, delete does nothing.
                   SkinSetting.mnuMainLayerDelete.PerformClick()
               End Sub)
    End Sub

    ''' <summary>A name in use, or an empty one, adds no layer.</summary>
    <Fact>
    Public Sub TakenOrEmptyNameIsRefused()
        Ui.Run(Sub()
                   Ui.StartWith("dial")
                   Ui.AddLayer("a")
                   For Each name As String In {"a", ""}
                       Ui.AnswerName(name)
                       ' Each refused name brings up one message, answered by this OK.
                       Ui.Answer(DialogResult.OK)
                       SkinSetting.btnAddLayer.PerformClick()
                   Next
                   Assert.Equal({"a"}, Names())
                   ' Seen starts with one entry from AddLayer. Each try then adds the naming form
                   ' and its message, so the messages fall at 2 and 4.
                   Assert.StartsWith("そのIDは既存です", Ui.Seen(2))
                   Assert.StartsWith("名前が入力されていません", Ui.Seen(4))
               End Sub)
    End Sub
End Class
End Namespace
