Namespace SkinMaker
Partial Public Class SkinSetting
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Sound and random exclude each other. Index 0 (none) disables the sound type and frees
    ''' random, while any chosen sound resets random to its blank first entry and locks it, as the
    ''' animation combo does for random.
    ''' </summary>
    Private Sub cboSoundID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSoundID.SelectedIndexChanged
        If cboSoundID.SelectedIndex = 0 Then
            cboSoundType.Enabled = False
            cboRandomID.Enabled = True
        Else
            cboSoundType.Enabled = True
            cboRandomID.SelectedIndex = 0
            cboRandomID.Enabled = False
        End If

        AllChanged()

    End Sub

    Private Sub cboAnimationType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAnimationType.SelectedIndexChanged
        AllChanged()
    End Sub


    Private Sub cboDigitalID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDigitalID.SelectedIndexChanged
        AllChanged()
    End Sub

    Private Sub cboTextID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTextID.SelectedIndexChanged
        AllChanged()
    End Sub

    Private Sub cboSoundType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSoundType.SelectedIndexChanged
        AllChanged()
    End Sub

    ''' <summary>
    ''' A white background marks the box as checked, and the system control color marks it as clear.
    ''' </summary>
    Private Sub chkDigitalConstraint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDigitalConstraint.CheckedChanged
        If chkDigitalConstraint.Checked Then
            chkDigitalConstraint.BackColor = Color.White
        Else
            chkDigitalConstraint.BackColor = SystemColors.Control
        End If

        AllChanged()
    End Sub

    ''' <summary>
    ''' Every keystroke in these five boxes calls AllChanged, so each one can add a snapshot to the
    ''' change history.
    ''' </summary>
    Private Sub AllTextChangedEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtX.TextChanged, txtY.TextChanged, txtTimeRoll.TextChanged, txtSlideX.TextChanged, txtSlideY.TextChanged
        AllChanged()
    End Sub
    Private Sub AllCheckedChangedEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReverse.CheckedChanged, chkEndRefresh.CheckedChanged, chkInvisible.CheckedChanged
        AllChanged()

        ' The cast holds because only CheckBox events are wired to this handler. Only the
        ' invisible box also repaints the layer list.
        Dim sendcontrol As CheckBox = DirectCast(sender, CheckBox)

        If sendcontrol.Name = "chkInvisible" Then
            lstLayer.Refresh()
        End If

    End Sub


    ''' <summary>
    ''' Each recorded call pushes a full snapshot from TemporaryLayer onto LayerChangeStack, hands
    ''' the newest snapshot to the preview form, and then rebuilds the history menu from the whole
    ''' stack.
    ''' </summary>
    Private Sub AllChanged()
        ' With no layer selected, as after a delete or a definition dialog, an edit has no layer to
        ' record.
        If TemporaryReadLock = False And lstLayer.SelectedIndex <> -1 Then
            flgChange = True
            ' A snapshot is pushed on every qualifying call, even when no field differs from the
            ' previous one. LayerChangeCheck then returns an empty string, and the menu gets a
            ' blank entry.
            LayerChangeStack.Add(TemporaryLayer())


            frmPreview.TemporaryLayer = DirectCast(
            LayerChangeStack(LayerChangeStack.Count - 1),
            SkinStructure
            )

            ' The menu is cleared and refilled on each call rather than appended to, so it is
            ' rebuilt from the stack as it now stands.
            mnuChangeHistory.MenuItems.Clear()


            If LayerChangeStack.Count = 0 Then
            Else
                ' Runs newest first and stops at 1 because snapshot 0 has nothing before it to
                ' compare with. Example: with four snapshots the menu lists changes 3, 2 and 1,
                ' each measured against the snapshot just before it.
                For iy As Integer = LayerChangeStack.Count - 1 To 1 Step -1
                    mnuChangeHistory.MenuItems.Add(LayerChangeCheck(CStr(iy)))
                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Compares snapshot index with snapshot index - 1, field by field, and joins one "label / old
    ''' &gt;&gt; new" piece for each differing field, with no separator between pieces. Example: if
    ''' only LayerX moves from 10 to 12, the result is "位置(X) / 10 &gt;&gt; 12". The index arrives
    ''' as a string and is converted for the lookups.
    ''' </summary>
    Private Function LayerChangeCheck(ByVal index As String) As String
        Dim beforelayer As New SkinStructure
        Dim afterlayer As SkinStructure = DirectCast(LayerChangeStack(CInt(index)), SkinStructure)
        Dim changestring As String = ""

        ' Index 0 returns an empty string because there is no earlier snapshot.
        If index = 0 Then
            Return changestring
        End If
        beforelayer = DirectCast(LayerChangeStack(CInt(index - 1)), SkinStructure)
        Dim lsguesuYMD As String
        Dim lsguesuMDW As String
        Dim lseguesuYMD As String
        Dim lseguesuMDW As String
        If afterlayer.LayerID <> beforelayer.LayerID Then
            changestring &= "LayerID / " & beforelayer.LayerID & " >> " & afterlayer.LayerID
        End If
        If afterlayer.LayerAnimeID <> beforelayer.LayerAnimeID Then
            changestring &= "アニメーション / " & beforelayer.LayerAnimeID & " >> " & afterlayer.LayerAnimeID
        End If
        If afterlayer.LayerAnimeType <> beforelayer.LayerAnimeType Then
            ' The animation type and the sound type both pass through
            ' SCHEDULED_TIME2RepeatTypeString before display. The time type further down uses
            ' TIME_TYPE2TimeTypeString instead.
            changestring &= "アニメーション種別 / " & SCHEDULED_TIME2RepeatTypeString(beforelayer.LayerAnimeType) & " >> " & SCHEDULED_TIME2RepeatTypeString(afterlayer.LayerAnimeType)
        End If
        If afterlayer.LayerDigitalConstraint <> beforelayer.LayerDigitalConstraint Then
            changestring &= "デジタル強制 / " & beforelayer.LayerDigitalConstraint.ToString & " >> " & afterlayer.LayerDigitalConstraint.ToString
        End If
        If afterlayer.LayerDigitalID <> beforelayer.LayerDigitalID Then
            changestring &= "デジタル / " & beforelayer.LayerDigitalID & " >> " & afterlayer.LayerDigitalID
        End If
        If afterlayer.LayerImageID <> beforelayer.LayerImageID Then
            changestring &= "画像 / " & beforelayer.LayerImageID & " >> " & afterlayer.LayerImageID
        End If
        If afterlayer.LayerInvisible <> beforelayer.LayerInvisible Then
            changestring &= "レイヤー一時非表示 / " & beforelayer.LayerInvisible.ToString & " >> " & afterlayer.LayerInvisible.ToString
        End If
        If afterlayer.LayerLock <> beforelayer.LayerLock Then
            changestring &= "レイヤー固定 / " & beforelayer.LayerLock.ToString & " >> " & afterlayer.LayerLock.ToString
        End If
        If afterlayer.LayerRandomID <> beforelayer.LayerRandomID Then
            changestring &= "ランダム / " & beforelayer.LayerRandomID & " >> " & afterlayer.LayerRandomID
        End If
        If afterlayer.LayerSlide <> beforelayer.LayerSlide Then
            ' LayerSlide is reported under the Y label, beside LayerSlideX.
            changestring &= "回転中心変更(Y) / " & beforelayer.LayerSlide.ToString & " >> " & afterlayer.LayerSlide.ToString
        End If
        If afterlayer.LayerSlideX <> beforelayer.LayerSlideX Then
            changestring &= "回転中心変更(X) / " & beforelayer.LayerSlideX.ToString & " >> " & afterlayer.LayerSlideX.ToString
        End If
        If afterlayer.LayerSoundID <> beforelayer.LayerSoundID Then
            changestring &= "音声 / " & beforelayer.LayerSoundID & " >> " & afterlayer.LayerSoundID
        End If
        If afterlayer.LayerSoundType <> beforelayer.LayerSoundType Then
            changestring &= "音声種別 / " & SCHEDULED_TIME2RepeatTypeString(beforelayer.LayerSoundType) & " >> " & SCHEDULED_TIME2RepeatTypeString(afterlayer.LayerSoundType)
        End If
        If afterlayer.LayerSynchronize <> beforelayer.LayerSynchronize Then
            changestring &= "時間経過による角度調整 / " & beforelayer.LayerSynchronize.ToString & " >> " & afterlayer.LayerSynchronize.ToString
        End If


        ' CreateLayerTimeString folds the five start fields into one string and the five end
        ' fields into another. A change to any of them therefore shows as a single start or end
        ' entry, and only when the built strings differ.
        lsguesuYMD = CreateLayerTimeString(beforelayer.LayerTimeStartMonth, beforelayer.LayerTimeStartDay, beforelayer.LayerTimeStartWeek, beforelayer.LayerTimeStart, beforelayer.LayerTimeStartMinute)
        lseguesuYMD = CreateLayerTimeString(afterlayer.LayerTimeStartMonth, afterlayer.LayerTimeStartDay, afterlayer.LayerTimeStartWeek, afterlayer.LayerTimeStart, afterlayer.LayerTimeStartMinute)
        lsguesuMDW = CreateLayerTimeString(beforelayer.LayerTimeEndMonth, beforelayer.LayerTimeEndDay, beforelayer.LayerTimeEndWeek, beforelayer.LayerTimeEnd, beforelayer.LayerTimeEndMinute)
        lseguesuMDW = CreateLayerTimeString(afterlayer.LayerTimeEndMonth, afterlayer.LayerTimeEndDay, afterlayer.LayerTimeEndWeek, afterlayer.LayerTimeEnd, afterlayer.LayerTimeEndMinute)


        If lseguesuYMD <> lsguesuYMD Then
            changestring &= "有効期間開始 / " & lsguesuYMD & " >> " & lseguesuYMD
        End If

        If lseguesuMDW <> lsguesuMDW Then
            changestring &= "有効期間終了 / " & lsguesuMDW & " >> " & lseguesuMDW
        End If
        If afterlayer.LayerTimeReverse <> beforelayer.LayerTimeReverse Then
            changestring &= "時間逆方向 / " & beforelayer.LayerTimeReverse.ToString & " >> " & afterlayer.LayerTimeReverse.ToString
        End If
        If afterlayer.LayerTimeRoll <> beforelayer.LayerTimeRoll Then
            changestring &= "時間追加角 / " & beforelayer.LayerTimeRoll.ToString & " >> " & afterlayer.LayerTimeRoll.ToString
        End If
        If afterlayer.LayerTimeType <> beforelayer.LayerTimeType Then
            changestring &= "時間種別 / " & TIME_TYPE2TimeTypeString(beforelayer.LayerTimeType) & " >> " & TIME_TYPE2TimeTypeString(afterlayer.LayerTimeType)
        End If
        If afterlayer.LayerX <> beforelayer.LayerX Then
            changestring &= "位置(X) / " & beforelayer.LayerX.ToString & " >> " & afterlayer.LayerX.ToString
        End If
        If afterlayer.LayerY <> beforelayer.LayerY Then
            changestring &= "位置(Y) / " & beforelayer.LayerY.ToString & " >> " & afterlayer.LayerY.ToString
        End If

        Return changestring
    End Function

#Region "Layerリスト移動"

    ''' <summary>
    ''' Pressing the mouse collapses the group to 170 wide, even while the pointer is still over the
    ''' list.
    ''' </summary>
    Private Sub lstLayer_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstLayer.MouseDown
        grpLayer.Width = 170
    End Sub

    Private Sub mnuLayerListOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLayerListOpen.Click

        ' Toggles whether hovering widens the list. The menu check mark mirrors the flag.
        LayerListOpen = Not LayerListOpen
        mnuLayerListOpen.Checked = LayerListOpen

    End Sub

    Private Sub lstLayer_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLayer.MouseEnter


        ' Hovering widens the group to 400 and gives the list focus only when LayerListOpen is
        ' set. Leaving the list always returns the group to 170.
        If LayerListOpen = True Then
            grpLayer.Width = 400
            lstLayer.Focus()
        End If
    End Sub

    Private Sub lstLayer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLayer.MouseLeave
        grpLayer.Width = 170
    End Sub

#End Region

    Private Sub chkMoveLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMoveLock.Click

        ' Clicking move lock always clears all lock, so the result depends only on this box: it
        ' gives move-locked or unlocked.
        chkAllLock.Checked = False
        setDisplayLock()
        lstLayer.Refresh()
    End Sub

    Private Sub chkAllLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllLock.Click

        ' All lock implies move lock. Checking all lock leaves both boxes checked, and clearing it
        ' leaves both clear.
        If chkAllLock.Checked = False Then
            chkMoveLock.Checked = False

        Else
            chkMoveLock.Checked = True
        End If

        setDisplayLock()
        lstLayer.Refresh()
    End Sub
    ''' <summary>
    ''' The two boxes give three states. Unlocked enables everything. Move lock disables only the X
    ''' and Y boxes. All lock also disables the main, needle and layer option groups. The preview's
    ''' LayerLock is True in both locked states, and each checked box gets a white background.
    ''' </summary>
    Private Sub setDisplayLock()


        If chkMoveLock.Checked = True Then
            If chkAllLock.Checked = True Then
                frmPreview.LayerLock = True
                grpMain.Enabled = False
                grpNeedle.Enabled = False
                grpLayerOption.Enabled = False
                txtX.Enabled = False
                txtY.Enabled = False
                chkAllLock.BackColor = Color.White
            Else
                frmPreview.LayerLock = True
                grpMain.Enabled = True
                grpNeedle.Enabled = True
                grpLayerOption.Enabled = True
                txtX.Enabled = False
                txtY.Enabled = False
                chkAllLock.BackColor = SystemColors.Control
            End If
            chkMoveLock.BackColor = Color.White
        Else
            frmPreview.LayerLock = False
            grpMain.Enabled = True
            grpNeedle.Enabled = True
            grpLayerOption.Enabled = True
            txtX.Enabled = True
            txtY.Enabled = True
            chkAllLock.BackColor = SystemColors.Control
            chkMoveLock.BackColor = SystemColors.Control
        End If

        ' The lock change then goes through AllChanged, which records a snapshot only when a layer
        ' is selected and TemporaryReadLock is False.
        AllChanged()
    End Sub

    Private Sub btnAddLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLayer.Click
        AddLayer()

        lstLayer.SelectedIndex = lstLayer.SelectedIndex
    End Sub

    Private Sub btnDeleteLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLayer.Click
        DelLayer()
        ' After a delete, the first remaining layer is selected. With no layers left, nothing is
        ' selected, and AllChanged then records nothing.
        If lstLayer.Items.Count > 0 Then lstLayer.SelectedIndex = 0
    End Sub

    Private Sub chkSynchronize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSynchronize.CheckedChanged

        ' As with chkDigitalConstraint, a white background marks the box as checked.
        If chkSynchronize.Checked Then
            chkSynchronize.BackColor = Color.White
        Else
            chkSynchronize.BackColor = SystemColors.Control
        End If

        AllChanged()
    End Sub
End Class

End Namespace
