' Manages the layer list of the skin settings form. It draws the list rows and the image combo
' with thumbnails, reorders, adds, renames and deletes layers, and moves each layer's settings
' between the editing controls and its SkinStructure in hasSkin. The list holds layer names in
' display order, while hasSkin maps each name to its settings, so add, rename and delete edit
' both. oldName names the layer the controls currently show. Selecting another row first writes
' the controls back under oldName with saveSetting, then fills them from the new row with
' loadSetting, which points oldName at it.
Namespace SkinMaker
Partial Public Class SkinSetting
    Inherits System.Windows.Forms.Form

#Region "手製のコード"
    ''' <summary>
    ''' Timeline bounds of the layer being edited are kept on the form rather than in controls:
    ''' loadSetting copies them from the SkinStructure, and saveSetting and TemporaryLayer copy them
    ''' back.
    ''' </summary>
    Public LayerTimeStartMonth As Integer
    Public LayerTimeEndMonth As Integer
    Public LayerTimeStartDay As Integer
    Public LayerTimeEndDay As Integer
    Public LayerTimeStartWeek As Integer
    Public LayerTimeEndWeek As Integer
    Public LayerTimeStart As Integer
    Public LayerTimeEnd As Integer
    Public LayerTimeStartMinute As Integer
    Public LayerTimeEndMinute As Integer

#End Region

#Region "Form のメソッド"
    ''' <summary>
    ''' Owner-draw handler for a layer row, laid out left to right: visibility icon at x 2, lock
    ''' icon at x 17, a separator at x 29, a 20-pixel thumbnail column from x 30, then the name at x
    ''' 52.
    ''' </summary>
    Private Sub lstLayer_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        e.DrawBackground()
        Dim objList As ListBox = DirectCast(sender, ListBox)
        Dim FONT As Font
        Dim strText As String
        If e.Index > -1 Then
            '現在のアイテムのテキストを取得
            strText = objList.Items(e.Index).ToString
        Else
            ' A negative index has no item, so the control's own text is drawn instead.
            strText = objList.Text
        End If
        ' Nothing is drawn for an empty name, and the focus rectangle is skipped as well.
        If strText = "" Then Exit Sub

        ' Drawing uses a clone of the image combo's font, which is disposed at the end of the
        ' method.
        FONT = DirectCast(cboImageID.Font.Clone(), Font)
        Dim brush As New SolidBrush(e.ForeColor)

        '垂直方向の中央にする
        Dim space As Single = (e.Bounds.Height - e.Graphics.MeasureString(strText, FONT).Height) / 2

        e.Graphics.DrawString(strText, FONT, brush, e.Bounds.X + 22 + 30, e.Bounds.Y + space)

        Try
            ' Any exception from here on, such as a name missing from hasSkin or SkinImg, ends the
            ' row's extra drawing silently; the name is already drawn and the font and brush are
            ' still disposed.
            Dim tmpSkin As SkinStructure = DirectCast(hasSkin(strText), SkinStructure)
            '区切り線
            e.Graphics.DrawLine(Pens.Gray, 0, e.Bounds.Y + e.Bounds.Height - 1, e.Bounds.Width - 1, e.Bounds.Y + e.Bounds.Height - 1)
            ' This vertical line runs from the top of the control down to the bottom of the
            ' current row, not just across this row.
            e.Graphics.DrawLine(Pens.Gray, 29, 0, 29, e.Bounds.Y + e.Bounds.Height - 1)

            '固定中
            Select Case tmpSkin.LayerLock
                ' LayerLock 0 draws no lock icon, 1 the move-lock icon and 2 the full-lock icon;
                ' any other value draws nothing.
                Case 0
                Case 1
                    e.Graphics.DrawImage(My.Resources.layer_move_lock, 17, e.Bounds.Y + 2)
                Case 2
                    e.Graphics.DrawImage(My.Resources.layer_all_lock, 17, e.Bounds.Y + 2)
            End Select

            '表示中
            If Not tmpSkin.LayerInvisible Then e.Graphics.DrawImage(My.Resources.layer_visible, 2, e.Bounds.Y + 2)

            'レイヤーの描画
            Dim LayerImage As New Bitmap(1, 1)
            ' The four reserved IDs and the empty ID have no entry in SkinImg, so for them the 1x1
            ' placeholder bitmap is used as the thumbnail.
            If Not tmpSkin.LayerImageID = "" And Not tmpSkin.LayerImageID = "時刻" And Not tmpSkin.LayerImageID = "日付" And Not tmpSkin.LayerImageID = "曜日" And Not tmpSkin.LayerImageID = "テキスト" Then
                LayerImage = DirectCast(SkinImg.Item(tmpSkin.LayerImageID).Obj, Bitmap)
            End If

            ' The scaled image is first drawn at the top-left of a 20x20 bitmap, which is then
            ' drawn onto the row.
            Dim bmpThumb = New Bitmap(20, 20)
            Dim grpThumb As Graphics = Graphics.FromImage(bmpThumb)

            '倍率を計算
            Dim ratio As Double = 20 / LayerImage.Width
            ' The ratio becomes the smaller of the two fits, so the longer side becomes 20. A
            ' 40x10 image gives 0.5 and 2, keeps 0.5 and is drawn 20x5; a 10x40 image ends with
            ' 0.5 and is drawn 5x20.
            If ratio > 20 / LayerImage.Height Then ratio = 20 / LayerImage.Height

            'レイヤーの描画
            grpThumb.DrawImage(LayerImage, 0, 0, CSng(LayerImage.Width * ratio), CSng(LayerImage.Height * ratio))
            ' The x position centres the scaled width on x 40, the middle of the column. A 5x20
            ' thumbnail lands at 10 - 2.5 + 30 = 37.5, and the 1x1 placeholder scaled to 20x20
            ' lands at 30.
            e.Graphics.DrawImageUnscaled(bmpThumb, 10 - LayerImage.Width * ratio / 2 + 30, e.Bounds.Y, 20, 20)
            grpThumb.Dispose()
            bmpThumb.Dispose()
        Catch ex As Exception
        End Try
        '色を破棄
        FONT.Dispose()
        brush.Dispose()

        'アイテムの枠を描画
        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' Works like the layer row drawing, but the combo items are image IDs: there are no icons or
    ''' separators, the thumbnail sits at x 0 to 20 and the text starts at x 22.
    ''' </summary>
    Private Sub cboImageID_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        e.DrawBackground()
        Dim objCombo As ComboBox = DirectCast(sender, ComboBox)
        Dim FONT As Font
        Dim strText As String
        If e.Index > -1 Then
            '現在のアイテムのテキストを取得
            strText = objCombo.Items(e.Index).ToString
        Else
            strText = objCombo.Text
        End If

        FONT = DirectCast(cboImageID.Font.Clone, Font)
        Dim brush As New SolidBrush(e.ForeColor)

        '垂直方向の中央にする
        Dim space As Single = (e.Bounds.Height - e.Graphics.MeasureString(strText, FONT).Height) / 2

        e.Graphics.DrawString(strText, FONT, brush, e.Bounds.X + 22, e.Bounds.Y + space)
        Try
            Dim LayerImage As New Bitmap(1, 1)
            ' Unlike the list row, an empty text is still drawn, and its thumbnail uses the 1x1
            ' placeholder.
            If Not strText = "" And Not strText = "時刻" And Not strText = "日付" And Not strText = "曜日" And Not strText = "テキスト" Then
                LayerImage = DirectCast(SkinImg(strText).Obj, Bitmap)
            End If
            Dim bmpThumb = New Bitmap(20, 20)
            Dim grpThumb As Graphics = Graphics.FromImage(bmpThumb)

            Dim ratio As Double = 20 / LayerImage.Width
            If ratio > 20 / LayerImage.Height Then ratio = 20 / LayerImage.Height
            grpThumb.DrawImage(LayerImage, 0, 0, CSng(LayerImage.Width * ratio), CSng(LayerImage.Height * ratio))
            ' The scaled width is centred on x 10, the middle of the 20-pixel thumbnail column.
            e.Graphics.DrawImageUnscaled(bmpThumb, 10 - LayerImage.Width * ratio / 2, e.Bounds.Y, 20, 20)
            grpThumb.Dispose()
            bmpThumb.Dispose()
        Catch ex As Exception
        End Try
        '色を破棄
        FONT.Dispose()
        brush.Dispose()

        'アイテムの枠を描画
        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' Inserting the item one row higher first pushes the original down to idx + 1, which is then
    ''' removed. For example, with idx 2 the copy goes to row 1 and the original moves from row 2 to
    ''' row 3, where it is deleted.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim idx As Integer = lstLayer.SelectedIndex
        If idx <= 0 Then Exit Sub

        lstLayer.Items.Insert(idx - 1, lstLayer.Items(idx))
        lstLayer.Items.RemoveAt(idx + 1)
        lstLayer.SelectedIndex = idx - 1
    End Sub

    ''' <summary>
    ''' Row 2 past the item is used because the original is still in the list. With idx 1 in [a, x,
    ''' b, c], inserting at 3 gives [a, x, b, x, c], and removing row 1 leaves [a, b, x, c] with x
    ''' at row 2.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim idx As Integer = lstLayer.SelectedIndex
        If idx < 0 Then Exit Sub
        If idx >= lstLayer.Items.Count - 1 Then Exit Sub

        lstLayer.Items.Insert(idx + 2, lstLayer.Items(idx))
        lstLayer.Items.RemoveAt(idx)
        lstLayer.SelectedIndex = idx + 1
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainLayerAdd.Click, mnuAdd.Click
        AddLayer()
        lstLayer.SelectedIndex = lstLayer.SelectedIndex
    End Sub

    ''' <summary>
    ''' Asks for a name in frmName and adds it at the selected row. It returns Nothing when the
    ''' dialog is cancelled, the name is rejected by chkExisting, or the name is empty; otherwise it
    ''' returns the new name. The existence check runs before the empty check.
    ''' </summary>
    Public Function AddLayer() As String
        Dim tmpName = New frmName
        tmpName.ShowDialog()
        If tmpName.DialogResult = Windows.Forms.DialogResult.Cancel Then Return Nothing
        If Not chkExisting(tmpName.txtLayerName.Text) Then
            MsgBox("そのIDは既存です" + vbNewLine + "追加は取り消されました")
            Return Nothing
        End If
        If tmpName.txtLayerName.Text = "" Then
            MsgBox("名前が入力されていません" + vbNewLine + "追加は取り消されました")
            Return Nothing
        End If
        AddLayer(tmpName.txtLayerName.Text, lstLayer.SelectedIndex)
        Return tmpName.txtLayerName.Text
    End Function


    ''' <summary>
    ''' Callers must pass a name that is not already a key in hasSkin; AddLayer() checks this with
    ''' chkExisting. Inserting at the selected index puts the new layer on that row and pushes the
    ''' selected layer one row down; -1 means the top.
    ''' </summary>
    Public Sub AddLayer(ByVal strName As String, ByVal intLocation As Integer)
        If intLocation = -1 Then intLocation = 0
        Dim objSelected As Object = lstLayer.SelectedItem
        lstLayer.Items.Insert(intLocation, strName)
        Dim tmpSkin = New SkinStructure
        tmpSkin.LayerID = strName
        hasSkin.Add(strName, tmpSkin)
        ' The selected layer stays selected; a list that keeps the index instead would show the new
        ' layer selected while the controls still edit the old one.
        lstLayer.SelectedItem = objSelected
    End Sub

    ''' <summary>
    ''' Opens frmName prefilled with the selected layer's name and applies the rename through
    ''' ChnLayer after the same checks as adding.
    ''' </summary>
    Private Sub mnuChn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainLayerChange.Click, mnuChn.Click
        Dim tmpName = New frmName
        Dim getSelected As Integer = lstLayer.SelectedIndex
        If getSelected = -1 Then Exit Sub

        Dim tmpSelected As Object = lstLayer.Items(lstLayer.SelectedIndex)
        tmpName.txtLayerName.Text = CStr(lstLayer.Items(getSelected))
        tmpName.ShowDialog()
        If tmpName.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If Not chkExisting(tmpName.txtLayerName.Text) Then
            MsgBox("そのIDは既存です" + vbNewLine + "変更は取り消されました")
            Exit Sub
        End If
        If tmpName.txtLayerName.Text = "" Then
            MsgBox("名前が入力されていません" + vbNewLine + "追加は取り消されました")
            Exit Sub
        End If

        ChnLayer(tmpName.txtLayerName.Text, tmpSelected, getSelected)
    End Sub

    ''' <summary>
    ''' Moves the settings from the old key to the new one and updates their LayerID. oldName is
    ''' switched to the new name before the list is touched. Any saveSetting caused by the selection
    ''' changing below then looks up the new key, since the old key no longer exists.
    ''' </summary>
    Public Sub ChnLayer(ByVal strName As String, ByVal strSelected As String, ByVal intSelected As Integer)
        Dim tmpSkin = DirectCast(hasSkin(strSelected), SkinStructure)
        hasSkin.Remove(strSelected)
        tmpSkin.LayerID = strName
        hasSkin.Add(strName, tmpSkin)
        oldName = strName

        ' Replacing the item at the same index keeps the layer's position in the order.
        lstLayer.Items.RemoveAt(intSelected)
        lstLayer.Items.Insert(intSelected, strName)
        lstLayer.SelectedIndex = intSelected
    End Sub

    Private Sub mnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainLayerDelete.Click, mnuDel.Click
        DelLayer()
        ' After a deletion the top layer is selected, which loads its settings into the controls.
        If lstLayer.Items.Count > 0 Then lstLayer.SelectedIndex = 0
    End Sub

    Public Sub DelLayer()
        Dim getSelected As Integer = lstLayer.SelectedIndex
        If getSelected = -1 Then Exit Sub
        ' Only a Yes answer deletes; the overload below does the actual removal.
        If MsgBox(lstLayer.Items(getSelected) & "を消してもよろしいですか", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "確認") = vbYes Then DelLayer(getSelected)
    End Sub

    ''' <summary>
    ''' The list item at intSelected is used as the hasSkin key, so it is removed from hasSkin
    ''' before it leaves the list.
    ''' </summary>
    Public Sub DelLayer(ByVal intSelected As Integer)
        hasSkin.Remove(lstLayer.Items(intSelected))
        lstLayer.Items.RemoveAt(intSelected)
        ' Clearing oldName makes saveSetting skip writing back, because the deleted layer's key is
        ' gone.
        oldName = ""
    End Sub

    ''' <summary>
    ''' Switching layers saves the controls into the previously edited layer (oldName), then loads
    ''' the newly selected one; nothing happens while flgLoading is set or when nothing is selected.
    ''' </summary>
    Private Sub lstLayer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLayer.SelectedIndexChanged
        If IsNothing(lstLayer.SelectedItem) Then Exit Sub
        If flgLoading Then Exit Sub
        If lstLayer.SelectedIndex = -1 Then Exit Sub
        ' TemporaryReadLock is set only around the save and load pair.
        TemporaryReadLock = True
        saveSetting()
        loadSetting()
        TemporaryReadLock = False
        ' LayerChangeStack is emptied on every layer switch, so its entries never carry over from
        ' one layer to another.
        LayerChangeStack.Clear()

        AllChanged()
    End Sub

    ''' <summary>
    ''' Loads the settings stored in hasSkin under the selected item's name; the caller must make
    ''' sure a row is selected.
    ''' </summary>
    Public Sub loadSetting()
        loadSetting(DirectCast(hasSkin(lstLayer.Items(lstLayer.SelectedIndex)), SkinStructure))
    End Sub

    Public Sub loadSetting(ByVal tmpSkin As SkinStructure)
        'サムネイルを初期化
        picImage.Image = New Bitmap(1, 1)

        ' SetComboBox returns 0 for an ID not in the combo, so an unknown or empty ID selects the
        ' first entry.
        cboImageID.SelectedIndex = SetComboBox(cboImageID, tmpSkin.LayerImageID)

        cboAnimationID.SelectedIndex = SetComboBox(cboAnimationID, tmpSkin.LayerAnimeID)
        ' The repeat type is only mapped when an animation is set; with none, the first type is
        ' shown.
        If Not tmpSkin.LayerAnimeID = "" Then
            cboAnimationType.SelectedIndex = SCHEDULED_TIME2RepeatType(cboAnimationType, tmpSkin.LayerAnimeType)
        Else
            cboAnimationType.SelectedIndex = 0
        End If

        cboDigitalID.SelectedIndex = SetComboBox(cboDigitalID, tmpSkin.LayerDigitalID)
        cboTextID.SelectedIndex = SetComboBox(cboTextID, tmpSkin.LayerTextID)

        '横、縦
        txtX.Text = tmpSkin.LayerX
        txtY.Text = tmpSkin.LayerY
        txtSlideY.Text = tmpSkin.LayerSlide
        txtSlideX.Text = tmpSkin.LayerSlideX

        'タイムライン
        LayerTimeStartMonth = tmpSkin.LayerTimeStartMonth
        LayerTimeEndMonth = tmpSkin.LayerTimeEndMonth
        LayerTimeStartDay = tmpSkin.LayerTimeStartDay
        LayerTimeEndDay = tmpSkin.LayerTimeEndDay
        LayerTimeStartWeek = tmpSkin.LayerTimeStartWeek
        LayerTimeEndWeek = tmpSkin.LayerTimeEndWeek
        LayerTimeStartMinute = tmpSkin.LayerTimeStartMinute
        LayerTimeEndMinute = tmpSkin.LayerTimeEndMinute
        LayerTimeStart = tmpSkin.LayerTimeStart
        LayerTimeEnd = tmpSkin.LayerTimeEnd
        ' The time type is stored as the combo's index, so the stored value must be a valid index
        ' into cboTimeType.
        cboTimeType.SelectedIndex = tmpSkin.LayerTimeType
        txtTimeRoll.Text = tmpSkin.LayerTimeRoll
        chkReverse.Checked = tmpSkin.LayerTimeReverse


        chkEndRefresh.Checked = tmpSkin.LayerStartRefresh
        ' The image combo's change handler is called directly with placeholder arguments, so it
        ' also runs when the selected index did not change.
        cboImageID_SelectedIndexChanged(New Object, New System.EventArgs)
        '詳細設定の設定を呼び出し
        chkDigitalConstraint.Checked = tmpSkin.LayerDigitalConstraint
        cboRandomID.SelectedIndex = SetComboBox(cboRandomID, tmpSkin.LayerRandomID)
        chkSynchronize.Checked = tmpSkin.LayerSynchronize

        cboSoundID.SelectedIndex = SetComboBox(cboSoundID, tmpSkin.LayerSoundID)
        If Not tmpSkin.LayerSoundID = "" Then
            cboSoundType.SelectedIndex = SCHEDULED_TIME2RepeatType(cboSoundType, tmpSkin.LayerSoundType)
        Else
            cboSoundType.SelectedIndex = 0
        End If
        ' chkInvisible is the inverse of LayerInvisible: checked means the layer is visible.
        chkInvisible.Checked = Not tmpSkin.LayerInvisible
        ' LayerLock 1 checks only move-lock, and 2 checks both; any other value leaves both boxes
        ' as they were.
        Select Case tmpSkin.LayerLock
            Case 0
                chkMoveLock.Checked = False
                chkAllLock.Checked = False
            Case 1
                chkMoveLock.Checked = True
                chkAllLock.Checked = False
            Case 2
                chkMoveLock.Checked = True
                chkAllLock.Checked = True
        End Select
        ' oldName is set only after every control is filled, making this layer the target of the
        ' next saveSetting.
        oldName = lstLayer.Items(lstLayer.SelectedIndex)
        CreateLayerTimeStart()
        CreateLayerTimeEnd()
        setDisplayLock()
    End Sub

    ''' <summary>
    ''' Writes the controls back into the hasSkin entry for oldName. When oldName is empty, for
    ''' example after a delete, nothing is written, but the preview and list are still refreshed and
    ''' flgChange is set.
    ''' </summary>
    Public Sub saveSetting()
        If Not oldName = "" Then
            Dim tmpSkin = DirectCast(hasSkin(oldName), SkinStructure)
            tmpSkin.LayerImageID = cboImageID.Items(cboImageID.SelectedIndex)

            '横、縦
            Try
                ' The text box value is converted by assignment, and any text that fails the
                ' conversion is stored as 0. For example "12" stores 12, while "abc" stores 0.
                tmpSkin.LayerX = txtX.Text
            Catch ex As Exception
                tmpSkin.LayerX = 0
            End Try

            Try
                tmpSkin.LayerY = txtY.Text
            Catch ex As Exception
                tmpSkin.LayerY = 0
            End Try

            Try
                tmpSkin.LayerSlide = txtSlideY.Text
            Catch ex As Exception
                tmpSkin.LayerSlide = 0
            End Try

            Try
                tmpSkin.LayerSlideX = txtSlideX.Text
            Catch ex As Exception
                tmpSkin.LayerSlideX = 0
            End Try

            'タイムライン
            tmpSkin.LayerTimeStartMonth = LayerTimeStartMonth
            tmpSkin.LayerTimeEndMonth = LayerTimeEndMonth
            tmpSkin.LayerTimeStartDay = LayerTimeStartDay
            tmpSkin.LayerTimeEndDay = LayerTimeEndDay
            tmpSkin.LayerTimeStartWeek = LayerTimeStartWeek
            tmpSkin.LayerTimeEndWeek = LayerTimeEndWeek
            tmpSkin.LayerTimeStartMinute = LayerTimeStartMinute
            tmpSkin.LayerTimeEndMinute = LayerTimeEndMinute
            tmpSkin.LayerTimeStart = LayerTimeStart
            tmpSkin.LayerTimeEnd = LayerTimeEnd
            tmpSkin.LayerTimeType = cboTimeType.SelectedIndex
            'ロール時間
            Try
                tmpSkin.LayerTimeRoll = txtTimeRoll.Text
            Catch ex As Exception
                tmpSkin.LayerTimeRoll = 0
            End Try
            'ロール方向
            tmpSkin.LayerTimeReverse = chkReverse.Checked

            'アニメーション
            tmpSkin.LayerAnimeID = cboAnimationID.Items(cboAnimationID.SelectedIndex)
            tmpSkin.LayerDigitalID = cboDigitalID.Items(cboDigitalID.SelectedIndex)
            ' With no animation ID, the type is forced to SCHEDULED_TIME.none whatever the type
            ' combo shows.
            If Not tmpSkin.LayerAnimeID = "" Then
                tmpSkin.LayerAnimeType = RepeatType2SCHEDULED_TIME(cboAnimationType)
            Else
                tmpSkin.LayerAnimeType = SCHEDULED_TIME.none
            End If
            tmpSkin.LayerTextID = cboTextID.Items(cboTextID.SelectedIndex)
            tmpSkin.LayerDigitalConstraint = chkDigitalConstraint.Checked
            tmpSkin.LayerRandomID = cboRandomID.Items(cboRandomID.SelectedIndex)
            tmpSkin.LayerSynchronize = chkSynchronize.Checked


            hasSkin(oldName) = tmpSkin
            tmpSkin.LayerStartRefresh = chkEndRefresh.Checked
            ' The sound ID is read from SelectedItem, while the other combos are read through
            ' Items(SelectedIndex).
            tmpSkin.LayerSoundID = cboSoundID.SelectedItem

            If Not tmpSkin.LayerSoundID = "" Then
                tmpSkin.LayerSoundType = RepeatType2SCHEDULED_TIME(cboSoundType)
            Else
                tmpSkin.LayerSoundType = SCHEDULED_TIME.none
            End If

            tmpSkin.LayerInvisible = Not chkInvisible.Checked
            ' All-lock counts only together with move-lock: both checked give 2, move-lock alone
            ' gives 1, and all-lock alone gives 0.
            If chkMoveLock.Checked Then
                If chkAllLock.Checked Then
                    tmpSkin.LayerLock = 2
                Else
                    tmpSkin.LayerLock = 1
                End If
            Else
                tmpSkin.LayerLock = 0
            End If
        End If
        frmPreview.setSkin()
        lstLayer.Refresh()
        flgChange = True
    End Sub

    ''' <summary>
    ''' Builds a new SkinStructure from the current controls with the same mapping as saveSetting
    ''' and LayerID set to oldName. It also stores the result in hasSkin under oldName before
    ''' returning it, but does not refresh the preview or set flgChange.
    ''' </summary>
    Public Function TemporaryLayer() As SkinStructure
        Dim tmpSkin As New SkinStructure

        'レイヤー
        tmpSkin.LayerID = oldName
        tmpSkin.LayerImageID = cboImageID.Items(cboImageID.SelectedIndex)

        '横、縦
        Try
            tmpSkin.LayerX = txtX.Text
        Catch ex As Exception
            tmpSkin.LayerX = 0
        End Try

        Try
            tmpSkin.LayerY = txtY.Text
        Catch ex As Exception
            tmpSkin.LayerY = 0
        End Try

        Try
            tmpSkin.LayerSlide = txtSlideY.Text
        Catch ex As Exception
            tmpSkin.LayerSlide = 0
        End Try

        Try
            tmpSkin.LayerSlideX = txtSlideX.Text
        Catch ex As Exception
            tmpSkin.LayerSlideX = 0
        End Try

        'タイムライン
        tmpSkin.LayerTimeStartMonth = LayerTimeStartMonth
        tmpSkin.LayerTimeEndMonth = LayerTimeEndMonth
        tmpSkin.LayerTimeStartDay = LayerTimeStartDay
        tmpSkin.LayerTimeEndDay = LayerTimeEndDay
        tmpSkin.LayerTimeStartWeek = LayerTimeStartWeek
        tmpSkin.LayerTimeEndWeek = LayerTimeEndWeek
        tmpSkin.LayerTimeStartMinute = LayerTimeStartMinute
        tmpSkin.LayerTimeEndMinute = LayerTimeEndMinute
        tmpSkin.LayerTimeStart = LayerTimeStart
        tmpSkin.LayerTimeEnd = LayerTimeEnd
        tmpSkin.LayerTimeType = cboTimeType.SelectedIndex
        'ロール時間
        Try
            tmpSkin.LayerTimeRoll = txtTimeRoll.Text
        Catch ex As Exception
            tmpSkin.LayerTimeRoll = 0
        End Try
        'ロール方向
        tmpSkin.LayerTimeReverse = chkReverse.Checked

        'アニメーション
        tmpSkin.LayerAnimeID = cboAnimationID.Items(cboAnimationID.SelectedIndex)
        tmpSkin.LayerDigitalID = cboDigitalID.Items(cboDigitalID.SelectedIndex)
        If Not tmpSkin.LayerAnimeID = "" Then
            tmpSkin.LayerAnimeType = RepeatType2SCHEDULED_TIME(cboAnimationType)
        Else
            tmpSkin.LayerAnimeType = SCHEDULED_TIME.none
        End If
        tmpSkin.LayerTextID = cboTextID.Items(cboTextID.SelectedIndex)
        tmpSkin.LayerDigitalConstraint = chkDigitalConstraint.Checked
        tmpSkin.LayerRandomID = cboRandomID.Items(cboRandomID.SelectedIndex)
        tmpSkin.LayerSynchronize = chkSynchronize.Checked


        hasSkin(oldName) = tmpSkin
        tmpSkin.LayerStartRefresh = chkEndRefresh.Checked
        tmpSkin.LayerSoundID = cboSoundID.SelectedItem

        If Not tmpSkin.LayerSoundID = "" Then
            tmpSkin.LayerSoundType = RepeatType2SCHEDULED_TIME(cboSoundType)
        Else
            tmpSkin.LayerSoundType = SCHEDULED_TIME.none
        End If

        tmpSkin.LayerInvisible = Not chkInvisible.Checked
        If chkMoveLock.Checked Then
            If chkAllLock.Checked Then
                tmpSkin.LayerLock = 2
            Else
                tmpSkin.LayerLock = 1
            End If
        Else
            tmpSkin.LayerLock = 0
        End If
        Return tmpSkin
    End Function

    ''' <summary>
    ''' Scans the items in order and returns the index of the first one equal to strID, or 0 when
    ''' none match. With items "", "a" and "b", the ID "b" gives 2 and "z" gives 0.
    ''' </summary>
    Private Function SetComboBox(ByVal cboObject As ComboBox, ByVal strID As String) As Integer
        Dim Cnt As Integer = 0
        Dim wasSet As Boolean = False
        For Each n In cboObject.Items
            If n = strID Then
                wasSet = True
                Exit For
            End If
            Cnt += 1
        Next
        If wasSet Then
            Return Cnt
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Saves through the overload, passing the form's five collections.
    ''' </summary>
    Private Sub FileSave()
        FileSave(hasSkin, hasAnime, hasRandom, hasDigital, hasText)
    End Sub
#End Region

End Class

End Namespace
